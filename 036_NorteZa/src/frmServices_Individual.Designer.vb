<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServices_Individual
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbServiceTime = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbVATPercentage = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkMixedTreatments = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbCategoryLevel1 = New System.Windows.Forms.ComboBox
        Me.txtServiceCode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.grdProductPricing = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.grpMixedServices = New System.Windows.Forms.GroupBox
        Me.grdMixedServices = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMixedServices.SuspendLayout()
        CType(Me.grdMixedServices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(135, 159, 142)
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(1, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(872, 32)
        Me.Panel2.TabIndex = 26
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Services"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(135, 159, 142)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Location = New System.Drawing.Point(0, 516)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(795, 62)
        Me.Panel1.TabIndex = 27
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(161, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "&Save"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbServiceTime)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cmbVATPercentage)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkMixedTreatments)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmbCategoryLevel1)
        Me.GroupBox1.Controls.Add(Me.txtServiceCode)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtDescription)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(364, 475)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        '
        'cmbServiceTime
        '
        Me.cmbServiceTime.BackColor = System.Drawing.Color.MintCream
        Me.cmbServiceTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbServiceTime.Location = New System.Drawing.Point(110, 446)
        Me.cmbServiceTime.Name = "cmbServiceTime"
        Me.cmbServiceTime.Size = New System.Drawing.Size(83, 21)
        Me.cmbServiceTime.TabIndex = 6
        Me.cmbServiceTime.Tag = "Service Time ¬~¬!"
        '
        'Label7
        '
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label7.Location = New System.Drawing.Point(6, 444)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 24)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Service Time/One Service"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVATPercentage
        '
        Me.cmbVATPercentage.BackColor = System.Drawing.Color.MintCream
        Me.cmbVATPercentage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVATPercentage.Location = New System.Drawing.Point(110, 391)
        Me.cmbVATPercentage.Name = "cmbVATPercentage"
        Me.cmbVATPercentage.Size = New System.Drawing.Size(84, 21)
        Me.cmbVATPercentage.TabIndex = 5
        Me.cmbVATPercentage.Tag = "VAT Percentage ¬~¬!"
        '
        'Label6
        '
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.Location = New System.Drawing.Point(6, 389)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 24)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "VAT Percentage"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMixedTreatments
        '
        Me.chkMixedTreatments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMixedTreatments.Location = New System.Drawing.Point(112, 333)
        Me.chkMixedTreatments.Name = "chkMixedTreatments"
        Me.chkMixedTreatments.Size = New System.Drawing.Size(17, 22)
        Me.chkMixedTreatments.TabIndex = 4
        Me.chkMixedTreatments.Tag = "Mixed Treatments ¬~¬!"
        '
        'Label5
        '
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Location = New System.Drawing.Point(6, 334)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 24)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Mixed Treatments / Services"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCategoryLevel1
        '
        Me.cmbCategoryLevel1.BackColor = System.Drawing.Color.MintCream
        Me.cmbCategoryLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategoryLevel1.Location = New System.Drawing.Point(110, 280)
        Me.cmbCategoryLevel1.Name = "cmbCategoryLevel1"
        Me.cmbCategoryLevel1.Size = New System.Drawing.Size(196, 21)
        Me.cmbCategoryLevel1.TabIndex = 3
        Me.cmbCategoryLevel1.Tag = "Category ¬~¬!"
        '
        'txtServiceCode
        '
        Me.txtServiceCode.BackColor = System.Drawing.Color.MintCream
        Me.txtServiceCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceCode.Location = New System.Drawing.Point(110, 14)
        Me.txtServiceCode.MaxLength = 20
        Me.txtServiceCode.Name = "txtServiceCode"
        Me.txtServiceCode.Size = New System.Drawing.Size(192, 20)
        Me.txtServiceCode.TabIndex = 0
        Me.txtServiceCode.Tag = "Service Code ¬~¬!"
        Me.txtServiceCode.Text = ""
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(6, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 24)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Service Code"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.Location = New System.Drawing.Point(6, 278)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 24)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Category"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Location = New System.Drawing.Point(110, 122)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(244, 124)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "Description ¬~¬!"
        Me.txtDescription.Text = ""
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.MintCream
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.Location = New System.Drawing.Point(110, 68)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(192, 20)
        Me.txtName.TabIndex = 1
        Me.txtName.Tag = "Service Name ¬~¬!"
        Me.txtName.Text = ""
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.Location = New System.Drawing.Point(6, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 24)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Description"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 24)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Service Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grdProductPricing)
        Me.GroupBox2.Location = New System.Drawing.Point(370, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(422, 216)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pricing for Services"
        '
        'grdProductPricing
        '
        Me.grdProductPricing.BackColor = System.Drawing.Color.White
        Me.grdProductPricing.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdProductPricing.ColumnInfo = "5,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:85;Caption:""Sr.No"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:120;Caption:""Number Of Services"";DataType:System.Int32;Format:""##"";TextAlign:RightCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:144;Caption:""Price"";DataType:System.Decimal;Format:""00.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Caption:""Row Summary"";Visible:False;DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdProductPricing.ExtendLastCol = True
        Me.grdProductPricing.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdProductPricing.Location = New System.Drawing.Point(7, 24)
        Me.grdProductPricing.Name = "grdProductPricing"
        Me.grdProductPricing.Size = New System.Drawing.Size(410, 183)
        Me.grdProductPricing.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdProductPricing.TabIndex = 8
        '
        'grpMixedServices
        '
        Me.grpMixedServices.Controls.Add(Me.grdMixedServices)
        Me.grpMixedServices.Location = New System.Drawing.Point(370, 275)
        Me.grpMixedServices.Name = "grpMixedServices"
        Me.grpMixedServices.Size = New System.Drawing.Size(422, 235)
        Me.grpMixedServices.TabIndex = 9
        Me.grpMixedServices.TabStop = False
        Me.grpMixedServices.Text = "Mixed Services/Treatments"
        Me.grpMixedServices.Visible = False
        '
        'grdMixedServices
        '
        Me.grdMixedServices.BackColor = System.Drawing.Color.White
        Me.grdMixedServices.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdMixedServices.ColumnInfo = "7,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:37;Caption:""Sr.No"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:70;Caption:""Service Code"";AllowEditing:False;DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:135;Caption:""Service Name"";AllowEditing:False;DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:81;Caption:""No. Of Services"";Visible:False;DataType:System.Int32;Format:""##"";TextAlign:RightCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:68;Caption:""% of Service"";DataType:System.Decimal;Format:""0.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Caption:""RowSummary"";Visible:False;DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdMixedServices.ExtendLastCol = True
        Me.grdMixedServices.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdMixedServices.Location = New System.Drawing.Point(7, 24)
        Me.grdMixedServices.Name = "grdMixedServices"
        Me.grdMixedServices.Size = New System.Drawing.Size(411, 200)
        Me.grdMixedServices.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdMixedServices.TabIndex = 10
        '
        'frmServices_Individual
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(794, 575)
        Me.Controls.Add(Me.grpMixedServices)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServices_Individual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdProductPricing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMixedServices.ResumeLayout(False)
        CType(Me.grdMixedServices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoryLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdProductPricing As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmbServiceTime As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVATPercentage As System.Windows.Forms.ComboBox
    Friend WithEvents chkMixedTreatments As System.Windows.Forms.CheckBox
    Friend WithEvents txtServiceCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents grpMixedServices As System.Windows.Forms.GroupBox
    Friend WithEvents grdMixedServices As C1.Win.C1FlexGrid.C1FlexGrid
End Class
