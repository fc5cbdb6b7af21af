<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentScreenCashDenominations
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

    Friend WithEvents grdDenominationGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cmdSelectImage As System.Windows.Forms.Button
    Friend WithEvents lblImagePath As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDisplayText As System.Windows.Forms.TextBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdDenominationGrid = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtDisplayText = New System.Windows.Forms.TextBox
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.ImageDlg = New System.Windows.Forms.OpenFileDialog
        Me.Button5 = New System.Windows.Forms.Button
        Me.cmdSelectImage = New System.Windows.Forms.Button
        Me.lblImagePath = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdDenominationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.grdDenominationGrid.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdDenominationGrid.BackColor = System.Drawing.Color.White
        Me.grdDenominationGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdDenominationGrid.ColumnInfo = "3,1,0,0,0,75,Columns:0{Width:64;Caption:""Till No"";Visible:False;AllowEditing:False;DataType:System.Decimal;Format:""00.00"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "1{Width:211;Caption:""Display Text"";AllowEditing:False;DataType:System.String;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "2{Width:65;Caption:""Value"";DataType:System.Decimal;Format:""##.##"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab
        Me.grdDenominationGrid.ExtendLastCol = True
        Me.grdDenominationGrid.Location = New System.Drawing.Point(136, 10)
        Me.grdDenominationGrid.Name = "grdDenominationGrid"
        Me.grdDenominationGrid.Rows.Count = 5
        Me.grdDenominationGrid.Rows.MinSize = 30
        Me.grdDenominationGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdDenominationGrid.Size = New System.Drawing.Size(331, 152)
        Me.grdDenominationGrid.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & vbTab & "Alternate{BackColor:214, 241, 250;}" & vbTab & "Fixed{BackColor:147, 205, 230;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Focus{BackColor:MidnightBlue;ForeColor:White;}" & vbTab & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:ActiveCaptionText;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "GrandTotal{BackColor:Black;ForeColor:White;}" & vbTab & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.grdDenominationGrid.TabIndex = 121
        Me.grdDenominationGrid.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Lines Or C1.Win.C1FlexGrid.TreeStyleFlags.Symbols Or C1.Win.C1FlexGrid.TreeStyleFlags.ButtonBar
        Me.PictureBox1.Location = New System.Drawing.Point(467, 184)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 122
        Me.PictureBox1.TabStop = False
        Me.txtDisplayText.Location = New System.Drawing.Point(140, 186)
        Me.txtDisplayText.Name = "txtDisplayText"
        Me.txtDisplayText.Size = New System.Drawing.Size(175, 20)
        Me.txtDisplayText.TabIndex = 123
        Me.txtDisplayText.Text = ""
        Me.txtValue.Location = New System.Drawing.Point(140, 225)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(175, 20)
        Me.txtValue.TabIndex = 124
        Me.txtValue.Text = ""
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(541, 272)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(57, 36)
        Me.Button5.TabIndex = 130
        Me.Button5.Text = "C&lear Image"
        Me.cmdSelectImage.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdSelectImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelectImage.Location = New System.Drawing.Point(541, 233)
        Me.cmdSelectImage.Name = "cmdSelectImage"
        Me.cmdSelectImage.Size = New System.Drawing.Size(56, 34)
        Me.cmdSelectImage.TabIndex = 129
        Me.cmdSelectImage.Text = "Select &Image"
        Me.lblImagePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblImagePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImagePath.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImagePath.Location = New System.Drawing.Point(140, 256)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(395, 26)
        Me.lblImagePath.TabIndex = 128
        Me.lblImagePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.Location = New System.Drawing.Point(45, 258)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(89, 26)
        Me.Label39.TabIndex = 127
        Me.Label39.Text = "Select Image:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(44, 183)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 26)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "Display Text:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(44, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 26)
        Me.Label2.TabIndex = 132
        Me.Label2.Text = "Value:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Location = New System.Drawing.Point(305, 306)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(78, 34)
        Me.cmdSave.TabIndex = 133
        Me.cmdSave.Text = "Save"
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(147, 205, 230)
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Location = New System.Drawing.Point(224, 306)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(78, 34)
        Me.cmdClose.TabIndex = 134
        Me.cmdClose.Text = "Close"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 355)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.cmdSelectImage)
        Me.Controls.Add(Me.lblImagePath)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.txtDisplayText)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.grdDenominationGrid)
        Me.Name = "frmPaymentScreenCashDenominations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Screen Cash Denominations"
        CType(Me.grdDenominationGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
