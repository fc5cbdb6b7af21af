<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DCCQuotationReceiptForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.TB_DCCQuotationReceipt = New System.Windows.Forms.RichTextBox()
        Me.BT_DCC_QUOTATION_PrintOK = New System.Windows.Forms.Button()
        Me.BT_DCC_QUOTATION_PrintFailure = New System.Windows.Forms.Button()
        Me.Lab_DCC_QuotationAttempt = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TB_DCCQuotationReceipt
        '
        Me.TB_DCCQuotationReceipt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TB_DCCQuotationReceipt.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_DCCQuotationReceipt.Location = New System.Drawing.Point(13, 30)
        Me.TB_DCCQuotationReceipt.Name = "TB_DCCQuotationReceipt"
        Me.TB_DCCQuotationReceipt.ReadOnly = True
        Me.TB_DCCQuotationReceipt.Size = New System.Drawing.Size(236, 351)
        Me.TB_DCCQuotationReceipt.TabIndex = 31
        Me.TB_DCCQuotationReceipt.Text = ""
        '
        'BT_DCC_QUOTATION_PrintOK
        '
        Me.BT_DCC_QUOTATION_PrintOK.Location = New System.Drawing.Point(13, 391)
        Me.BT_DCC_QUOTATION_PrintOK.Name = "BT_DCC_QUOTATION_PrintOK"
        Me.BT_DCC_QUOTATION_PrintOK.Size = New System.Drawing.Size(113, 23)
        Me.BT_DCC_QUOTATION_PrintOK.TabIndex = 32
        Me.BT_DCC_QUOTATION_PrintOK.Text = "Print OK"
        Me.BT_DCC_QUOTATION_PrintOK.UseVisualStyleBackColor = True
        AddHandler Me.BT_DCC_QUOTATION_PrintOK.Click, AddressOf Me.BT_DCC_QUOTATION_PrintOK_Click
        '
        'BT_DCC_QUOTATION_PrintFailure
        '
        Me.BT_DCC_QUOTATION_PrintFailure.Location = New System.Drawing.Point(136, 391)
        Me.BT_DCC_QUOTATION_PrintFailure.Name = "BT_DCC_QUOTATION_PrintFailure"
        Me.BT_DCC_QUOTATION_PrintFailure.Size = New System.Drawing.Size(113, 23)
        Me.BT_DCC_QUOTATION_PrintFailure.TabIndex = 33
        Me.BT_DCC_QUOTATION_PrintFailure.Text = "Print Failure"
        Me.BT_DCC_QUOTATION_PrintFailure.UseVisualStyleBackColor = True
        AddHandler Me.BT_DCC_QUOTATION_PrintFailure.Click, AddressOf Me.BT_DCC_QUOTATION_PrintFailure_Click
        '
        'Lab_DCC_QuotationAttempt
        '
        Me.Lab_DCC_QuotationAttempt.AutoSize = True
        Me.Lab_DCC_QuotationAttempt.Location = New System.Drawing.Point(12, 10)
        Me.Lab_DCC_QuotationAttempt.Name = "Lab_DCC_QuotationAttempt"
        Me.Lab_DCC_QuotationAttempt.Size = New System.Drawing.Size(49, 13)
        Me.Lab_DCC_QuotationAttempt.TabIndex = 34
        Me.Lab_DCC_QuotationAttempt.Text = "Attempt: "
        '
        'DCCQuotationReceiptForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(261, 427)
        Me.ControlBox = False
        Me.Controls.Add(Me.Lab_DCC_QuotationAttempt)
        Me.Controls.Add(Me.BT_DCC_QUOTATION_PrintFailure)
        Me.Controls.Add(Me.BT_DCC_QUOTATION_PrintOK)
        Me.Controls.Add(Me.TB_DCCQuotationReceipt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "DCCQuotationReceiptForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DCC Quotation Receipt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public Lab_DCC_QuotationAttempt As System.Windows.Forms.Label
    Public TB_DCCQuotationReceipt As System.Windows.Forms.RichTextBox
    Private BT_DCC_QUOTATION_PrintOK As System.Windows.Forms.Button
    Private BT_DCC_QUOTATION_PrintFailure As System.Windows.Forms.Button
End Class
