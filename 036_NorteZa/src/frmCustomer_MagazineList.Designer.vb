<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomer_MagazineList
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
        Me.txtCustomerAccNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbMagazine = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbMagazineType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbDeliveryGroup = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbShift = New System.Windows.Forms.ComboBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.grdCustomerMagazines = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdCustomerMagazines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "Customer Acc No"
        '
        'txtCustomerAccNo
        '
        Me.txtCustomerAccNo.Location = New System.Drawing.Point(120, 10)
        Me.txtCustomerAccNo.Name = "txtCustomerAccNo"
        Me.txtCustomerAccNo.Size = New System.Drawing.Size(150, 20)
        Me.txtCustomerAccNo.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Text = "Magazine"
        '
        'cmbMagazine
        '
        Me.cmbMagazine.Location = New System.Drawing.Point(120, 38)
        Me.cmbMagazine.Name = "cmbMagazine"
        Me.cmbMagazine.Size = New System.Drawing.Size(250, 21)
        Me.cmbMagazine.FormattingEnabled = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.Text = "Magazine Type"
        '
        'cmbMagazineType
        '
        Me.cmbMagazineType.Location = New System.Drawing.Point(120, 66)
        Me.cmbMagazineType.Name = "cmbMagazineType"
        Me.cmbMagazineType.Size = New System.Drawing.Size(150, 21)
        Me.cmbMagazineType.FormattingEnabled = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(335, 66)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(50, 20)
        Me.txtQty.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.Text = "Delivery Group"
        '
        'cmbDeliveryGroup
        '
        Me.cmbDeliveryGroup.Location = New System.Drawing.Point(120, 94)
        Me.cmbDeliveryGroup.Name = "cmbDeliveryGroup"
        Me.cmbDeliveryGroup.Size = New System.Drawing.Size(150, 21)
        Me.cmbDeliveryGroup.FormattingEnabled = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(290, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 20)
        Me.Label6.Text = "Shift"
        '
        'cmbShift
        '
        Me.cmbShift.Location = New System.Drawing.Point(335, 94)
        Me.cmbShift.Name = "cmbShift"
        Me.cmbShift.Size = New System.Drawing.Size(100, 21)
        Me.cmbShift.FormattingEnabled = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(480, 10)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(90, 30)
        Me.cmdAdd.Text = "&Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(480, 45)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(90, 30)
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'grdCustomerMagazines
        '
        Me.grdCustomerMagazines.Location = New System.Drawing.Point(10, 125)
        Me.grdCustomerMagazines.Name = "grdCustomerMagazines"
        Me.grdCustomerMagazines.Size = New System.Drawing.Size(660, 325)
        Me.grdCustomerMagazines.AllowEditing = False
        Me.grdCustomerMagazines.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(580, 460)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmCustomer_MagazineList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 500)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCustomerAccNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbMagazine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbMagazineType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbDeliveryGroup)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbShift)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.grdCustomerMagazines)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmCustomer_MagazineList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Magazines"
        CType(Me.grdCustomerMagazines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbMagazine As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbMagazineType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbDeliveryGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbShift As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents grdCustomerMagazines As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
