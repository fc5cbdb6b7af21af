<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServicesList
    Inherits frmHeader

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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grdServicesList As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdServicesList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.grdServicesList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlbListHeader
        '
        Me.tlbListHeader.Name = "tlbListHeader"
        Me.tlbListHeader.Size = New System.Drawing.Size(844, 61)
        '
        'grdServicesList
        '
        Me.grdServicesList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdServicesList.BackColor = System.Drawing.SystemColors.Window
        Me.grdServicesList.ColumnInfo = "6,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:108;Caption:""Code"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:327" & _
            ";Caption:""Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:223;Caption:""Category"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:92;Caption:""VAT Percentage"";AllowEditing:False;DataType:System.Decimal;For" & _
            "mat:""0.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Caption:""MixedServices"";AllowEditing:False;DataType:System.Boolean;TextAlign:CenterCen" & _
            "ter;TextAlignFixed:CenterCenter;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdServicesList.ExtendLastCol = True
        Me.grdServicesList.Location = New System.Drawing.Point(0, 72)
        Me.grdServicesList.Name = "grdServicesList"
        Me.grdServicesList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdServicesList.Size = New System.Drawing.Size(846, 669)
        Me.grdServicesList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdServicesList.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(177, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(708, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 24)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Services List"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmServicesList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(844, 742)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grdServicesList)
        Me.Name = "frmServicesList"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Controls.SetChildIndex(Me.grdServicesList, 0)
        Me.Controls.SetChildIndex(Me.tlbListHeader, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        CType(Me.grdServicesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
