' Builds the form's designer controls on construction and, when disposed explicitly, releases its
' component container before the base form cleans up.
Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    Private rsProduct As New ADODB.RecordsetClass

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on the explicit-dispose path; the base dispose runs either
        ' way.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
