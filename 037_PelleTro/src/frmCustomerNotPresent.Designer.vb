<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerNotPresent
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

    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdValidate As System.Windows.Forms.Button
    Friend WithEvents grp_CNPDetails As System.Windows.Forms.GroupBox
    Friend WithEvents txt_postcode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cnppcode As System.Windows.Forms.Label
    Friend WithEvents txt_address2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cnpadd2 As System.Windows.Forms.Label
    Friend WithEvents txt_address1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_cnpadd1 As System.Windows.Forms.Label
    Friend WithEvents txt_cv2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cnpcv2 As System.Windows.Forms.Label
    Friend WithEvents txt_IssueNumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_cnpIssue As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_StartDate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CNPStDAte As System.Windows.Forms.Label
    Friend WithEvents lbl_exdateval As System.Windows.Forms.Label
    Friend WithEvents txt_ExpiryDate As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CNPExDate As System.Windows.Forms.Label
    Friend WithEvents txt_Cardnumber As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_CNPCCNum As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdValidate = New System.Windows.Forms.Button
        Me.grp_CNPDetails = New System.Windows.Forms.GroupBox
        Me.txt_postcode = New System.Windows.Forms.TextBox
        Me.lbl_cnppcode = New System.Windows.Forms.Label
        Me.txt_address2 = New System.Windows.Forms.TextBox
        Me.lbl_cnpadd2 = New System.Windows.Forms.Label
        Me.txt_address1 = New System.Windows.Forms.TextBox
        Me.Lbl_cnpadd1 = New System.Windows.Forms.Label
        Me.txt_cv2 = New System.Windows.Forms.TextBox
        Me.lbl_cnpcv2 = New System.Windows.Forms.Label
        Me.txt_IssueNumber = New System.Windows.Forms.TextBox
        Me.lbl_cnpIssue = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_StartDate = New System.Windows.Forms.TextBox
        Me.Lbl_CNPStDAte = New System.Windows.Forms.Label
        Me.lbl_exdateval = New System.Windows.Forms.Label
        Me.txt_ExpiryDate = New System.Windows.Forms.TextBox
        Me.Lbl_CNPExDate = New System.Windows.Forms.Label
        Me.txt_Cardnumber = New System.Windows.Forms.TextBox
        Me.Lbl_CNPCCNum = New System.Windows.Forms.Label
        Me.grp_CNPDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(0, 426)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(117, 47)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Close"
        '
        'cmdValidate
        '
        Me.cmdValidate.Location = New System.Drawing.Point(117, 426)
        Me.cmdValidate.Name = "cmdValidate"
        Me.cmdValidate.Size = New System.Drawing.Size(115, 47)
        Me.cmdValidate.TabIndex = 0
        Me.cmdValidate.Text = "Validate"
        '
        'grp_CNPDetails
        '
        Me.grp_CNPDetails.BackColor = System.Drawing.SystemColors.Desktop
        Me.grp_CNPDetails.Controls.Add(Me.txt_postcode)
        Me.grp_CNPDetails.Controls.Add(Me.lbl_cnppcode)
        Me.grp_CNPDetails.Controls.Add(Me.txt_address2)
        Me.grp_CNPDetails.Controls.Add(Me.lbl_cnpadd2)
        Me.grp_CNPDetails.Controls.Add(Me.txt_address1)
        Me.grp_CNPDetails.Controls.Add(Me.Lbl_cnpadd1)
        Me.grp_CNPDetails.Controls.Add(Me.txt_cv2)
        Me.grp_CNPDetails.Controls.Add(Me.lbl_cnpcv2)
        Me.grp_CNPDetails.Controls.Add(Me.txt_IssueNumber)
        Me.grp_CNPDetails.Controls.Add(Me.lbl_cnpIssue)
        Me.grp_CNPDetails.Controls.Add(Me.Label1)
        Me.grp_CNPDetails.Controls.Add(Me.txt_StartDate)
        Me.grp_CNPDetails.Controls.Add(Me.Lbl_CNPStDAte)
        Me.grp_CNPDetails.Controls.Add(Me.lbl_exdateval)
        Me.grp_CNPDetails.Controls.Add(Me.txt_ExpiryDate)
        Me.grp_CNPDetails.Controls.Add(Me.Lbl_CNPExDate)
        Me.grp_CNPDetails.Controls.Add(Me.txt_Cardnumber)
        Me.grp_CNPDetails.Controls.Add(Me.Lbl_CNPCCNum)
        Me.grp_CNPDetails.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_CNPDetails.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grp_CNPDetails.Location = New System.Drawing.Point(-1, -2)
        Me.grp_CNPDetails.Name = "grp_CNPDetails"
        Me.grp_CNPDetails.Size = New System.Drawing.Size(456, 427)
        Me.grp_CNPDetails.TabIndex = 6
        Me.grp_CNPDetails.TabStop = False
        Me.grp_CNPDetails.Text = "Enter Card Details"
        '
        'txt_postcode
        '
        Me.txt_postcode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_postcode.Location = New System.Drawing.Point(167, 346)
        Me.txt_postcode.Name = "txt_postcode"
        Me.txt_postcode.Size = New System.Drawing.Size(152, 23)
        Me.txt_postcode.TabIndex = 7
        Me.txt_postcode.Text = ""
        '
        'lbl_cnppcode
        '
        Me.lbl_cnppcode.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cnppcode.Location = New System.Drawing.Point(15, 349)
        Me.lbl_cnppcode.Name = "lbl_cnppcode"
        Me.lbl_cnppcode.Size = New System.Drawing.Size(80, 16)
        Me.lbl_cnppcode.TabIndex = 16
        Me.lbl_cnppcode.Text = "Postcode"
        '
        'txt_address2
        '
        Me.txt_address2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_address2.Location = New System.Drawing.Point(167, 306)
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.Size = New System.Drawing.Size(152, 23)
        Me.txt_address2.TabIndex = 6
        Me.txt_address2.Text = ""
        '
        'lbl_cnpadd2
        '
        Me.lbl_cnpadd2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cnpadd2.Location = New System.Drawing.Point(15, 309)
        Me.lbl_cnpadd2.Name = "lbl_cnpadd2"
        Me.lbl_cnpadd2.Size = New System.Drawing.Size(96, 16)
        Me.lbl_cnpadd2.TabIndex = 14
        Me.lbl_cnpadd2.Text = "Address 2"
        '
        'txt_address1
        '
        Me.txt_address1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_address1.Location = New System.Drawing.Point(167, 266)
        Me.txt_address1.Name = "txt_address1"
        Me.txt_address1.Size = New System.Drawing.Size(152, 23)
        Me.txt_address1.TabIndex = 5
        Me.txt_address1.Text = ""
        '
        'Lbl_cnpadd1
        '
        Me.Lbl_cnpadd1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_cnpadd1.Location = New System.Drawing.Point(15, 269)
        Me.Lbl_cnpadd1.Name = "Lbl_cnpadd1"
        Me.Lbl_cnpadd1.Size = New System.Drawing.Size(96, 16)
        Me.Lbl_cnpadd1.TabIndex = 12
        Me.Lbl_cnpadd1.Text = "Address 1"
        '
        'txt_cv2
        '
        Me.txt_cv2.BackColor = System.Drawing.SystemColors.Info
        Me.txt_cv2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_cv2.Location = New System.Drawing.Point(167, 226)
        Me.txt_cv2.Name = "txt_cv2"
        Me.txt_cv2.Size = New System.Drawing.Size(152, 23)
        Me.txt_cv2.TabIndex = 4
        Me.txt_cv2.Text = ""
        '
        'lbl_cnpcv2
        '
        Me.lbl_cnpcv2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cnpcv2.Location = New System.Drawing.Point(15, 229)
        Me.lbl_cnpcv2.Name = "lbl_cnpcv2"
        Me.lbl_cnpcv2.Size = New System.Drawing.Size(104, 16)
        Me.lbl_cnpcv2.TabIndex = 10
        Me.lbl_cnpcv2.Text = "CV2 Number"
        '
        'txt_IssueNumber
        '
        Me.txt_IssueNumber.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_IssueNumber.Location = New System.Drawing.Point(167, 186)
        Me.txt_IssueNumber.Name = "txt_IssueNumber"
        Me.txt_IssueNumber.Size = New System.Drawing.Size(152, 23)
        Me.txt_IssueNumber.TabIndex = 3
        Me.txt_IssueNumber.Text = ""
        '
        'lbl_cnpIssue
        '
        Me.lbl_cnpIssue.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cnpIssue.Location = New System.Drawing.Point(15, 189)
        Me.lbl_cnpIssue.Name = "lbl_cnpIssue"
        Me.lbl_cnpIssue.Size = New System.Drawing.Size(112, 16)
        Me.lbl_cnpIssue.TabIndex = 8
        Me.lbl_cnpIssue.Text = "Issue Number"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(335, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "YYMM (0612)"
        '
        'txt_StartDate
        '
        Me.txt_StartDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_StartDate.Location = New System.Drawing.Point(167, 146)
        Me.txt_StartDate.Name = "txt_StartDate"
        Me.txt_StartDate.Size = New System.Drawing.Size(152, 23)
        Me.txt_StartDate.TabIndex = 2
        Me.txt_StartDate.Text = ""
        '
        'Lbl_CNPStDAte
        '
        Me.Lbl_CNPStDAte.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CNPStDAte.Location = New System.Drawing.Point(15, 149)
        Me.Lbl_CNPStDAte.Name = "Lbl_CNPStDAte"
        Me.Lbl_CNPStDAte.Size = New System.Drawing.Size(88, 16)
        Me.Lbl_CNPStDAte.TabIndex = 5
        Me.Lbl_CNPStDAte.Text = "Start Date"
        '
        'lbl_exdateval
        '
        Me.lbl_exdateval.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_exdateval.Location = New System.Drawing.Point(335, 108)
        Me.lbl_exdateval.Name = "lbl_exdateval"
        Me.lbl_exdateval.Size = New System.Drawing.Size(112, 16)
        Me.lbl_exdateval.TabIndex = 4
        Me.lbl_exdateval.Text = "MMYY (0706)"
        '
        'txt_ExpiryDate
        '
        Me.txt_ExpiryDate.BackColor = System.Drawing.SystemColors.Info
        Me.txt_ExpiryDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ExpiryDate.Location = New System.Drawing.Point(167, 106)
        Me.txt_ExpiryDate.Name = "txt_ExpiryDate"
        Me.txt_ExpiryDate.Size = New System.Drawing.Size(152, 23)
        Me.txt_ExpiryDate.TabIndex = 1
        Me.txt_ExpiryDate.Text = ""
        '
        'Lbl_CNPExDate
        '
        Me.Lbl_CNPExDate.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CNPExDate.Location = New System.Drawing.Point(15, 106)
        Me.Lbl_CNPExDate.Name = "Lbl_CNPExDate"
        Me.Lbl_CNPExDate.Size = New System.Drawing.Size(96, 23)
        Me.Lbl_CNPExDate.TabIndex = 2
        Me.Lbl_CNPExDate.Text = "Expiry Date"
        '
        'txt_Cardnumber
        '
        Me.txt_Cardnumber.BackColor = System.Drawing.SystemColors.Info
        Me.txt_Cardnumber.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Cardnumber.Location = New System.Drawing.Point(167, 74)
        Me.txt_Cardnumber.Name = "txt_Cardnumber"
        Me.txt_Cardnumber.Size = New System.Drawing.Size(240, 23)
        Me.txt_Cardnumber.TabIndex = 0
        Me.txt_Cardnumber.Text = ""
        '
        'Lbl_CNPCCNum
        '
        Me.Lbl_CNPCCNum.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CNPCCNum.Location = New System.Drawing.Point(15, 74)
        Me.Lbl_CNPCCNum.Name = "Lbl_CNPCCNum"
        Me.Lbl_CNPCCNum.Size = New System.Drawing.Size(104, 24)
        Me.Lbl_CNPCCNum.TabIndex = 0
        Me.Lbl_CNPCCNum.Text = "Card Number"
        '
        'frmCustomerNotPresent
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(456, 472)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdValidate)
        Me.Controls.Add(Me.grp_CNPDetails)
        Me.Name = "frmCustomerNotPresent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grp_CNPDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
