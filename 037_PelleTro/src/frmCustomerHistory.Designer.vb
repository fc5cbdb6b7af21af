<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerHistory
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
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.grdSales = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.grdSalesDetails = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSalesDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCustomer
        '
        Me.lblCustomer.Location = New System.Drawing.Point(10, 10)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(640, 20)
        Me.lblCustomer.Text = ""
        '
        'grdSales
        '
        Me.grdSales.Location = New System.Drawing.Point(10, 40)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.Size = New System.Drawing.Size(660, 220)
        Me.grdSales.AllowEditing = False
        Me.grdSales.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'grdSalesDetails
        '
        Me.grdSalesDetails.Location = New System.Drawing.Point(10, 270)
        Me.grdSalesDetails.Name = "grdSalesDetails"
        Me.grdSalesDetails.Size = New System.Drawing.Size(660, 190)
        Me.grdSalesDetails.AllowEditing = False
        Me.grdSalesDetails.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(580, 475)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmCustomerHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 520)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.grdSales)
        Me.Controls.Add(Me.grdSalesDetails)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmCustomerHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer History"
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSalesDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grdSalesDetails As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
