<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashDrawer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbTransactionType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdOpenDrawer = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.cmdShow = New System.Windows.Forms.Button
        Me.grdCashDrawer = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdCashDrawer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "Type"
        '
        'cmbTransactionType
        '
        Me.cmbTransactionType.Location = New System.Drawing.Point(120, 10)
        Me.cmbTransactionType.Name = "cmbTransactionType"
        Me.cmbTransactionType.Size = New System.Drawing.Size(150, 21)
        Me.cmbTransactionType.FormattingEnabled = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(120, 38)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(150, 20)
        Me.txtAmount.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(120, 66)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(300, 20)
        Me.txtNotes.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(440, 10)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 30)
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdOpenDrawer
        '
        Me.cmdOpenDrawer.Location = New System.Drawing.Point(440, 45)
        Me.cmdOpenDrawer.Name = "cmdOpenDrawer"
        Me.cmdOpenDrawer.Size = New System.Drawing.Size(110, 30)
        Me.cmdOpenDrawer.Text = "&Open Drawer"
        Me.cmdOpenDrawer.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.Text = "From"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Location = New System.Drawing.Point(55, 100)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(175, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 20)
        Me.Label5.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.Location = New System.Drawing.Point(210, 100)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'cmdShow
        '
        Me.cmdShow.Location = New System.Drawing.Point(330, 96)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(90, 30)
        Me.cmdShow.Text = "S&how"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'grdCashDrawer
        '
        Me.grdCashDrawer.Location = New System.Drawing.Point(10, 135)
        Me.grdCashDrawer.Name = "grdCashDrawer"
        Me.grdCashDrawer.Size = New System.Drawing.Size(660, 330)
        Me.grdCashDrawer.AllowEditing = False
        Me.grdCashDrawer.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(580, 475)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmCashDrawer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 520)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbTransactionType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdOpenDrawer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.grdCashDrawer)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmCashDrawer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cash Drawer"
        CType(Me.grdCashDrawer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTransactionType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdOpenDrawer As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents grdCashDrawer As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
