#Region " Imports"

Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports System.Threading

Imports System.Management

Imports C1.Win.C1FlexGrid

#End Region

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSales))
        Me.grdSales = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdMisc = New System.Windows.Forms.Button
        Me.cmbTypeOfCustomer = New System.Windows.Forms.ComboBox
        Me.cmdSearchProducts = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.txtProductCode = New System.Windows.Forms.TextBox
        Me.lblTillNo = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdNewSales = New System.Windows.Forms.Button
        Me.cmdCustomer = New System.Windows.Forms.Button
        Me.cmdRefund = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.cmdDeactivateDiscount = New System.Windows.Forms.Button
        Me.cmdActivateDiscount = New System.Windows.Forms.Button
        Me.cmdUnHoldSales = New System.Windows.Forms.Button
        Me.cmdHoldSales = New System.Windows.Forms.Button
        Me.cmdDeleteItem = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdTakePayment = New System.Windows.Forms.Button
        Me.lblNumberOfItems = New System.Windows.Forms.Label
        Me.grpCustomerDetails = New System.Windows.Forms.GroupBox
        Me.lblCreditAvailable = New System.Windows.Forms.Label
        Me.lblCreditAvailableCaption = New System.Windows.Forms.Label
        Me.lblTown = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblCreditLimitValue = New System.Windows.Forms.Label
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.lblCaptionCompanyName = New System.Windows.Forms.Label
        Me.lblCaptionPostCode = New System.Windows.Forms.Label
        Me.lblCaptionTown = New System.Windows.Forms.Label
        Me.lblCaptionAddress = New System.Windows.Forms.Label
        Me.lblCaptionCustomerName = New System.Windows.Forms.Label
        Me.lblPostCode = New System.Windows.Forms.Label
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.grpServices = New System.Windows.Forms.GroupBox
        Me.lblServicesNett = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblServices_OverallDiscount = New System.Windows.Forms.Label
        Me.lblServices_LineDiscountTotal = New System.Windows.Forms.Label
        Me.lblServicesTotal = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.grpProducts = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblProductsNett = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblProducts_OverallDiscount = New System.Windows.Forms.Label
        Me.lblProducts_LineDiscount = New System.Windows.Forms.Label
        Me.lblProductsTotal = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblNettAmounttoPay = New System.Windows.Forms.Label
        Me.lblDeposit = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbTherapistLinkedToSales = New System.Windows.Forms.ComboBox
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpCustomerDetails.SuspendLayout()
        Me.grpServices.SuspendLayout()
        Me.grpProducts.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdSales
        '
        Me.grdSales.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdSales.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdSales.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSales.ColumnInfo = "13,1,0,0,0,75,Columns:0{Width:1;}" & Chr(9) & "1{Width:50;Caption:""SrNo"";AllowEditing:" & _
        "False;}" & Chr(9) & "2{Width:102;Caption:""Product Code"";AllowEditing:False;TextAlign:LeftCen" & _
        "ter;TextAlignFixed:LeftCenter;}" & Chr(9) & "3{Width:231;Caption:""Description"";AllowEdit" & _
        "ing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Chr(9) & "4{Width:99;Caption:" & _
        """Unit Of Sale"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;ImageA" & _
        "lign:CenterCenter;}" & Chr(9) & "5{Width:60;Caption:""Quantity"";AllowEditing:False;TextAlign:" & _
        "CenterCenter;TextAlignFixed:CenterCenter;ImageAlign:CenterCenter;}" & Chr(9) & "6{Width:71" & _
        ";Caption:""Unit Price"";AllowEditing:False;DataType:System.Decimal;Format:""0.00"";TextAlig" & _
        "n:RightCenter;TextAlignFixed:RightCenter;}" & Chr(9) & "7{Width:158;Caption:""Promotional" & _
        " Discount"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Chr(9) & "" & _
        "8{Width:73;Caption:""Discount"";AllowEditing:False;DataType:System.String;TextAlign:LeftCe" & _
        "nter;TextAlignFixed:CenterCenter;}" & Chr(9) & "9{Width:70;Caption:""Total Price"";AllowEdit" & _
        "ing:False;DataType:System.Decimal;Format:""0.00"";TextAlign:RightCenter;TextAlignFixed:Rig" & _
        "htCenter;}" & Chr(9) & "10{Caption:""Price Linked To"";Visible:False;AllowEditing:False;DataType:S" & _
        "ystem.Decimal;Format:""0.00"";}" & Chr(9) & "11{Caption:""PromotionAlreadyDefinedQty"";Visible:F" & _
        "alse;AllowEditing:False;DataType:System.Decimal;}" & Chr(9) & "12{Caption:""Discount Reason" & _
        """;Visible:False;AllowEditing:False;DataType:System.String;TextAlign:LeftCenter;}" & Chr(9)
        Me.grdSales.ExtendLastCol = True
        Me.grdSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSales.Location = New System.Drawing.Point(0, 71)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.Rows.MinSize = 30
        Me.grdSales.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSales.Size = New System.Drawing.Size(1018, 333)
        Me.grdSales.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:223, 239, 255;}" & Chr(9) & "Fixed{Font:Microsoft Sans Serif, 9.75pt, style=Bold;BackColor:61, 117, 177;ForeColor:White;Border:Flat,1,ControlDark,Both;}" & Chr(9) & _
        "Highlight{BackColor:MidnightBlue;ForeColor:White;}" & Chr(9) & "Focus{BackColor:Desktop;ForeColor:White;}" & Chr(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Chr(9) & _
        "Frozen{BackColor:Beige;}" & Chr(9) & "EmptyArea{Border:Flat,1,ControlDarkDark,Both;}" & Chr(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Chr(9) & _
        "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Chr(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Chr(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Chr(9) & _
        "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Chr(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Chr(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Chr(9))
        Me.grdSales.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdMisc)
        Me.Panel1.Controls.Add(Me.cmbTypeOfCustomer)
        Me.Panel1.Controls.Add(Me.cmdSearchProducts)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtQty)
        Me.Panel1.Controls.Add(Me.txtProductCode)
        Me.Panel1.Location = New System.Drawing.Point(-1, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1021, 40)
        Me.Panel1.TabIndex = 21
        '
        'cmdMisc
        '
        Me.cmdMisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMisc.Location = New System.Drawing.Point(647, 5)
        Me.cmdMisc.Name = "cmdMisc"
        Me.cmdMisc.Size = New System.Drawing.Size(72, 31)
        Me.cmdMisc.TabIndex = 26
        Me.cmdMisc.Text = "&Misc"
        '
        'cmbTypeOfCustomer
        '
        Me.cmbTypeOfCustomer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypeOfCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTypeOfCustomer.Location = New System.Drawing.Point(722, 4)
        Me.cmbTypeOfCustomer.Name = "cmbTypeOfCustomer"
        Me.cmbTypeOfCustomer.Size = New System.Drawing.Size(292, 33)
        Me.cmbTypeOfCustomer.TabIndex = 25
        '
        'cmdSearchProducts
        '
        Me.cmdSearchProducts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearchProducts.Location = New System.Drawing.Point(438, 5)
        Me.cmdSearchProducts.Name = "cmdSearchProducts"
        Me.cmdSearchProducts.Size = New System.Drawing.Size(89, 31)
        Me.cmdSearchProducts.TabIndex = 24
        Me.cmdSearchProducts.Text = "&Search"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(544, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 18)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Qty :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 18)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Product Code :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty
        '
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(585, 5)
        Me.txtQty.MaxLength = 5
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(59, 31)
        Me.txtQty.TabIndex = 21
        Me.txtQty.Text = "1"
        '
        'txtProductCode
        '
        Me.txtProductCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductCode.Location = New System.Drawing.Point(120, 5)
        Me.txtProductCode.MaxLength = 50
        Me.txtProductCode.Name = "txtProductCode"
        Me.txtProductCode.Size = New System.Drawing.Size(313, 31)
        Me.txtProductCode.TabIndex = 20
        Me.txtProductCode.Text = ""
        '
        'lblTillNo
        '
        Me.lblTillNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTillNo.Location = New System.Drawing.Point(2, 4)
        Me.lblTillNo.Name = "lblTillNo"
        Me.lblTillNo.Size = New System.Drawing.Size(113, 16)
        Me.lblTillNo.TabIndex = 22
        Me.lblTillNo.Text = "TillNo"
        Me.lblTillNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Location = New System.Drawing.Point(120, 4)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(309, 16)
        Me.lblUser.TabIndex = 23
        Me.lblUser.Text = "lblUser"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(432, 3)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(168, 16)
        Me.lblTime.TabIndex = 24
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Controls.Add(Me.cmdNewSales)
        Me.Panel2.Controls.Add(Me.cmdCustomer)
        Me.Panel2.Controls.Add(Me.cmdRefund)
        Me.Panel2.Location = New System.Drawing.Point(0, 666)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1023, 71)
        Me.Panel2.TabIndex = 25
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(546, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 48)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "Sales &Enquiry"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(438, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 48)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "Pe&tty Cash"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(6, 11)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(108, 48)
        Me.cmdClose.TabIndex = 24
        Me.cmdClose.Text = "&Close"
        '
        'cmdNewSales
        '
        Me.cmdNewSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewSales.Location = New System.Drawing.Point(114, 11)
        Me.cmdNewSales.Name = "cmdNewSales"
        Me.cmdNewSales.Size = New System.Drawing.Size(108, 48)
        Me.cmdNewSales.TabIndex = 35
        Me.cmdNewSales.Text = "&New Sales"
        '
        'cmdCustomer
        '
        Me.cmdCustomer.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cmdCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCustomer.Location = New System.Drawing.Point(222, 11)
        Me.cmdCustomer.Name = "cmdCustomer"
        Me.cmdCustomer.Size = New System.Drawing.Size(108, 48)
        Me.cmdCustomer.TabIndex = 36
        Me.cmdCustomer.Text = "C&ustomer"
        '
        'cmdRefund
        '
        Me.cmdRefund.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefund.Location = New System.Drawing.Point(330, 11)
        Me.cmdRefund.Name = "cmdRefund"
        Me.cmdRefund.Size = New System.Drawing.Size(108, 48)
        Me.cmdRefund.TabIndex = 37
        Me.cmdRefund.Text = "Re&funds/            Returns"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Button5.Location = New System.Drawing.Point(8, 479)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(98, 52)
        Me.Button5.TabIndex = 62
        Me.Button5.Text = "&Log Out"
        '
        'cmdDeactivateDiscount
        '
        Me.cmdDeactivateDiscount.BackColor = System.Drawing.Color.White
        Me.cmdDeactivateDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeactivateDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeactivateDiscount.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdDeactivateDiscount.Location = New System.Drawing.Point(120, 607)
        Me.cmdDeactivateDiscount.Name = "cmdDeactivateDiscount"
        Me.cmdDeactivateDiscount.Size = New System.Drawing.Size(98, 52)
        Me.cmdDeactivateDiscount.TabIndex = 61
        Me.cmdDeactivateDiscount.Text = "D&eactivate Discount"
        '
        'cmdActivateDiscount
        '
        Me.cmdActivateDiscount.BackColor = System.Drawing.Color.White
        Me.cmdActivateDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActivateDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdActivateDiscount.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdActivateDiscount.Location = New System.Drawing.Point(8, 607)
        Me.cmdActivateDiscount.Name = "cmdActivateDiscount"
        Me.cmdActivateDiscount.Size = New System.Drawing.Size(98, 52)
        Me.cmdActivateDiscount.TabIndex = 60
        Me.cmdActivateDiscount.Text = "&Activate Discount"
        '
        'cmdUnHoldSales
        '
        Me.cmdUnHoldSales.BackColor = System.Drawing.Color.White
        Me.cmdUnHoldSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUnHoldSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnHoldSales.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdUnHoldSales.Location = New System.Drawing.Point(120, 543)
        Me.cmdUnHoldSales.Name = "cmdUnHoldSales"
        Me.cmdUnHoldSales.Size = New System.Drawing.Size(98, 52)
        Me.cmdUnHoldSales.TabIndex = 59
        Me.cmdUnHoldSales.Text = "UnH&old Sales Order"
        '
        'cmdHoldSales
        '
        Me.cmdHoldSales.BackColor = System.Drawing.Color.White
        Me.cmdHoldSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHoldSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHoldSales.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdHoldSales.Location = New System.Drawing.Point(8, 543)
        Me.cmdHoldSales.Name = "cmdHoldSales"
        Me.cmdHoldSales.Size = New System.Drawing.Size(98, 52)
        Me.cmdHoldSales.TabIndex = 58
        Me.cmdHoldSales.Text = "&Hold Sales Order"
        '
        'cmdDeleteItem
        '
        Me.cmdDeleteItem.BackColor = System.Drawing.Color.White
        Me.cmdDeleteItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeleteItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.cmdDeleteItem.Location = New System.Drawing.Point(120, 479)
        Me.cmdDeleteItem.Name = "cmdDeleteItem"
        Me.cmdDeleteItem.Size = New System.Drawing.Size(98, 52)
        Me.cmdDeleteItem.TabIndex = 57
        Me.cmdDeleteItem.Text = "&Delete Item"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(340, 411)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 18)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Number Of Items"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdTakePayment
        '
        Me.cmdTakePayment.BackColor = System.Drawing.Color.DarkMagenta
        Me.cmdTakePayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTakePayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTakePayment.ForeColor = System.Drawing.Color.White
        Me.cmdTakePayment.Location = New System.Drawing.Point(533, 572)
        Me.cmdTakePayment.Name = "cmdTakePayment"
        Me.cmdTakePayment.Size = New System.Drawing.Size(142, 89)
        Me.cmdTakePayment.TabIndex = 104
        Me.cmdTakePayment.Text = "&Payment"
        '
        'lblNumberOfItems
        '
        Me.lblNumberOfItems.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberOfItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNumberOfItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumberOfItems.Location = New System.Drawing.Point(455, 406)
        Me.lblNumberOfItems.Name = "lblNumberOfItems"
        Me.lblNumberOfItems.Size = New System.Drawing.Size(74, 31)
        Me.lblNumberOfItems.TabIndex = 99
        Me.lblNumberOfItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpCustomerDetails
        '
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailable)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditAvailableCaption)
        Me.grpCustomerDetails.Controls.Add(Me.lblTown)
        Me.grpCustomerDetails.Controls.Add(Me.lblAddress)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimitValue)
        Me.grpCustomerDetails.Controls.Add(Me.lblCreditLimit)
        Me.grpCustomerDetails.Controls.Add(Me.lblCompanyName)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionCompanyName)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionPostCode)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionTown)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionAddress)
        Me.grpCustomerDetails.Controls.Add(Me.lblCaptionCustomerName)
        Me.grpCustomerDetails.Controls.Add(Me.lblPostCode)
        Me.grpCustomerDetails.Controls.Add(Me.lblCustomerName)
        Me.grpCustomerDetails.Location = New System.Drawing.Point(221, 468)
        Me.grpCustomerDetails.Name = "grpCustomerDetails"
        Me.grpCustomerDetails.Size = New System.Drawing.Size(311, 193)
        Me.grpCustomerDetails.TabIndex = 108
        Me.grpCustomerDetails.TabStop = False
        Me.grpCustomerDetails.Text = "Customer Details"
        '
        'lblCreditAvailable
        '
        Me.lblCreditAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailable.Location = New System.Drawing.Point(104, 163)
        Me.lblCreditAvailable.Name = "lblCreditAvailable"
        Me.lblCreditAvailable.Size = New System.Drawing.Size(93, 16)
        Me.lblCreditAvailable.TabIndex = 125
        Me.lblCreditAvailable.Text = "0.00"
        Me.lblCreditAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditAvailableCaption
        '
        Me.lblCreditAvailableCaption.AutoSize = True
        Me.lblCreditAvailableCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditAvailableCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditAvailableCaption.Location = New System.Drawing.Point(8, 163)
        Me.lblCreditAvailableCaption.Name = "lblCreditAvailableCaption"
        Me.lblCreditAvailableCaption.Size = New System.Drawing.Size(87, 16)
        Me.lblCreditAvailableCaption.TabIndex = 124
        Me.lblCreditAvailableCaption.Text = "Credit Available"
        Me.lblCreditAvailableCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTown
        '
        Me.lblTown.BackColor = System.Drawing.Color.Transparent
        Me.lblTown.Location = New System.Drawing.Point(104, 108)
        Me.lblTown.Name = "lblTown"
        Me.lblTown.Size = New System.Drawing.Size(203, 16)
        Me.lblTown.TabIndex = 123
        Me.lblTown.Text = "Customer Details"
        Me.lblTown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(104, 42)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(203, 55)
        Me.lblAddress.TabIndex = 122
        Me.lblAddress.Text = "Customer Details"
        '
        'lblCreditLimitValue
        '
        Me.lblCreditLimitValue.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimitValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimitValue.Location = New System.Drawing.Point(104, 144)
        Me.lblCreditLimitValue.Name = "lblCreditLimitValue"
        Me.lblCreditLimitValue.Size = New System.Drawing.Size(93, 16)
        Me.lblCreditLimitValue.TabIndex = 121
        Me.lblCreditLimitValue.Text = "0.00"
        Me.lblCreditLimitValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.AutoSize = True
        Me.lblCreditLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditLimit.Location = New System.Drawing.Point(8, 144)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(64, 16)
        Me.lblCreditLimit.TabIndex = 120
        Me.lblCreditLimit.Text = "Credit Limit"
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompanyName
        '
        Me.lblCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName.Location = New System.Drawing.Point(-165, 161)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(203, 29)
        Me.lblCompanyName.TabIndex = 119
        Me.lblCompanyName.Text = "Customer Details"
        Me.lblCompanyName.Visible = False
        '
        'lblCaptionCompanyName
        '
        Me.lblCaptionCompanyName.AutoSize = True
        Me.lblCaptionCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionCompanyName.Location = New System.Drawing.Point(8, 41)
        Me.lblCaptionCompanyName.Name = "lblCaptionCompanyName"
        Me.lblCaptionCompanyName.Size = New System.Drawing.Size(89, 16)
        Me.lblCaptionCompanyName.TabIndex = 118
        Me.lblCaptionCompanyName.Text = "Company Name"
        Me.lblCaptionCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaptionCompanyName.Visible = False
        '
        'lblCaptionPostCode
        '
        Me.lblCaptionPostCode.AutoSize = True
        Me.lblCaptionPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionPostCode.Location = New System.Drawing.Point(8, 126)
        Me.lblCaptionPostCode.Name = "lblCaptionPostCode"
        Me.lblCaptionPostCode.Size = New System.Drawing.Size(59, 16)
        Me.lblCaptionPostCode.TabIndex = 117
        Me.lblCaptionPostCode.Text = "Post Code"
        Me.lblCaptionPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionTown
        '
        Me.lblCaptionTown.AutoSize = True
        Me.lblCaptionTown.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionTown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionTown.Location = New System.Drawing.Point(8, 108)
        Me.lblCaptionTown.Name = "lblCaptionTown"
        Me.lblCaptionTown.Size = New System.Drawing.Size(33, 16)
        Me.lblCaptionTown.TabIndex = 116
        Me.lblCaptionTown.Text = "Town"
        Me.lblCaptionTown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionAddress
        '
        Me.lblCaptionAddress.AutoSize = True
        Me.lblCaptionAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionAddress.Location = New System.Drawing.Point(10, 41)
        Me.lblCaptionAddress.Name = "lblCaptionAddress"
        Me.lblCaptionAddress.Size = New System.Drawing.Size(47, 16)
        Me.lblCaptionAddress.TabIndex = 115
        Me.lblCaptionAddress.Text = "Address"
        Me.lblCaptionAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaptionCustomerName
        '
        Me.lblCaptionCustomerName.AutoSize = True
        Me.lblCaptionCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCaptionCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaptionCustomerName.Location = New System.Drawing.Point(8, 18)
        Me.lblCaptionCustomerName.Name = "lblCaptionCustomerName"
        Me.lblCaptionCustomerName.Size = New System.Drawing.Size(89, 16)
        Me.lblCaptionCustomerName.TabIndex = 114
        Me.lblCaptionCustomerName.Text = "Customer Name"
        Me.lblCaptionCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostCode
        '
        Me.lblPostCode.BackColor = System.Drawing.Color.Transparent
        Me.lblPostCode.Location = New System.Drawing.Point(104, 126)
        Me.lblPostCode.Name = "lblPostCode"
        Me.lblPostCode.Size = New System.Drawing.Size(203, 16)
        Me.lblPostCode.TabIndex = 113
        Me.lblPostCode.Text = "Customer Details"
        Me.lblPostCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCustomerName
        '
        Me.lblCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerName.Location = New System.Drawing.Point(104, 18)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(203, 16)
        Me.lblCustomerName.TabIndex = 112
        Me.lblCustomerName.Text = "Customer Details"
        Me.lblCustomerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'grpServices
        '
        Me.grpServices.BackColor = System.Drawing.Color.Transparent
        Me.grpServices.Controls.Add(Me.lblServicesNett)
        Me.grpServices.Controls.Add(Me.Label10)
        Me.grpServices.Controls.Add(Me.Label9)
        Me.grpServices.Controls.Add(Me.Label4)
        Me.grpServices.Controls.Add(Me.lblServices_OverallDiscount)
        Me.grpServices.Controls.Add(Me.lblServices_LineDiscountTotal)
        Me.grpServices.Controls.Add(Me.lblServicesTotal)
        Me.grpServices.Controls.Add(Me.Label13)
        Me.grpServices.Controls.Add(Me.Label11)
        Me.grpServices.Controls.Add(Me.Label19)
        Me.grpServices.Location = New System.Drawing.Point(533, 408)
        Me.grpServices.Name = "grpServices"
        Me.grpServices.Size = New System.Drawing.Size(237, 163)
        Me.grpServices.TabIndex = 133
        Me.grpServices.TabStop = False
        Me.grpServices.Text = "Services"
        '
        'lblServicesNett
        '
        Me.lblServicesNett.BackColor = System.Drawing.Color.White
        Me.lblServicesNett.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServicesNett.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesNett.Location = New System.Drawing.Point(118, 125)
        Me.lblServicesNett.Name = "lblServicesNett"
        Me.lblServicesNett.Size = New System.Drawing.Size(113, 31)
        Me.lblServicesNett.TabIndex = 150
        Me.lblServicesNett.Text = "0.00"
        Me.lblServicesNett.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(5, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 27)
        Me.Label10.TabIndex = 148
        Me.Label10.Text = "Overall Discount         (%)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 18)
        Me.Label9.TabIndex = 147
        Me.Label9.Text = "Line Discount "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 18)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "Total Amount"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServices_OverallDiscount
        '
        Me.lblServices_OverallDiscount.BackColor = System.Drawing.Color.White
        Me.lblServices_OverallDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServices_OverallDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServices_OverallDiscount.Location = New System.Drawing.Point(118, 87)
        Me.lblServices_OverallDiscount.Name = "lblServices_OverallDiscount"
        Me.lblServices_OverallDiscount.Size = New System.Drawing.Size(113, 31)
        Me.lblServices_OverallDiscount.TabIndex = 149
        Me.lblServices_OverallDiscount.Tag = ""
        Me.lblServices_OverallDiscount.Text = "0.00"
        Me.lblServices_OverallDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServices_LineDiscountTotal
        '
        Me.lblServices_LineDiscountTotal.BackColor = System.Drawing.Color.White
        Me.lblServices_LineDiscountTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServices_LineDiscountTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServices_LineDiscountTotal.Location = New System.Drawing.Point(118, 49)
        Me.lblServices_LineDiscountTotal.Name = "lblServices_LineDiscountTotal"
        Me.lblServices_LineDiscountTotal.Size = New System.Drawing.Size(113, 31)
        Me.lblServices_LineDiscountTotal.TabIndex = 146
        Me.lblServices_LineDiscountTotal.Text = "0.00"
        Me.lblServices_LineDiscountTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServicesTotal
        '
        Me.lblServicesTotal.BackColor = System.Drawing.Color.White
        Me.lblServicesTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblServicesTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServicesTotal.Location = New System.Drawing.Point(118, 11)
        Me.lblServicesTotal.Name = "lblServicesTotal"
        Me.lblServicesTotal.Size = New System.Drawing.Size(113, 31)
        Me.lblServicesTotal.TabIndex = 145
        Me.lblServicesTotal.Text = "0.00"
        Me.lblServicesTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 18)
        Me.Label13.TabIndex = 143
        Me.Label13.Text = "Services Total"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(-375, -145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 141
        Me.Label11.Text = "Services Total"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(-235, -145)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 16)
        Me.Label19.TabIndex = 138
        Me.Label19.Text = "0.00"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpProducts
        '
        Me.grpProducts.Controls.Add(Me.Label5)
        Me.grpProducts.Controls.Add(Me.lblProductsNett)
        Me.grpProducts.Controls.Add(Me.Label15)
        Me.grpProducts.Controls.Add(Me.Label16)
        Me.grpProducts.Controls.Add(Me.lblProducts_OverallDiscount)
        Me.grpProducts.Controls.Add(Me.lblProducts_LineDiscount)
        Me.grpProducts.Controls.Add(Me.lblProductsTotal)
        Me.grpProducts.Controls.Add(Me.Label21)
        Me.grpProducts.Controls.Add(Me.Label22)
        Me.grpProducts.Controls.Add(Me.Label23)
        Me.grpProducts.Location = New System.Drawing.Point(774, 408)
        Me.grpProducts.Name = "grpProducts"
        Me.grpProducts.Size = New System.Drawing.Size(237, 163)
        Me.grpProducts.TabIndex = 137
        Me.grpProducts.TabStop = False
        Me.grpProducts.Text = "Products"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 27)
        Me.Label5.TabIndex = 151
        Me.Label5.Text = "Overall Discount         (%)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductsNett
        '
        Me.lblProductsNett.BackColor = System.Drawing.Color.White
        Me.lblProductsNett.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProductsNett.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductsNett.Location = New System.Drawing.Point(118, 126)
        Me.lblProductsNett.Name = "lblProductsNett"
        Me.lblProductsNett.Size = New System.Drawing.Size(113, 31)
        Me.lblProductsNett.TabIndex = 150
        Me.lblProductsNett.Text = "0.00"
        Me.lblProductsNett.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(8, 57)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 18)
        Me.Label15.TabIndex = 147
        Me.Label15.Text = "Line Discount "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(8, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 18)
        Me.Label16.TabIndex = 144
        Me.Label16.Text = "Total Amount"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProducts_OverallDiscount
        '
        Me.lblProducts_OverallDiscount.BackColor = System.Drawing.Color.White
        Me.lblProducts_OverallDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProducts_OverallDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProducts_OverallDiscount.Location = New System.Drawing.Point(118, 88)
        Me.lblProducts_OverallDiscount.Name = "lblProducts_OverallDiscount"
        Me.lblProducts_OverallDiscount.Size = New System.Drawing.Size(113, 31)
        Me.lblProducts_OverallDiscount.TabIndex = 149
        Me.lblProducts_OverallDiscount.Text = "0.00"
        Me.lblProducts_OverallDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProducts_LineDiscount
        '
        Me.lblProducts_LineDiscount.BackColor = System.Drawing.Color.White
        Me.lblProducts_LineDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProducts_LineDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProducts_LineDiscount.Location = New System.Drawing.Point(118, 50)
        Me.lblProducts_LineDiscount.Name = "lblProducts_LineDiscount"
        Me.lblProducts_LineDiscount.Size = New System.Drawing.Size(113, 31)
        Me.lblProducts_LineDiscount.TabIndex = 146
        Me.lblProducts_LineDiscount.Text = "0.00"
        Me.lblProducts_LineDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProductsTotal
        '
        Me.lblProductsTotal.BackColor = System.Drawing.Color.White
        Me.lblProductsTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProductsTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductsTotal.Location = New System.Drawing.Point(118, 12)
        Me.lblProductsTotal.Name = "lblProductsTotal"
        Me.lblProductsTotal.Size = New System.Drawing.Size(113, 31)
        Me.lblProductsTotal.TabIndex = 145
        Me.lblProductsTotal.Text = "0.00"
        Me.lblProductsTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(8, 133)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 18)
        Me.Label21.TabIndex = 143
        Me.Label21.Text = "Products Total"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(-375, -145)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 16)
        Me.Label22.TabIndex = 141
        Me.Label22.Text = "Services Total"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(-235, -145)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 16)
        Me.Label23.TabIndex = 138
        Me.Label23.Text = "0.00"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(677, 575)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(334, 85)
        Me.Panel3.TabIndex = 138
        '
        'lblNettAmounttoPay
        '
        Me.lblNettAmounttoPay.BackColor = System.Drawing.Color.White
        Me.lblNettAmounttoPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNettAmounttoPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNettAmounttoPay.Location = New System.Drawing.Point(893, 621)
        Me.lblNettAmounttoPay.Name = "lblNettAmounttoPay"
        Me.lblNettAmounttoPay.Size = New System.Drawing.Size(113, 31)
        Me.lblNettAmounttoPay.TabIndex = 156
        Me.lblNettAmounttoPay.Text = "0.00"
        Me.lblNettAmounttoPay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeposit
        '
        Me.lblDeposit.BackColor = System.Drawing.Color.White
        Me.lblDeposit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeposit.Location = New System.Drawing.Point(893, 581)
        Me.lblDeposit.Name = "lblDeposit"
        Me.lblDeposit.Size = New System.Drawing.Size(113, 31)
        Me.lblDeposit.TabIndex = 155
        Me.lblDeposit.Text = "0.00"
        Me.lblDeposit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(684, 587)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 18)
        Me.Label7.TabIndex = 154
        Me.Label7.Text = "Deposit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(684, 621)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(203, 31)
        Me.Label6.TabIndex = 153
        Me.Label6.Text = "Net Amount to Pay"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(603, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(167, 16)
        Me.Label8.TabIndex = 158
        Me.Label8.Text = "Therapist Linked To Sales"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTherapistLinkedToSales
        '
        Me.cmbTherapistLinkedToSales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTherapistLinkedToSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTherapistLinkedToSales.Location = New System.Drawing.Point(776, 1)
        Me.cmbTherapistLinkedToSales.Name = "cmbTherapistLinkedToSales"
        Me.cmbTherapistLinkedToSales.Size = New System.Drawing.Size(239, 28)
        Me.cmbTherapistLinkedToSales.TabIndex = 159
        '
        'frmSales
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1018, 736)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbTherapistLinkedToSales)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblNettAmounttoPay)
        Me.Controls.Add(Me.lblDeposit)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.grpProducts)
        Me.Controls.Add(Me.grpServices)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpCustomerDetails)
        Me.Controls.Add(Me.cmdTakePayment)
        Me.Controls.Add(Me.lblNumberOfItems)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.cmdDeactivateDiscount)
        Me.Controls.Add(Me.cmdActivateDiscount)
        Me.Controls.Add(Me.cmdUnHoldSales)
        Me.Controls.Add(Me.cmdHoldSales)
        Me.Controls.Add(Me.cmdDeleteItem)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblTillNo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grdSales)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.grpCustomerDetails.ResumeLayout(False)
        Me.grpServices.ResumeLayout(False)
        Me.grpProducts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
