<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEndOfDayBalancing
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
        Me.cmbTillNo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.cmdCalculate = New System.Windows.Forms.Button
        Me.grdDenominations = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.grdTotals = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCashCounted = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCashExpected = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTotalSales = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblDifference = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFloat = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdDenominations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Text = "Till No"
        '
        'cmbTillNo
        '
        Me.cmbTillNo.Location = New System.Drawing.Point(75, 10)
        Me.cmbTillNo.Name = "cmbTillNo"
        Me.cmbTillNo.Size = New System.Drawing.Size(120, 21)
        Me.cmbTillNo.FormattingEnabled = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(210, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.Text = "Date"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(255, 10)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Location = New System.Drawing.Point(380, 5)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(90, 30)
        Me.cmdCalculate.Text = "C&alculate"
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'grdDenominations
        '
        Me.grdDenominations.Location = New System.Drawing.Point(10, 45)
        Me.grdDenominations.Name = "grdDenominations"
        Me.grdDenominations.Size = New System.Drawing.Size(330, 400)
        Me.grdDenominations.AllowEditing = False
        Me.grdDenominations.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'grdTotals
        '
        Me.grdTotals.Location = New System.Drawing.Point(350, 45)
        Me.grdTotals.Name = "grdTotals"
        Me.grdTotals.Size = New System.Drawing.Size(340, 250)
        Me.grdTotals.AllowEditing = False
        Me.grdTotals.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(350, 305)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.Text = "Cash Counted"
        '
        'lblCashCounted
        '
        Me.lblCashCounted.Location = New System.Drawing.Point(470, 305)
        Me.lblCashCounted.Name = "lblCashCounted"
        Me.lblCashCounted.Size = New System.Drawing.Size(110, 20)
        Me.lblCashCounted.Text = "0.00"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(350, 330)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.Text = "Cash Expected"
        '
        'lblCashExpected
        '
        Me.lblCashExpected.Location = New System.Drawing.Point(470, 330)
        Me.lblCashExpected.Name = "lblCashExpected"
        Me.lblCashExpected.Size = New System.Drawing.Size(110, 20)
        Me.lblCashExpected.Text = "0.00"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(350, 355)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.Text = "Total Sales"
        '
        'lblTotalSales
        '
        Me.lblTotalSales.Location = New System.Drawing.Point(470, 355)
        Me.lblTotalSales.Name = "lblTotalSales"
        Me.lblTotalSales.Size = New System.Drawing.Size(110, 20)
        Me.lblTotalSales.Text = "0.00"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(350, 380)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.Text = "Difference"
        '
        'lblDifference
        '
        Me.lblDifference.Location = New System.Drawing.Point(470, 380)
        Me.lblDifference.Name = "lblDifference"
        Me.lblDifference.Size = New System.Drawing.Size(110, 20)
        Me.lblDifference.Text = "0.00"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(350, 408)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.Text = "Float Carried Fwd"
        '
        'txtFloat
        '
        Me.txtFloat.Location = New System.Drawing.Point(470, 405)
        Me.txtFloat.Name = "txtFloat"
        Me.txtFloat.Size = New System.Drawing.Size(100, 20)
        Me.txtFloat.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(490, 515)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 30)
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(600, 515)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmEndOfDayBalancing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 560)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbTillNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.grdDenominations)
        Me.Controls.Add(Me.grdTotals)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCashCounted)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblCashExpected)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTotalSales)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblDifference)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtFloat)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmEndOfDayBalancing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "End Of Day Balancing"
        CType(Me.grdDenominations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTillNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents grdDenominations As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grdTotals As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCashCounted As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCashExpected As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSales As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblDifference As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFloat As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
