<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromotionsMarketing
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
    Friend WithEvents grdProductsList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdSelectImage As System.Windows.Forms.Button
    Friend WithEvents lblImagePath As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PicProduct As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteSelectedLine As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdclearImage As System.Windows.Forms.Button
    Friend WithEvents cmdsave As System.Windows.Forms.Button
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ImageDlg As System.Windows.Forms.OpenFileDialog
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPromotionsMarketing))
        Me.grdProductsList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.txtProductName = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.cmdclearImage = New System.Windows.Forms.Button()
        Me.cmdSelectImage = New System.Windows.Forms.Button()
        Me.lblImagePath = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicProduct = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdDeleteSelectedLine = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdsave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ImageDlg = New System.Windows.Forms.OpenFileDialog()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdProductsList
        '
        Me.grdProductsList.BackColor = System.Drawing.SystemColors.Window
        Me.grdProductsList.ColumnInfo = resources.GetString("grdProductsList.ColumnInfo")
        Me.grdProductsList.ExtendLastCol = true
        Me.grdProductsList.Location = New System.Drawing.Point(1, 3)
        Me.grdProductsList.Name = "grdProductsList"
        Me.grdProductsList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdProductsList.Size = New System.Drawing.Size(788, 294)
        Me.grdProductsList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdProductsList.Styles"))
        Me.grdProductsList.TabIndex = 34
        '
        'txtProductName
        '
        Me.txtProductName.Location = New System.Drawing.Point(121, 306)
        Me.txtProductName.MaxLength = 50
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(245, 20)
        Me.txtProductName.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(121, 341)
        Me.txtDescription.MaxLength = 200
        Me.txtDescription.Multiline = true
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(459, 108)
        Me.txtDescription.TabIndex = 1
        '
        'cmdclearImage
        '
        Me.cmdclearImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdclearImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdclearImage.Location = New System.Drawing.Point(501, 458)
        Me.cmdclearImage.Name = "cmdclearImage"
        Me.cmdclearImage.Size = New System.Drawing.Size(78, 34)
        Me.cmdclearImage.TabIndex = 130
        Me.cmdclearImage.Text = "C&lear Image"
        Me.cmdclearImage.UseVisualStyleBackColor = false
        '
        'cmdSelectImage
        '
        Me.cmdSelectImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdSelectImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelectImage.Location = New System.Drawing.Point(415, 458)
        Me.cmdSelectImage.Name = "cmdSelectImage"
        Me.cmdSelectImage.Size = New System.Drawing.Size(78, 34)
        Me.cmdSelectImage.TabIndex = 2
        Me.cmdSelectImage.Text = "Select I&mage"
        Me.cmdSelectImage.UseVisualStyleBackColor = false
        '
        'lblImagePath
        '
        Me.lblImagePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblImagePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImagePath.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImagePath.Location = New System.Drawing.Point(121, 460)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(281, 26)
        Me.lblImagePath.TabIndex = 128
        Me.lblImagePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label39.Location = New System.Drawing.Point(8, 458)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(85, 30)
        Me.Label39.TabIndex = 127
        Me.Label39.Text = "Select Image:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 502)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 24)
        Me.Label2.TabIndex = 133
        Me.Label2.Text = "Date Range"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(250, 504)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(105, 20)
        Me.dtpToDate.TabIndex = 4
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpFromDate.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtpFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(121, 504)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(105, 20)
        Me.dtpFromDate.TabIndex = 3
        Me.dtpFromDate.Value = New Date(2003, 9, 30, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(8, 300)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 30)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicProduct
        '
        Me.PicProduct.Location = New System.Drawing.Point(614, 366)
        Me.PicProduct.Name = "PicProduct"
        Me.PicProduct.Size = New System.Drawing.Size(137, 127)
        Me.PicProduct.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicProduct.TabIndex = 135
        Me.PicProduct.TabStop = false
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(8, 338)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 30)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = "Description"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDeleteSelectedLine
        '
        Me.cmdDeleteSelectedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdDeleteSelectedLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeleteSelectedLine.Location = New System.Drawing.Point(696, 299)
        Me.cmdDeleteSelectedLine.Name = "cmdDeleteSelectedLine"
        Me.cmdDeleteSelectedLine.Size = New System.Drawing.Size(89, 42)
        Me.cmdDeleteSelectedLine.TabIndex = 137
        Me.cmdDeleteSelectedLine.Text = "Delete Selected Line"
        Me.cmdDeleteSelectedLine.UseVisualStyleBackColor = false
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClear.Location = New System.Drawing.Point(302, 533)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(78, 34)
        Me.cmdClear.TabIndex = 6
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = false
        '
        'cmdsave
        '
        Me.cmdsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdsave.Location = New System.Drawing.Point(216, 533)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(78, 34)
        Me.cmdsave.TabIndex = 5
        Me.cmdsave.Text = "Save"
        Me.cmdsave.UseVisualStyleBackColor = false
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Location = New System.Drawing.Point(391, 533)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(78, 34)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = false
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmPromotionsMarketing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdsave)
        Me.Controls.Add(Me.cmdDeleteSelectedLine)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PicProduct)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.cmdclearImage)
        Me.Controls.Add(Me.cmdSelectImage)
        Me.Controls.Add(Me.lblImagePath)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtProductName)
        Me.Controls.Add(Me.grdProductsList)
        Me.Name = "frmPromotionsMarketing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Promotions Display"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdProductsList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
