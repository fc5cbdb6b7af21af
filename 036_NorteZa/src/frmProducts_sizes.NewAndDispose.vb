' Sets up the form's designer controls on construction and, on disposal, frees designer components
' before handing off to the base form.
Imports ADODB
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math

Partial Public Class frmProducts_sizes
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()

    End Sub

    Dim rsProduct As New ADODB.Recordset

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The null check covers the case where the designer created no components container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
