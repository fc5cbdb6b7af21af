''' <summary>
''' On load, sets the Crystal Reports viewer's tool panel view to None, which hides that side panel.
''' </summary>
Public Class frmReportViewer

    Private Sub frmReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
    End Sub

End Class
