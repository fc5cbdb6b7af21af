<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Customer_Transactions_History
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdSupplier_TransactionLog As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdPrint As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdSupplier_TransactionLog = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblBalance = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.grdSupplier_TransactionLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdSupplier_TransactionLog
        '
        Me.grdSupplier_TransactionLog.BackColor = System.Drawing.SystemColors.Window
        Me.grdSupplier_TransactionLog.ColumnInfo = "9,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:66;Caption:""Sr.No"";AllowEditing:False;DataType:System.Int64;TextAlign:C" & _
            "enterCenter;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:147;Capti" & _
            "on:""Transaction Type"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:141;Capt" & _
            "ion:""Transaction Date "";AllowEditing:False;DataType:System.String;TextAlign:Lef" & _
            "tCenter;ImageAlign:LeftBottom;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:89;Caption:""Tran" & _
            "saction Ref"";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:74;Caption:""Amount"";AllowEditin" & _
            "g:False;DataType:System.Decimal;Format:""0.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Caption:""P" & _
            "aid"";AllowEditing:False;DataType:System.Decimal;Format:""0.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Capt" & _
            "ion:""Table"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Caption:""P" & _
            "rimaryColumn"";Visible:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdSupplier_TransactionLog.ExtendLastCol = True
        Me.grdSupplier_TransactionLog.Location = New System.Drawing.Point(1, 0)
        Me.grdSupplier_TransactionLog.Name = "grdSupplier_TransactionLog"
        Me.grdSupplier_TransactionLog.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSupplier_TransactionLog.Size = New System.Drawing.Size(810, 471)
        Me.grdSupplier_TransactionLog.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:230, 240, 230;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:135, 159, 142;ForeColor:Black;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{BackColor:White;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdSupplier_TransactionLog.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Location = New System.Drawing.Point(-3, 515)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(817, 62)
        Me.Panel1.TabIndex = 24
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.Color.White
        Me.cmdPrint.Location = New System.Drawing.Point(664, 7)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(144, 48)
        Me.cmdPrint.TabIndex = 17
        Me.cmdPrint.Text = "Print &Remittance Advice"
        Me.cmdPrint.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.White
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "&Close"
        '
        'lblBalance
        '
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBalance.Location = New System.Drawing.Point(378, 479)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(94, 24)
        Me.lblBalance.TabIndex = 128
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblBalance.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(281, 479)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "Balance"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'frm_Customer_Transactions_History
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(812, 573)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grdSupplier_TransactionLog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Customer_Transactions_History"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Transactions History"
        CType(Me.grdSupplier_TransactionLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
