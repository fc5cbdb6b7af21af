<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccessRights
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmbUserList = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.chkCompanyInfo = New System.Windows.Forms.CheckedListBox()
        Me.chkEmployeeInfo = New System.Windows.Forms.CheckedListBox()
        Me.chkProducts = New System.Windows.Forms.CheckedListBox()
        Me.chkPurchase = New System.Windows.Forms.CheckedListBox()
        Me.chkStockMaintainance = New System.Windows.Forms.CheckedListBox()
        Me.chkSales = New System.Windows.Forms.CheckedListBox()
        Me.chkCustomers = New System.Windows.Forms.CheckedListBox()
        Me.chkReports = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.cmdCreateNewGroup = New System.Windows.Forms.Button()
        Me.checkAll = New System.Windows.Forms.CheckBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbUserList
        '
        Me.cmbUserList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUserList.Location = New System.Drawing.Point(272, 55)
        Me.cmbUserList.Name = "cmbUserList"
        Me.cmbUserList.Size = New System.Drawing.Size(374, 21)
        Me.cmbUserList.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(195, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 24)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Select User :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Location = New System.Drawing.Point(-2, 680)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1019, 62)
        Me.Panel2.TabIndex = 142
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 48)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "&Close"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(161, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(148, 48)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save"
        '
        'chkCompanyInfo
        '
        Me.chkCompanyInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkCompanyInfo.CheckOnClick = True
        Me.chkCompanyInfo.Location = New System.Drawing.Point(28, 135)
        Me.chkCompanyInfo.Name = "chkCompanyInfo"
        Me.chkCompanyInfo.Size = New System.Drawing.Size(186, 257)
        Me.chkCompanyInfo.TabIndex = 143
        '
        'chkEmployeeInfo
        '
        Me.chkEmployeeInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkEmployeeInfo.CheckOnClick = True
        Me.chkEmployeeInfo.Location = New System.Drawing.Point(229, 135)
        Me.chkEmployeeInfo.Name = "chkEmployeeInfo"
        Me.chkEmployeeInfo.Size = New System.Drawing.Size(186, 257)
        Me.chkEmployeeInfo.TabIndex = 144
        '
        'chkProducts
        '
        Me.chkProducts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkProducts.CheckOnClick = True
        Me.chkProducts.Location = New System.Drawing.Point(430, 135)
        Me.chkProducts.Name = "chkProducts"
        Me.chkProducts.Size = New System.Drawing.Size(186, 257)
        Me.chkProducts.TabIndex = 145
        '
        'chkPurchase
        '
        Me.chkPurchase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkPurchase.CheckOnClick = True
        Me.chkPurchase.Location = New System.Drawing.Point(631, 134)
        Me.chkPurchase.Name = "chkPurchase"
        Me.chkPurchase.Size = New System.Drawing.Size(186, 257)
        Me.chkPurchase.TabIndex = 146
        '
        'chkStockMaintainance
        '
        Me.chkStockMaintainance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkStockMaintainance.CheckOnClick = True
        Me.chkStockMaintainance.Location = New System.Drawing.Point(28, 419)
        Me.chkStockMaintainance.Name = "chkStockMaintainance"
        Me.chkStockMaintainance.Size = New System.Drawing.Size(186, 257)
        Me.chkStockMaintainance.TabIndex = 147
        '
        'chkSales
        '
        Me.chkSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkSales.CheckOnClick = True
        Me.chkSales.Location = New System.Drawing.Point(229, 419)
        Me.chkSales.Name = "chkSales"
        Me.chkSales.Size = New System.Drawing.Size(186, 257)
        Me.chkSales.TabIndex = 148
        '
        'chkCustomers
        '
        Me.chkCustomers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkCustomers.CheckOnClick = True
        Me.chkCustomers.Location = New System.Drawing.Point(430, 419)
        Me.chkCustomers.Name = "chkCustomers"
        Me.chkCustomers.Size = New System.Drawing.Size(186, 257)
        Me.chkCustomers.TabIndex = 149
        '
        'chkReports
        '
        Me.chkReports.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.chkReports.CheckOnClick = True
        Me.chkReports.Location = New System.Drawing.Point(631, 419)
        Me.chkReports.Name = "chkReports"
        Me.chkReports.Size = New System.Drawing.Size(186, 257)
        Me.chkReports.TabIndex = 150
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(71, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 24)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Company Info"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(259, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 24)
        Me.Label2.TabIndex = 152
        Me.Label2.Text = "Employee Information"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(488, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 24)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Products"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(285, 395)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 24)
        Me.Label6.TabIndex = 156
        Me.Label6.Text = "Sales"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(488, 395)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 24)
        Me.Label7.TabIndex = 157
        Me.Label7.Text = "Customers"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(688, 395)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 24)
        Me.Label9.TabIndex = 158
        Me.Label9.Text = "Reports"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(75, 395)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 24)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "Inventory"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(688, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 24)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "Purchase"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(147, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblCaption)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(846, 47)
        Me.Panel1.TabIndex = 161
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(11, 10)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(112, 25)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Access Rights"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'cmdCreateNewGroup
        '
        Me.cmdCreateNewGroup.Location = New System.Drawing.Point(652, 48)
        Me.cmdCreateNewGroup.Name = "cmdCreateNewGroup"
        Me.cmdCreateNewGroup.Size = New System.Drawing.Size(148, 35)
        Me.cmdCreateNewGroup.TabIndex = 162
        Me.cmdCreateNewGroup.Text = "Create New Role"
        '
        'checkAll
        '
        Me.checkAll.AutoSize = True
        Me.checkAll.Location = New System.Drawing.Point(373, 87)
        Me.checkAll.Name = "checkAll"
        Me.checkAll.Size = New System.Drawing.Size(71, 17)
        Me.checkAll.TabIndex = 163
        Me.checkAll.Text = "Check All"
        Me.checkAll.UseVisualStyleBackColor = True
        '
        'frmAccessRights
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(844, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.checkAll)
        Me.Controls.Add(Me.cmdCreateNewGroup)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkReports)
        Me.Controls.Add(Me.chkCustomers)
        Me.Controls.Add(Me.chkSales)
        Me.Controls.Add(Me.chkStockMaintainance)
        Me.Controls.Add(Me.chkPurchase)
        Me.Controls.Add(Me.chkProducts)
        Me.Controls.Add(Me.chkEmployeeInfo)
        Me.Controls.Add(Me.chkCompanyInfo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbUserList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccessRights"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbUserList As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkCompanyInfo As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkEmployeeInfo As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkProducts As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkPurchase As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkStockMaintainance As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkSales As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkCustomers As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkReports As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents cmdCreateNewGroup As System.Windows.Forms.Button
    Friend WithEvents checkAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
End Class
