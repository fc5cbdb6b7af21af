<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShelfEdge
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmShelfEdge))
        Me.grpProductLabels = New System.Windows.Forms.GroupBox
        Me.cmdProduct_setasdefault = New System.Windows.Forms.Button
        Me.chk_Products_Individual = New System.Windows.Forms.CheckBox
        Me.txt_Products_LabelPosition = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.cmdClearPrintQueue = New System.Windows.Forms.Button
        Me.cmdImportfromPrintqueue = New System.Windows.Forms.Button
        Me.cmdProductsShow = New System.Windows.Forms.Button
        Me.dtpProductsToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpProductsFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label64 = New System.Windows.Forms.Label
        Me.chk_Products_Labels = New System.Windows.Forms.CheckBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.CMD_pRODUCTS_lABELS_aDD = New System.Windows.Forms.Button
        Me.txt_Products_Qty = New System.Windows.Forms.TextBox
        Me.txt_Products_Barcode = New System.Windows.Forms.TextBox
        Me.lblTotalLabels = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.cmb_Products_Labels = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.grd_Products_Labels = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmd_Products_Clear = New System.Windows.Forms.Button
        Me.cmdPrintProductReports = New System.Windows.Forms.Button
        Me.grpProductLabels.SuspendLayout()
        CType(Me.grd_Products_Labels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpProductLabels
        '
        Me.grpProductLabels.BackColor = System.Drawing.Color.White
        Me.grpProductLabels.Controls.Add(Me.cmdProduct_setasdefault)
        Me.grpProductLabels.Controls.Add(Me.chk_Products_Individual)
        Me.grpProductLabels.Controls.Add(Me.txt_Products_LabelPosition)
        Me.grpProductLabels.Controls.Add(Me.Label68)
        Me.grpProductLabels.Controls.Add(Me.cmdClearPrintQueue)
        Me.grpProductLabels.Controls.Add(Me.cmdImportfromPrintqueue)
        Me.grpProductLabels.Controls.Add(Me.cmdProductsShow)
        Me.grpProductLabels.Controls.Add(Me.dtpProductsToDate)
        Me.grpProductLabels.Controls.Add(Me.dtpProductsFromDate)
        Me.grpProductLabels.Controls.Add(Me.Label64)
        Me.grpProductLabels.Controls.Add(Me.chk_Products_Labels)
        Me.grpProductLabels.Controls.Add(Me.Label63)
        Me.grpProductLabels.Controls.Add(Me.CMD_pRODUCTS_lABELS_aDD)
        Me.grpProductLabels.Controls.Add(Me.txt_Products_Qty)
        Me.grpProductLabels.Controls.Add(Me.txt_Products_Barcode)
        Me.grpProductLabels.Controls.Add(Me.lblTotalLabels)
        Me.grpProductLabels.Controls.Add(Me.Label62)
        Me.grpProductLabels.Controls.Add(Me.cmb_Products_Labels)
        Me.grpProductLabels.Controls.Add(Me.Label21)
        Me.grpProductLabels.Controls.Add(Me.grd_Products_Labels)
        Me.grpProductLabels.Location = New System.Drawing.Point(3, 7)
        Me.grpProductLabels.Name = "grpProductLabels"
        Me.grpProductLabels.Size = New System.Drawing.Size(545, 424)
        Me.grpProductLabels.TabIndex = 98
        Me.grpProductLabels.TabStop = False
        Me.grpProductLabels.Text = "Product Labels"
        '
        'cmdProduct_setasdefault
        '
        Me.cmdProduct_setasdefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProduct_setasdefault.Location = New System.Drawing.Point(368, 56)
        Me.cmdProduct_setasdefault.Name = "cmdProduct_setasdefault"
        Me.cmdProduct_setasdefault.Size = New System.Drawing.Size(157, 22)
        Me.cmdProduct_setasdefault.TabIndex = 126
        Me.cmdProduct_setasdefault.Text = "Set as Default"
        '
        'chk_Products_Individual
        '
        Me.chk_Products_Individual.Location = New System.Drawing.Point(463, 24)
        Me.chk_Products_Individual.Name = "chk_Products_Individual"
        Me.chk_Products_Individual.Size = New System.Drawing.Size(72, 26)
        Me.chk_Products_Individual.TabIndex = 125
        Me.chk_Products_Individual.Text = "Individual Labels"
        '
        'txt_Products_LabelPosition
        '
        Me.txt_Products_LabelPosition.Location = New System.Drawing.Point(427, 88)
        Me.txt_Products_LabelPosition.Name = "txt_Products_LabelPosition"
        Me.txt_Products_LabelPosition.Size = New System.Drawing.Size(41, 20)
        Me.txt_Products_LabelPosition.TabIndex = 124
        Me.txt_Products_LabelPosition.Text = "1"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(366, 87)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(58, 22)
        Me.Label68.TabIndex = 123
        Me.Label68.Text = "Start From"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClearPrintQueue
        '
        Me.cmdClearPrintQueue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClearPrintQueue.Location = New System.Drawing.Point(465, 117)
        Me.cmdClearPrintQueue.Name = "cmdClearPrintQueue"
        Me.cmdClearPrintQueue.Size = New System.Drawing.Size(66, 35)
        Me.cmdClearPrintQueue.TabIndex = 122
        Me.cmdClearPrintQueue.Text = "Clear print Queue"
        '
        'cmdImportfromPrintqueue
        '
        Me.cmdImportfromPrintqueue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImportfromPrintqueue.Location = New System.Drawing.Point(382, 117)
        Me.cmdImportfromPrintqueue.Name = "cmdImportfromPrintqueue"
        Me.cmdImportfromPrintqueue.Size = New System.Drawing.Size(75, 35)
        Me.cmdImportfromPrintqueue.TabIndex = 121
        Me.cmdImportfromPrintqueue.Text = "Import from print Queue"
        '
        'cmdProductsShow
        '
        Me.cmdProductsShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProductsShow.Location = New System.Drawing.Point(308, 117)
        Me.cmdProductsShow.Name = "cmdProductsShow"
        Me.cmdProductsShow.Size = New System.Drawing.Size(66, 35)
        Me.cmdProductsShow.TabIndex = 120
        Me.cmdProductsShow.Text = "Show"
        '
        'dtpProductsToDate
        '
        Me.dtpProductsToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpProductsToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpProductsToDate.Location = New System.Drawing.Point(206, 122)
        Me.dtpProductsToDate.Name = "dtpProductsToDate"
        Me.dtpProductsToDate.ShowCheckBox = True
        Me.dtpProductsToDate.Size = New System.Drawing.Size(96, 20)
        Me.dtpProductsToDate.TabIndex = 119
        Me.dtpProductsToDate.Value = New Date(2006, 11, 3, 0, 0, 0, 0)
        '
        'dtpProductsFromDate
        '
        Me.dtpProductsFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpProductsFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpProductsFromDate.Location = New System.Drawing.Point(107, 122)
        Me.dtpProductsFromDate.Name = "dtpProductsFromDate"
        Me.dtpProductsFromDate.ShowCheckBox = True
        Me.dtpProductsFromDate.Size = New System.Drawing.Size(96, 20)
        Me.dtpProductsFromDate.TabIndex = 118
        Me.dtpProductsFromDate.Value = New Date(2006, 11, 3, 0, 0, 0, 0)
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(9, 122)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(96, 20)
        Me.Label64.TabIndex = 106
        Me.Label64.Text = "Products Modified"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk_Products_Labels
        '
        Me.chk_Products_Labels.Location = New System.Drawing.Point(475, 88)
        Me.chk_Products_Labels.Name = "chk_Products_Labels"
        Me.chk_Products_Labels.Size = New System.Drawing.Size(63, 21)
        Me.chk_Products_Labels.TabIndex = 105
        Me.chk_Products_Labels.Text = "1 Label"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(8, 86)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(87, 24)
        Me.Label63.TabIndex = 104
        Me.Label63.Text = "Scan Product"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMD_pRODUCTS_lABELS_aDD
        '
        Me.CMD_pRODUCTS_lABELS_aDD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMD_pRODUCTS_lABELS_aDD.Location = New System.Drawing.Point(308, 87)
        Me.CMD_pRODUCTS_lABELS_aDD.Name = "CMD_pRODUCTS_lABELS_aDD"
        Me.CMD_pRODUCTS_lABELS_aDD.Size = New System.Drawing.Size(58, 22)
        Me.CMD_pRODUCTS_lABELS_aDD.TabIndex = 103
        Me.CMD_pRODUCTS_lABELS_aDD.Text = "Add (F1)"
        '
        'txt_Products_Qty
        '
        Me.txt_Products_Qty.Location = New System.Drawing.Point(236, 88)
        Me.txt_Products_Qty.Name = "txt_Products_Qty"
        Me.txt_Products_Qty.Size = New System.Drawing.Size(41, 20)
        Me.txt_Products_Qty.TabIndex = 102
        Me.txt_Products_Qty.Text = "1"
        '
        'txt_Products_Barcode
        '
        Me.txt_Products_Barcode.Location = New System.Drawing.Point(105, 88)
        Me.txt_Products_Barcode.Name = "txt_Products_Barcode"
        Me.txt_Products_Barcode.Size = New System.Drawing.Size(127, 20)
        Me.txt_Products_Barcode.TabIndex = 101
        Me.txt_Products_Barcode.Text = ""
        '
        'lblTotalLabels
        '
        Me.lblTotalLabels.BackColor = System.Drawing.Color.White
        Me.lblTotalLabels.Location = New System.Drawing.Point(416, 26)
        Me.lblTotalLabels.Name = "lblTotalLabels"
        Me.lblTotalLabels.Size = New System.Drawing.Size(47, 24)
        Me.lblTotalLabels.TabIndex = 100
        Me.lblTotalLabels.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(364, 25)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(40, 24)
        Me.Label62.TabIndex = 99
        Me.Label62.Text = "Total Labels:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_Products_Labels
        '
        Me.cmb_Products_Labels.BackColor = System.Drawing.Color.Azure
        Me.cmb_Products_Labels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Products_Labels.ItemHeight = 13
        Me.cmb_Products_Labels.Items.AddRange(New Object() {"Shelf Edge Tickets", "Zone Bas Labels", "Bar Codes 21 Per Sheet with Price", "Bar Codes 24 Per Sheet with Price", "Bar Codes 24 Per Sheet without Price", "Bar Codes 24 Per Sheet with Price 58 * 32", "Bar Codes 27 Per Sheet", "Bar Codes 27 Per Sheet with Price", "Bar Codes 65 Per Sheet", "Bar Codes 65 Per Sheet with Price", "Shelf Edge Tickets 70 * 30", "Bar Codes Label for Roll 50 * 25", "Bar Codes Label for Roll 55 * 36", "Bar Codes Label for Roll 55 * 36 Format 2", "Bar Codes Label for Roll 55 * 36 Was/Now", "Bar Codes Label for Roll 55 * 36 MultiBuy", "Bar Codes Label for Roll 38 * 25 with price", "Bar Codes Label for Roll 38 * 25 without price", "Bar Codes Label Dumbell", "Shelf Edge Tickets 70 * 30 Option 2"})
        Me.cmb_Products_Labels.Location = New System.Drawing.Point(102, 26)
        Me.cmb_Products_Labels.Name = "cmb_Products_Labels"
        Me.cmb_Products_Labels.Size = New System.Drawing.Size(261, 21)
        Me.cmb_Products_Labels.TabIndex = 97
        Me.cmb_Products_Labels.Tag = "Unit Of Sale"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(5, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 24)
        Me.Label21.TabIndex = 98
        Me.Label21.Text = "Label Type"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grd_Products_Labels
        '
        Me.grd_Products_Labels.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
        Me.grd_Products_Labels.ColumnInfo = "10,1,0,0,0,75,Columns:0{Width:1;}" & vbTab & "1{Width:1;Caption:""SrNo"";TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "2{Width:70;Caption:""Product Code"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "3{Width:110;Caption:""Product Description"";TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & vbTab & "4{Width:27;Caption:""Qty"";DataType:System.Int32;TextAlign:CenterCenter;TextAlignFixed:CenterCenter;}" & vbTab & "5{Width:84;Caption:""Barcode"";}" & vbTab & "6{Width:62;Caption:""Desc1"";}" & vbTab & "7{Width:62;Caption:""Desc2"";}" & vbTab & "8{Width:58;Caption:""Desc3"";}" & vbTab & "9{Width:43;Caption:""Desc4"";}" & vbTab
        Me.grd_Products_Labels.ExtendLastCol = True
        Me.grd_Products_Labels.ForeColor = System.Drawing.Color.Black
        Me.grd_Products_Labels.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grd_Products_Labels.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grd_Products_Labels.Location = New System.Drawing.Point(2, 163)
        Me.grd_Products_Labels.Name = "grd_Products_Labels"
        Me.grd_Products_Labels.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grd_Products_Labels.Size = New System.Drawing.Size(539, 253)
        Me.grd_Products_Labels.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:192, 255, 255;ForeColor:Black;}" & vbTab & "Alternate{BackColor:214, 241, 250;}" & vbTab & "Fixed{BackColor:147, 205, 230;Border:Flat,1,ControlDark,Both;}" & vbTab & "Highlight{BackColor:MidnightBlue;}" & vbTab & "Focus{BackColor:SteelBlue;}" & vbTab & "Search{BackColor:White;}" & vbTab & "Frozen{BackColor:Beige;}" & vbTab & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & vbTab & "GrandTotal{BackColor:Black;}" & vbTab & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & vbTab)
        Me.grd_Products_Labels.TabIndex = 96
        '
        'cmd_Products_Clear
        '
        Me.cmd_Products_Clear.BackColor = System.Drawing.Color.LightCyan
        Me.cmd_Products_Clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Products_Clear.Location = New System.Drawing.Point(320, 435)
        Me.cmd_Products_Clear.Name = "cmd_Products_Clear"
        Me.cmd_Products_Clear.Size = New System.Drawing.Size(113, 48)
        Me.cmd_Products_Clear.TabIndex = 100
        Me.cmd_Products_Clear.Text = "C&lear Search Criteria"
        '
        'cmdPrintProductReports
        '
        Me.cmdPrintProductReports.BackColor = System.Drawing.Color.LightCyan
        Me.cmdPrintProductReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintProductReports.Image = CType(resources.GetObject("cmdPrintProductReports.Image"), System.Drawing.Image)
        Me.cmdPrintProductReports.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrintProductReports.Location = New System.Drawing.Point(434, 435)
        Me.cmdPrintProductReports.Name = "cmdPrintProductReports"
        Me.cmdPrintProductReports.Size = New System.Drawing.Size(113, 48)
        Me.cmdPrintProductReports.TabIndex = 99
        Me.cmdPrintProductReports.Text = "&Show"
        '
        'frmShelfEdge
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(551, 488)
        Me.Controls.Add(Me.cmd_Products_Clear)
        Me.Controls.Add(Me.cmdPrintProductReports)
        Me.Controls.Add(Me.grpProductLabels)
        Me.Name = "frmShelfEdge"
        Me.Text = "frmShelfEdge"
        Me.grpProductLabels.ResumeLayout(False)
        CType(Me.grd_Products_Labels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpProductLabels As System.Windows.Forms.GroupBox
    Friend WithEvents cmdProduct_setasdefault As System.Windows.Forms.Button
    Friend WithEvents chk_Products_Individual As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Products_LabelPosition As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents cmdClearPrintQueue As System.Windows.Forms.Button
    Friend WithEvents cmdImportfromPrintqueue As System.Windows.Forms.Button
    Friend WithEvents cmdProductsShow As System.Windows.Forms.Button
    Friend WithEvents dtpProductsToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpProductsFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents chk_Products_Labels As System.Windows.Forms.CheckBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CMD_pRODUCTS_lABELS_aDD As System.Windows.Forms.Button
    Friend WithEvents txt_Products_Qty As System.Windows.Forms.TextBox
    Friend WithEvents txt_Products_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalLabels As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cmb_Products_Labels As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents grd_Products_Labels As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmd_Products_Clear As System.Windows.Forms.Button
    Friend WithEvents cmdPrintProductReports As System.Windows.Forms.Button
End Class
