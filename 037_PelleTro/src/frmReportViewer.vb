Public Class frmReportViewer

    Private Sub frmReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Hide the side tool panel so the report fills the window.
        CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        CrystalReportViewer2.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        ' Callers fill one of the two viewers: the one holding a report comes to the front.
        If CrystalReportViewer2.ReportSource IsNot Nothing Then
            CrystalReportViewer2.BringToFront()
        Else
            CrystalReportViewer1.BringToFront()
        End If
    End Sub

End Class
