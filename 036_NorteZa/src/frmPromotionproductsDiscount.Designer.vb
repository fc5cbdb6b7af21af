<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromotionProductsDiscount
    Inherits NorteZa.frmPromotionsHeader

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

    Friend WithEvents grdPromotionGrid As C1.Win.C1FlexGrid.C1FlexGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdPromotionGrid = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.grdPromotionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDescription
        '
        Me.txtDescription.Name = "txtDescription"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Name = "dtpFromDate"
        '
        'cmdClose
        '
        Me.cmdClose.Name = "cmdClose"
        '
        'dtpToDate
        '
        Me.dtpToDate.Name = "dtpToDate"
        '
        'cmdSave
        '
        Me.cmdSave.Name = "cmdSave"
        '
        'txtPromotionName
        '
        Me.txtPromotionName.BackColor = System.Drawing.Color.Azure
        Me.txtPromotionName.Name = "txtPromotionName"
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        '
        'grdPromotionGrid
        '
        Me.grdPromotionGrid.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols
        Me.grdPromotionGrid.BackColor = System.Drawing.SystemColors.Window
        Me.grdPromotionGrid.ColumnInfo = "5,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:50;Caption:""Sr.No"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:205;Caption:""Produ" & _
            "ct Description"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:39;Caption:""@1"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:42;Caption:""@3"";DataType:System.Int64;Format:""##"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdPromotionGrid.ExtendLastCol = True
        Me.grdPromotionGrid.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.grdPromotionGrid.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdPromotionGrid.Location = New System.Drawing.Point(-2, 204)
        Me.grdPromotionGrid.Name = "grdPromotionGrid"
        Me.grdPromotionGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdPromotionGrid.Size = New System.Drawing.Size(797, 308)
        Me.grdPromotionGrid.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:147, 205, 230;ForeColor:Cont" & _
                    "rolText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:192, 255, 192;ForeColor:ControlText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "" & _
                    "Focus{BackColor:192, 255, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "F" & _
                    "rozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "G" & _
                    "randTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "" & _
                    "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "" & _
                    "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
                    "ubtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdPromotionGrid.TabIndex = 4
        '
        'frmPromotionProductsDiscount
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.grdPromotionGrid)
        Me.Name = "frmPromotionProductsDiscount"
        Me.Text = "Products Discount Promotion "
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.grdPromotionGrid, 0)
        CType(Me.grdPromotionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
