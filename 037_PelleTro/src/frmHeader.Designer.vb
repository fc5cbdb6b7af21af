<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHeader
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents tlbListHeader As System.Windows.Forms.ToolBar
    Public WithEvents tlbAdd As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbModify As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbDelete As System.Windows.Forms.ToolBarButton
    Public WithEvents tlbClose As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlbListHeader = New System.Windows.Forms.ToolBar
        Me.tlbAdd = New System.Windows.Forms.ToolBarButton
        Me.tlbModify = New System.Windows.Forms.ToolBarButton
        Me.tlbDelete = New System.Windows.Forms.ToolBarButton
        Me.tlbClose = New System.Windows.Forms.ToolBarButton
        Me.SuspendLayout()
        '
        'tlbListHeader
        '
        Me.tlbListHeader.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tlbAdd, Me.tlbModify, Me.tlbDelete, Me.tlbClose})
        Me.tlbListHeader.ButtonSize = New System.Drawing.Size(70, 55)
        Me.tlbListHeader.DropDownArrows = True
        Me.tlbListHeader.Location = New System.Drawing.Point(0, 0)
        Me.tlbListHeader.Name = "tlbListHeader"
        Me.tlbListHeader.ShowToolTips = True
        Me.tlbListHeader.Size = New System.Drawing.Size(688, 61)
        Me.tlbListHeader.TabIndex = 0
        '
        'tlbAdd
        '
        Me.tlbAdd.Tag = "Add"
        Me.tlbAdd.Text = "Add"
        Me.tlbAdd.ToolTipText = "Adds New Record"
        '
        'tlbModify
        '
        Me.tlbModify.Tag = "Modify"
        Me.tlbModify.Text = "Modify"
        Me.tlbModify.ToolTipText = "Modifys Record"
        '
        'tlbDelete
        '
        Me.tlbDelete.Tag = "Delete"
        Me.tlbDelete.Text = "Delete"
        Me.tlbDelete.ToolTipText = "Deletes Record"
        '
        'tlbClose
        '
        Me.tlbClose.Tag = "Close"
        Me.tlbClose.Text = "Close"
        Me.tlbClose.ToolTipText = "Close"
        '
        'frmHeader
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(688, 544)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlbListHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmHeader"
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

End Class
