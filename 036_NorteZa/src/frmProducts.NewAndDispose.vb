' Constructs the product form through InitializeComponent and frees its designer-created
' components when the form is disposed.
Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

    Dim rsProduct As New ADODB.RecordsetClass

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, never during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
