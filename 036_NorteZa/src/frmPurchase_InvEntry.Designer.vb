<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPurchase_InvEntry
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSupplierList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPurchaseOrderList As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSupplierInvRef As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbPurchaseType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryCharges As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblInternalRefCaption As System.Windows.Forms.Label
    Friend WithEvents lblInternalRef As System.Windows.Forms.Label
    Friend WithEvents grdInvoiceLines As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblNettTotal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblVATTotal As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblGrossTotal As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSupplierList = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbPurchaseOrderList = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSupplierInvRef = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpInvoiceDate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbPurchaseType = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDeliveryCharges = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblInternalRefCaption = New System.Windows.Forms.Label
        Me.lblInternalRef = New System.Windows.Forms.Label
        Me.grdInvoiceLines = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblNettTotal = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblVATTotal = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblGrossTotal = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdInvoiceLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Supplier"
        '
        'cmbSupplierList
        '
        Me.cmbSupplierList.Location = New System.Drawing.Point(125, 10)
        Me.cmbSupplierList.Name = "cmbSupplierList"
        Me.cmbSupplierList.Size = New System.Drawing.Size(250, 21)
        Me.cmbSupplierList.TabIndex = 1
        Me.cmbSupplierList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(390, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Purchase Order"
        '
        'cmbPurchaseOrderList
        '
        Me.cmbPurchaseOrderList.Location = New System.Drawing.Point(495, 10)
        Me.cmbPurchaseOrderList.Name = "cmbPurchaseOrderList"
        Me.cmbPurchaseOrderList.Size = New System.Drawing.Size(310, 21)
        Me.cmbPurchaseOrderList.TabIndex = 3
        Me.cmbPurchaseOrderList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Supplier Invoice Ref"
        '
        'txtSupplierInvRef
        '
        Me.txtSupplierInvRef.Location = New System.Drawing.Point(125, 40)
        Me.txtSupplierInvRef.Name = "txtSupplierInvRef"
        Me.txtSupplierInvRef.Size = New System.Drawing.Size(150, 20)
        Me.txtSupplierInvRef.TabIndex = 5
        Me.txtSupplierInvRef.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(290, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Invoice Date"
        '
        'dtpInvoiceDate
        '
        Me.dtpInvoiceDate.Location = New System.Drawing.Point(370, 40)
        Me.dtpInvoiceDate.Name = "dtpInvoiceDate"
        Me.dtpInvoiceDate.Size = New System.Drawing.Size(105, 20)
        Me.dtpInvoiceDate.TabIndex = 7
        Me.dtpInvoiceDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInvoiceDate.CustomFormat = "dd/MM/yyyy"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(490, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Purchase Type"
        '
        'cmbPurchaseType
        '
        Me.cmbPurchaseType.Location = New System.Drawing.Point(585, 40)
        Me.cmbPurchaseType.Name = "cmbPurchaseType"
        Me.cmbPurchaseType.Size = New System.Drawing.Size(110, 21)
        Me.cmbPurchaseType.TabIndex = 9
        Me.cmbPurchaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurchaseType.Items.AddRange(New Object() {"Invoice", "Credit"})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Delivery Charges"
        '
        'txtDeliveryCharges
        '
        Me.txtDeliveryCharges.Location = New System.Drawing.Point(125, 70)
        Me.txtDeliveryCharges.Name = "txtDeliveryCharges"
        Me.txtDeliveryCharges.Size = New System.Drawing.Size(80, 20)
        Me.txtDeliveryCharges.TabIndex = 11
        Me.txtDeliveryCharges.Text = "0.00"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(220, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(270, 70)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(330, 20)
        Me.txtNotes.TabIndex = 13
        Me.txtNotes.Text = ""
        '
        'lblInternalRefCaption
        '
        Me.lblInternalRefCaption.Location = New System.Drawing.Point(610, 72)
        Me.lblInternalRefCaption.Name = "lblInternalRefCaption"
        Me.lblInternalRefCaption.Size = New System.Drawing.Size(75, 20)
        Me.lblInternalRefCaption.TabIndex = 14
        Me.lblInternalRefCaption.Text = "Internal Ref:"
        '
        'lblInternalRef
        '
        Me.lblInternalRef.Location = New System.Drawing.Point(685, 72)
        Me.lblInternalRef.Name = "lblInternalRef"
        Me.lblInternalRef.Size = New System.Drawing.Size(125, 20)
        Me.lblInternalRef.TabIndex = 15
        Me.lblInternalRef.Text = ""
        '
        'grdInvoiceLines
        '
        Me.grdInvoiceLines.ColumnInfo = "10,1,0,0,0,85,Columns:" & "0{Width:1;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:40;Caption:""Sr.No."";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:90;Caption:""Product Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:200;Caption:""Description"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:80;Caption:""Supp. Code"";AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:60;Caption:""Qty"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:70;Caption:""Cost/UOP"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "7{Width:70;Caption:""Total"";AllowEditing:False;DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "8{Width:50;Caption:""VAT %"";DataType:System.Decimal;}" & Microsoft.VisualBasic.ChrW(9) & "9{Width:80;Caption:""Total Inc VAT"";AllowEditing:False;DataType:System.Decimal;}"
        Me.grdInvoiceLines.ExtendLastCol = True
        Me.grdInvoiceLines.AllowEditing = True
        Me.grdInvoiceLines.Location = New System.Drawing.Point(10, 100)
        Me.grdInvoiceLines.Name = "grdInvoiceLines"
        Me.grdInvoiceLines.Size = New System.Drawing.Size(800, 330)
        Me.grdInvoiceLines.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(520, 440)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Nett Total"
        '
        'lblNettTotal
        '
        Me.lblNettTotal.Location = New System.Drawing.Point(610, 440)
        Me.lblNettTotal.Name = "lblNettTotal"
        Me.lblNettTotal.Size = New System.Drawing.Size(100, 20)
        Me.lblNettTotal.TabIndex = 18
        Me.lblNettTotal.Text = "0.00"
        Me.lblNettTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(520, 464)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "VAT"
        '
        'lblVATTotal
        '
        Me.lblVATTotal.Location = New System.Drawing.Point(610, 464)
        Me.lblVATTotal.Name = "lblVATTotal"
        Me.lblVATTotal.Size = New System.Drawing.Size(100, 20)
        Me.lblVATTotal.TabIndex = 20
        Me.lblVATTotal.Text = "0.00"
        Me.lblVATTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(520, 488)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Gross Total"
        '
        'lblGrossTotal
        '
        Me.lblGrossTotal.Location = New System.Drawing.Point(610, 488)
        Me.lblGrossTotal.Name = "lblGrossTotal"
        Me.lblGrossTotal.Size = New System.Drawing.Size(100, 20)
        Me.lblGrossTotal.TabIndex = 22
        Me.lblGrossTotal.Text = "0.00"
        Me.lblGrossTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(620, 520)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 30)
        Me.cmdSave.TabIndex = 23
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(720, 520)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.TabIndex = 24
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmPurchase_InvEntry
        '
        Me.ClientSize = New System.Drawing.Size(820, 560)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbSupplierList)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbPurchaseOrderList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSupplierInvRef)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpInvoiceDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbPurchaseType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDeliveryCharges)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblInternalRefCaption)
        Me.Controls.Add(Me.lblInternalRef)
        Me.Controls.Add(Me.grdInvoiceLines)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblNettTotal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblVATTotal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblGrossTotal)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmPurchase_InvEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Invoice Entry"
        CType(Me.grdInvoiceLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
