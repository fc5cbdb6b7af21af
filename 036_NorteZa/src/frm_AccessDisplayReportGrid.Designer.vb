<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AccessDisplayReportGrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblReportLabel = New System.Windows.Forms.Label()
        Me.grdReport = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.grdDetail = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        CType(Me.grdReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblReportLabel
        '
        Me.lblReportLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblReportLabel.Location = New System.Drawing.Point(8, 8)
        Me.lblReportLabel.Name = "lblReportLabel"
        Me.lblReportLabel.Size = New System.Drawing.Size(860, 24)
        '
        'grdReport
        '
        Me.grdReport.AllowEditing = False
        Me.grdReport.Location = New System.Drawing.Point(8, 40)
        Me.grdReport.Name = "grdReport"
        Me.grdReport.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdReport.Size = New System.Drawing.Size(860, 330)
        '
        'grdDetail
        '
        Me.grdDetail.AllowEditing = False
        Me.grdDetail.Location = New System.Drawing.Point(8, 376)
        Me.grdDetail.Name = "grdDetail"
        Me.grdDetail.Size = New System.Drawing.Size(860, 150)
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(548, 534)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(100, 28)
        Me.cmdPreview.Text = "Pre&view"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(658, 534)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(100, 28)
        Me.cmdPrint.Text = "&Print"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(768, 534)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(100, 28)
        Me.cmdClose.Text = "&Close"
        '
        'frm_AccessDisplayReportGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(876, 570)
        Me.Controls.Add(Me.lblReportLabel)
        Me.Controls.Add(Me.grdReport)
        Me.Controls.Add(Me.grdDetail)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frm_AccessDisplayReportGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        CType(Me.grdReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblReportLabel As System.Windows.Forms.Label
    Friend WithEvents grdReport As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grdDetail As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
