<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerDeliverySorting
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents grdCustomers As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.grdCustomers = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmbDeliveryGroup = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.numericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.listView1 = New System.Windows.Forms.ListView
        Me.Panel2.SuspendLayout()
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.numericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblCaption)
        Me.Panel2.Location = New System.Drawing.Point(-1, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(872, 34)
        Me.Panel2.TabIndex = 156
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Customer Deliveries Sorting"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdCustomers
        '
        Me.grdCustomers.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grdCustomers.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.MultiColumn
        Me.grdCustomers.BackColor = System.Drawing.Color.White
        Me.grdCustomers.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Fixed3D
        Me.grdCustomers.ColumnInfo = "8,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:55;Caption:""Sr.No"";AllowEditing:False;TextAlign:CenterCen" & _
            "ter;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:76;Caption:""Acc No"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:192;Cap" & _
            "tion:""Customer Name"";AllowEditing:False;DataType:System.String;TextAlign:LeftCen" & _
            "ter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:179;Caption:""Address Line 1"";AllowEditing:False;DataType:System.Strin" & _
            "g;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:179;Caption:""Address Line 2"";AllowEditing:False;" & _
            "DataType:System.String;TextAlign:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:56;Caption:""Post Code"";All" & _
            "owEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Caption:""Sorting Order"";DataType:System.Int64;TextAlign:Ri" & _
            "ghtCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdCustomers.DropMode = C1.Win.C1FlexGrid.DropModeEnum.Manual
        Me.grdCustomers.ExtendLastCol = True
        Me.grdCustomers.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdCustomers.Location = New System.Drawing.Point(0, 81)
        Me.grdCustomers.Name = "grdCustomers"
        Me.grdCustomers.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.CellRange
        Me.grdCustomers.Size = New System.Drawing.Size(847, 21)
        Me.grdCustomers.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:174, 203, 232;ForeColor:Black;}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:129, 173, 220;ForeColor:Black;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:High" & _
            "light;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:223, 239, 255;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Searc" & _
            "h{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:SlateGray;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:A" & _
            "ppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal" & _
            "0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "ubtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdCustomers.TabIndex = 157
        Me.grdCustomers.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblStatus)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Location = New System.Drawing.Point(0, 681)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1019, 64)
        Me.Panel1.TabIndex = 158
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(510, 17)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(304, 20)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(131, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(117, 48)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(117, 48)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "C&lose"
        '
        'cmbDeliveryGroup
        '
        Me.cmbDeliveryGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeliveryGroup.Location = New System.Drawing.Point(399, 44)
        Me.cmbDeliveryGroup.Name = "cmbDeliveryGroup"
        Me.cmbDeliveryGroup.Size = New System.Drawing.Size(157, 21)
        Me.cmbDeliveryGroup.TabIndex = 159
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(291, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 22)
        Me.Label1.TabIndex = 160
        Me.Label1.Text = "Delivery Group"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numericUpDown1
        '
        Me.numericUpDown1.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numericUpDown1.Location = New System.Drawing.Point(335, 493)
        Me.numericUpDown1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numericUpDown1.Name = "numericUpDown1"
        Me.numericUpDown1.TabIndex = 162
        Me.numericUpDown1.Value = New Decimal(New Integer() {138, 0, 0, 0})
        '
        'listView1
        '
        Me.listView1.AllowDrop = True
        Me.listView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listView1.FullRowSelect = True
        Me.listView1.GridLines = True
        Me.listView1.Location = New System.Drawing.Point(2, 81)
        Me.listView1.Name = "listView1"
        Me.listView1.Size = New System.Drawing.Size(841, 582)
        Me.listView1.TabIndex = 163
        Me.listView1.View = System.Windows.Forms.View.Details
        '
        'frmCustomerDeliverySorting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(847, 744)
        Me.ControlBox = False
        Me.Controls.Add(Me.listView1)
        Me.Controls.Add(Me.numericUpDown1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbDeliveryGroup)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grdCustomers)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerDeliverySorting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.numericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmbDeliveryGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents numericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents listView1 As System.Windows.Forms.ListView
End Class
