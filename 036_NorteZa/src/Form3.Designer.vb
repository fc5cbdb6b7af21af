<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.grdSales = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdSales
        '
        Me.grdSales.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdSales.BackColor = System.Drawing.Color.White
        Me.grdSales.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSales.ColumnInfo = resources.GetString("grdSales.ColumnInfo")
        Me.grdSales.ExtendLastCol = True
        Me.grdSales.Location = New System.Drawing.Point(-20, 104)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.Rows.Count = 1
        Me.grdSales.Rows.MinSize = 30
        Me.grdSales.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdSales.Size = New System.Drawing.Size(847, 198)
        Me.grdSales.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdSales.Styles"))
        Me.grdSales.TabIndex = 137
        Me.grdSales.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Complete
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 418)
        Me.Controls.Add(Me.grdSales)
        Me.Name = "Form3"
        Me.Text = "Form3"
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
End Class
