Partial Public Class frmImportOldData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds Timer1 and NetResize1, which are both created with this container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' ParentControl is this form, so resizing applies to its controls.
    ''' </summary>
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportOldData))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBrCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmdUpdateSales = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.CmdClothingProducts = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.cmdUpdateStock = New System.Windows.Forms.Button
        Me.cmdUpdateCostandSalesPrice = New System.Windows.Forms.Button
        Me.cmdbonjour = New System.Windows.Forms.Button
        Me.cmdImportMagrabiProducts = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.cmdChangeCodes = New System.Windows.Forms.Button
        Me.chkNumberOfItems = New System.Windows.Forms.CheckBox
        Me.cmdAddorModifyProducts = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkSubVAT = New System.Windows.Forms.CheckBox
        Me.cmdImportBookersPromotions = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.cmdNeptuneProducts = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CHKiMPORTmULTIlANG = New System.Windows.Forms.CheckBox
        Me.cmdAddModifyProducts = New System.Windows.Forms.Button
        Me.chkUpdatePriceforAllBranches = New System.Windows.Forms.CheckBox
        Me.cmdDownloadMultipleProducts = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button1.Location = New System.Drawing.Point(694, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 31)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Import Data"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(478, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(478, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "The Stock File has to be Placed in c drive"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(478, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(478, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Rename the Stock File to StockFile.XLS"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(486, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(478, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Create a system DSN with name ImportStock and refer to the stockfile.xls"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(486, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(469, 32)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "From the Menu there is a option called as Import data inj Company Information,cli" & _
            "cking that would transfer all the stock data"
        Me.Label4.Visible = False
        '
        'txtBrCode
        '
        Me.txtBrCode.Location = New System.Drawing.Point(572, 121)
        Me.txtBrCode.MaxLength = 2
        Me.txtBrCode.Name = "txtBrCode"
        Me.txtBrCode.Size = New System.Drawing.Size(115, 20)
        Me.txtBrCode.TabIndex = 5
        Me.txtBrCode.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(480, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 15)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Branch Code"
        Me.Label5.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button2.Location = New System.Drawing.Point(692, 54)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(176, 31)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Change Branch Code"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'cmdUpdateSales
        '
        Me.cmdUpdateSales.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdUpdateSales.Location = New System.Drawing.Point(692, 95)
        Me.cmdUpdateSales.Name = "cmdUpdateSales"
        Me.cmdUpdateSales.Size = New System.Drawing.Size(176, 31)
        Me.cmdUpdateSales.TabIndex = 8
        Me.cmdUpdateSales.Text = "Update Sales"
        Me.cmdUpdateSales.UseVisualStyleBackColor = False
        Me.cmdUpdateSales.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button3.Location = New System.Drawing.Point(526, 205)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(176, 31)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Update Unit Of Purchase"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button4.Location = New System.Drawing.Point(531, 56)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(176, 31)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "Update Sales Price"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button5.Location = New System.Drawing.Point(285, 90)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(84, 36)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Import Suppliers"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button6.Location = New System.Drawing.Point(537, 38)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(176, 31)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "Update Cost Prices"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button8.Location = New System.Drawing.Point(598, 235)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(132, 31)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "UPDATE PRICING"
        Me.Button8.UseVisualStyleBackColor = False
        Me.Button8.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 15)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "File"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button7.Location = New System.Drawing.Point(384, 1)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(85, 31)
        Me.Button7.TabIndex = 18
        Me.Button7.Text = "SELECT FILE"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(39, 8)
        Me.Text1.MaxLength = 32767
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(344, 20)
        Me.Text1.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(14, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(370, 17)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "PLEASE MAKE SURE THE SELECTED EXCEL FILE IS NOT OPEN"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button9.Location = New System.Drawing.Point(622, 155)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(132, 31)
        Me.Button9.TabIndex = 22
        Me.Button9.Text = "INPUT STOCK"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button10.Location = New System.Drawing.Point(384, 50)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(85, 35)
        Me.Button10.TabIndex = 23
        Me.Button10.Text = "Import New Products"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button11.Location = New System.Drawing.Point(621, 196)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(132, 31)
        Me.Button11.TabIndex = 24
        Me.Button11.Text = "IMPORT NOTES"
        Me.Button11.UseVisualStyleBackColor = False
        Me.Button11.Visible = False
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.BackColor = System.Drawing.SystemColors.Window
        Me.C1FlexGrid1.ColumnInfo = "10,1,0,0,0,75,Columns:"
        Me.C1FlexGrid1.Location = New System.Drawing.Point(496, 9)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Size = New System.Drawing.Size(483, 116)
        Me.C1FlexGrid1.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("C1FlexGrid1.Styles"))
        Me.C1FlexGrid1.TabIndex = 25
        Me.C1FlexGrid1.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button12.Location = New System.Drawing.Point(743, 467)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(123, 31)
        Me.Button12.TabIndex = 26
        Me.Button12.Text = "UPDATE MAGAZINE BARCODES"
        Me.Button12.UseVisualStyleBackColor = False
        Me.Button12.Visible = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button13.Location = New System.Drawing.Point(743, 160)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(123, 31)
        Me.Button13.TabIndex = 27
        Me.Button13.Text = "T-A"
        Me.Button13.UseVisualStyleBackColor = False
        Me.Button13.Visible = False
        '
        'CmdClothingProducts
        '
        Me.CmdClothingProducts.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CmdClothingProducts.Location = New System.Drawing.Point(736, 252)
        Me.CmdClothingProducts.Name = "CmdClothingProducts"
        Me.CmdClothingProducts.Size = New System.Drawing.Size(123, 31)
        Me.CmdClothingProducts.TabIndex = 28
        Me.CmdClothingProducts.Text = "IMPORT CLOTHING PRODUCTS"
        Me.CmdClothingProducts.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button14.Location = New System.Drawing.Point(725, 215)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(123, 31)
        Me.Button14.TabIndex = 29
        Me.Button14.Text = "IMPORT Sizes/Colors/Fittings PRODUCTS"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button15.Location = New System.Drawing.Point(188, 53)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(84, 36)
        Me.Button15.TabIndex = 30
        Me.Button15.Text = "Import Customers"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button16.Location = New System.Drawing.Point(657, 406)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(123, 31)
        Me.Button16.TabIndex = 31
        Me.Button16.Text = "IMPORT SERVICES"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'cmdUpdateStock
        '
        Me.cmdUpdateStock.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdUpdateStock.Location = New System.Drawing.Point(384, 90)
        Me.cmdUpdateStock.Name = "cmdUpdateStock"
        Me.cmdUpdateStock.Size = New System.Drawing.Size(84, 36)
        Me.cmdUpdateStock.TabIndex = 32
        Me.cmdUpdateStock.Text = "Update Stock"
        Me.cmdUpdateStock.UseVisualStyleBackColor = False
        '
        'cmdUpdateCostandSalesPrice
        '
        Me.cmdUpdateCostandSalesPrice.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdUpdateCostandSalesPrice.Location = New System.Drawing.Point(750, 420)
        Me.cmdUpdateCostandSalesPrice.Name = "cmdUpdateCostandSalesPrice"
        Me.cmdUpdateCostandSalesPrice.Size = New System.Drawing.Size(125, 31)
        Me.cmdUpdateCostandSalesPrice.TabIndex = 33
        Me.cmdUpdateCostandSalesPrice.Text = "Update Cost & Sales Price"
        Me.cmdUpdateCostandSalesPrice.UseVisualStyleBackColor = False
        '
        'cmdbonjour
        '
        Me.cmdbonjour.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdbonjour.Location = New System.Drawing.Point(733, 174)
        Me.cmdbonjour.Name = "cmdbonjour"
        Me.cmdbonjour.Size = New System.Drawing.Size(123, 31)
        Me.cmdbonjour.TabIndex = 34
        Me.cmdbonjour.Text = "IMPORT BONJOUR"
        Me.cmdbonjour.UseVisualStyleBackColor = False
        '
        'cmdImportMagrabiProducts
        '
        Me.cmdImportMagrabiProducts.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdImportMagrabiProducts.Location = New System.Drawing.Point(779, 335)
        Me.cmdImportMagrabiProducts.Name = "cmdImportMagrabiProducts"
        Me.cmdImportMagrabiProducts.Size = New System.Drawing.Size(123, 31)
        Me.cmdImportMagrabiProducts.TabIndex = 35
        Me.cmdImportMagrabiProducts.Text = "IMPORT PRODUCTS 1"
        Me.cmdImportMagrabiProducts.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button17.Location = New System.Drawing.Point(781, 374)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(123, 31)
        Me.Button17.TabIndex = 36
        Me.Button17.Text = "Update PARMEY & HARVEY PRICING"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(502, 5)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(303, 92)
        Me.TextBox1.TabIndex = 37
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button18.Location = New System.Drawing.Point(492, 167)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(123, 31)
        Me.Button18.TabIndex = 38
        Me.Button18.Text = "IMPORT suppliers"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'cmdChangeCodes
        '
        Me.cmdChangeCodes.Location = New System.Drawing.Point(613, 274)
        Me.cmdChangeCodes.Name = "cmdChangeCodes"
        Me.cmdChangeCodes.Size = New System.Drawing.Size(106, 43)
        Me.cmdChangeCodes.TabIndex = 39
        Me.cmdChangeCodes.Text = "Change Codes"
        '
        'chkNumberOfItems
        '
        Me.chkNumberOfItems.Location = New System.Drawing.Point(4, 107)
        Me.chkNumberOfItems.Name = "chkNumberOfItems"
        Me.chkNumberOfItems.Size = New System.Drawing.Size(111, 18)
        Me.chkNumberOfItems.TabIndex = 40
        Me.chkNumberOfItems.Text = "Number Of Items"
        '
        'cmdAddorModifyProducts
        '
        Me.cmdAddorModifyProducts.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdAddorModifyProducts.Location = New System.Drawing.Point(188, 91)
        Me.cmdAddorModifyProducts.Name = "cmdAddorModifyProducts"
        Me.cmdAddorModifyProducts.Size = New System.Drawing.Size(85, 35)
        Me.cmdAddorModifyProducts.TabIndex = 41
        Me.cmdAddorModifyProducts.Text = "Modify Product Details"
        Me.cmdAddorModifyProducts.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'chkSubVAT
        '
        Me.chkSubVAT.Location = New System.Drawing.Point(4, 61)
        Me.chkSubVAT.Name = "chkSubVAT"
        Me.chkSubVAT.Size = New System.Drawing.Size(98, 24)
        Me.chkSubVAT.TabIndex = 42
        Me.chkSubVAT.Text = "Sub VAT"
        '
        'cmdImportBookersPromotions
        '
        Me.cmdImportBookersPromotions.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdImportBookersPromotions.Location = New System.Drawing.Point(380, 195)
        Me.cmdImportBookersPromotions.Name = "cmdImportBookersPromotions"
        Me.cmdImportBookersPromotions.Size = New System.Drawing.Size(89, 32)
        Me.cmdImportBookersPromotions.TabIndex = 43
        Me.cmdImportBookersPromotions.Text = "Import Bookers Promotions"
        Me.cmdImportBookersPromotions.UseVisualStyleBackColor = False
        Me.cmdImportBookersPromotions.Visible = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button19.Location = New System.Drawing.Point(326, 143)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(84, 32)
        Me.Button19.TabIndex = 44
        Me.Button19.Text = "Update Outer Stock"
        Me.Button19.UseVisualStyleBackColor = False
        Me.Button19.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(203, 133)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(117, 77)
        Me.TextBox2.TabIndex = 45
        '
        'cmdNeptuneProducts
        '
        Me.cmdNeptuneProducts.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdNeptuneProducts.Location = New System.Drawing.Point(2, 134)
        Me.cmdNeptuneProducts.Name = "cmdNeptuneProducts"
        Me.cmdNeptuneProducts.Size = New System.Drawing.Size(135, 51)
        Me.cmdNeptuneProducts.TabIndex = 46
        Me.cmdNeptuneProducts.Text = "Import Neptune Products"
        Me.cmdNeptuneProducts.UseVisualStyleBackColor = False
        Me.cmdNeptuneProducts.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(4, 86)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(108, 18)
        Me.CheckBox1.TabIndex = 47
        Me.CheckBox1.Text = "Call Delay"
        '
        'CHKiMPORTmULTIlANG
        '
        Me.CHKiMPORTmULTIlANG.Location = New System.Drawing.Point(81, 193)
        Me.CHKiMPORTmULTIlANG.Name = "CHKiMPORTmULTIlANG"
        Me.CHKiMPORTmULTIlANG.Size = New System.Drawing.Size(106, 14)
        Me.CHKiMPORTmULTIlANG.TabIndex = 48
        Me.CHKiMPORTmULTIlANG.Text = "import multilang"
        '
        'cmdAddModifyProducts
        '
        Me.cmdAddModifyProducts.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdAddModifyProducts.Location = New System.Drawing.Point(285, 53)
        Me.cmdAddModifyProducts.Name = "cmdAddModifyProducts"
        Me.cmdAddModifyProducts.Size = New System.Drawing.Size(85, 35)
        Me.cmdAddModifyProducts.TabIndex = 49
        Me.cmdAddModifyProducts.Text = "Add && Modify Products"
        Me.cmdAddModifyProducts.UseVisualStyleBackColor = False
        '
        'chkUpdatePriceforAllBranches
        '
        Me.chkUpdatePriceforAllBranches.Checked = True
        Me.chkUpdatePriceforAllBranches.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpdatePriceforAllBranches.Location = New System.Drawing.Point(75, 54)
        Me.chkUpdatePriceforAllBranches.Name = "chkUpdatePriceforAllBranches"
        Me.chkUpdatePriceforAllBranches.Size = New System.Drawing.Size(90, 36)
        Me.chkUpdatePriceforAllBranches.TabIndex = 50
        Me.chkUpdatePriceforAllBranches.Text = "Update Price for All Branches"
        '
        'cmdDownloadMultipleProducts
        '
        Me.cmdDownloadMultipleProducts.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmdDownloadMultipleProducts.Location = New System.Drawing.Point(203, 172)
        Me.cmdDownloadMultipleProducts.Name = "cmdDownloadMultipleProducts"
        Me.cmdDownloadMultipleProducts.Size = New System.Drawing.Size(110, 35)
        Me.cmdDownloadMultipleProducts.TabIndex = 51
        Me.cmdDownloadMultipleProducts.Text = "Download Multiple Products"
        Me.cmdDownloadMultipleProducts.UseVisualStyleBackColor = False
        Me.cmdDownloadMultipleProducts.Visible = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button20.Location = New System.Drawing.Point(383, 156)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(89, 32)
        Me.Button20.TabIndex = 52
        Me.Button20.Text = "Import Bookers Products"
        Me.Button20.UseVisualStyleBackColor = False
        Me.Button20.Visible = False
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmImportOldData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(479, 132)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.cmdDownloadMultipleProducts)
        Me.Controls.Add(Me.chkUpdatePriceforAllBranches)
        Me.Controls.Add(Me.cmdAddModifyProducts)
        Me.Controls.Add(Me.CHKiMPORTmULTIlANG)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.cmdNeptuneProducts)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.txtBrCode)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.cmdImportBookersPromotions)
        Me.Controls.Add(Me.chkSubVAT)
        Me.Controls.Add(Me.cmdAddorModifyProducts)
        Me.Controls.Add(Me.chkNumberOfItems)
        Me.Controls.Add(Me.cmdChangeCodes)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.cmdImportMagrabiProducts)
        Me.Controls.Add(Me.cmdbonjour)
        Me.Controls.Add(Me.cmdUpdateCostandSalesPrice)
        Me.Controls.Add(Me.cmdUpdateStock)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.CmdClothingProducts)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.C1FlexGrid1)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.cmdUpdateSales)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmImportOldData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Stock Data"
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Button1 starts hidden. Its Click handler checks the branch code in txtBrCode, then runs
    ''' Button2_Click and ImportStock in that order.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Label1 to Label4 start hidden and hold fixed setup text about placing, renaming and linking
    ''' the stock file before import.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Hidden at start and limited to two characters.
    ''' </summary>
    Friend WithEvents txtBrCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label5 captions txtBrCode and starts hidden like it, so the branch code prompt shows only if
    ''' both are made visible.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button2 starts hidden, but Button1_Click also calls its handler directly, so that handler
    ''' runs whether or not this button is shown.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateSales As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    ''' <summary>
    ''' Text1 sits beside the File caption and the SELECT FILE button. Its MaxLength of 32767 leaves
    ''' room for long paths.
    ''' </summary>
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' OpenFileDialog1 is created in InitializeComponent but is added neither to Controls nor to
    ''' components, so it has no place in the form's layout.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' C1FlexGrid1 starts hidden. Its cell styles are read from the form's resources, and its setup
    ''' sits between BeginInit and EndInit, so the properties are applied together.
    ''' </summary>
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents CmdClothingProducts As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateStock As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateCostandSalesPrice As System.Windows.Forms.Button
    Friend WithEvents cmdbonjour As System.Windows.Forms.Button
    Friend WithEvents cmdImportMagrabiProducts As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    ''' <summary>
    ''' TextBox1 stays visible but is placed at x 502. With a 479-pixel client width and a fixed
    ''' border, it lies beyond the form's initial client area.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents cmdChangeCodes As System.Windows.Forms.Button
    Friend WithEvents chkNumberOfItems As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAddorModifyProducts As System.Windows.Forms.Button
    ''' <summary>
    ''' Interval is 60000 ms, one minute per tick; InitializeComponent never enables it.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkSubVAT As System.Windows.Forms.CheckBox
    Friend WithEvents cmdImportBookersPromotions As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents cmdNeptuneProducts As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox1 is shown with the caption Call Delay.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CHKiMPORTmULTIlANG As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAddModifyProducts As System.Windows.Forms.Button
    ''' <summary>
    ''' Starts checked, so price updates cover all branches unless the user clears it.
    ''' </summary>
    Friend WithEvents chkUpdatePriceforAllBranches As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDownloadMultipleProducts As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button

#Region "Button Clicks"
    ''' <summary>
    ''' Button1_Click stops with a message on a missing or too-short branch code. Otherwise it hands
    ''' off to Button2_Click and then ImportStock.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Empty and short codes are rejected separately so each gets its own message; surrounding
        ' spaces count toward the length.
        If Len(txtBrCode.Text) = 0 Then
            ' AppTitle supplies the caption for every message box in this handler.
            MsgBox("Please enter the Branch Code", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        ' txtBrCode has MaxLength 2, so a code typed into the box is exactly two characters once
        ' this check passes.
        If Len(txtBrCode.Text) < 2 Then
            MsgBox("Please set the Branch Code length to 2 Characters", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        ' Button2_Click runs before ImportStock and is passed this form as the sender and the
        ' original event arguments.
        Button2_Click(Me, e)
        ' ImportStock is reached only after both length checks pass and Button2_Click returns
        ' normally. An exception there would skip the import.
        ImportStock()
    End Sub
#End Region

End Class
