<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrdersStatus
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

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grdOrdersList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdOpenOrders As System.Windows.Forms.Button
    Friend WithEvents cmdPaidOrders As System.Windows.Forms.Button
    Friend WithEvents cmdCancelledOrders As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblOrderValuesTotal As System.Windows.Forms.Label
    Friend WithEvents lblPaidTotals As System.Windows.Forms.Label
    Friend WithEvents cmdPrintOrderReceipt As System.Windows.Forms.Button
    Friend WithEvents cmdFinalReceipt As System.Windows.Forms.Button
    Friend WithEvents lblOrderStatus As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.grdOrdersList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdOpenOrders = New System.Windows.Forms.Button
        Me.lblOrderStatus = New System.Windows.Forms.Label
        Me.cmdPaidOrders = New System.Windows.Forms.Button
        Me.cmdCancelledOrders = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.DTDate = New System.Windows.Forms.DateTimePicker
        Me.cmdPrintOrderReceipt = New System.Windows.Forms.Button
        Me.cmdFinalReceipt = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblOrderValuesTotal = New System.Windows.Forms.Label
        Me.lblPaidTotals = New System.Windows.Forms.Label
        CType(Me.grdOrdersList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Desktop
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(0, 560)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 44)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Close"
        '
        'grdOrdersList
        '
        Me.grdOrdersList.BackColor = System.Drawing.SystemColors.Window
        Me.grdOrdersList.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdOrdersList.ColumnInfo = "9,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:46;Caption:""Sr.No"";AllowEditing:False;TextAlign:Cen" & _
            "terCenter;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:106;Caption:""Order DateTime"";AllowEditing:False;DataType:System.String" & _
            ";TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:71;Caption:""Order Ref"";AllowEditing:F" & _
            "alse;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:105;Caption:""Order Status"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Caption:""Table/T" & _
            "ab No."";AllowEditing:False;TextAlign:LeftCenter;TextAlignFixed:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:133;Caption:""Employee Linked"";AllowEd" & _
            "iting:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:111;Caption:""Order Value"";AllowEditing:False;DataType:System.Decima" & _
            "l;Format:""0.00"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:65;Caption:""Paid"";AllowEditing:False;DataType:System.Decimal;Format:""0.00""" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grdOrdersList.ExtendLastCol = True
        Me.grdOrdersList.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.grdOrdersList.Location = New System.Drawing.Point(-1, 56)
        Me.grdOrdersList.Name = "grdOrdersList"
        Me.grdOrdersList.Rows.MinSize = 30
        Me.grdOrdersList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdOrdersList.Size = New System.Drawing.Size(795, 452)
        Me.grdOrdersList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Alternate{BackColor:214, 241, 250;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:147, 205, 23" & _
            "0;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:MidnightBlue;ForeColor:White" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{BackColor:SteelBlue;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Searc" & _
            "h{BackColor:128, 255, 128;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:192, 255, 255;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColo" & _
            "r:White;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:Con" & _
            "trolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor" & _
            ":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackCol" & _
            "or:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "")
        Me.grdOrdersList.TabIndex = 66
        '
        'cmdOpenOrders
        '
        Me.cmdOpenOrders.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdOpenOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpenOrders.ForeColor = System.Drawing.Color.White
        Me.cmdOpenOrders.Location = New System.Drawing.Point(0, 5)
        Me.cmdOpenOrders.Name = "cmdOpenOrders"
        Me.cmdOpenOrders.Size = New System.Drawing.Size(105, 44)
        Me.cmdOpenOrders.TabIndex = 67
        Me.cmdOpenOrders.Text = "&Open Orders"
        '
        'lblOrderStatus
        '
        Me.lblOrderStatus.BackColor = System.Drawing.Color.Red
        Me.lblOrderStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderStatus.ForeColor = System.Drawing.Color.Black
        Me.lblOrderStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOrderStatus.Location = New System.Drawing.Point(329, 24)
        Me.lblOrderStatus.Name = "lblOrderStatus"
        Me.lblOrderStatus.Size = New System.Drawing.Size(139, 25)
        Me.lblOrderStatus.TabIndex = 71
        Me.lblOrderStatus.Text = "Open Orders"
        Me.lblOrderStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPaidOrders
        '
        Me.cmdPaidOrders.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdPaidOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPaidOrders.ForeColor = System.Drawing.Color.White
        Me.cmdPaidOrders.Location = New System.Drawing.Point(111, 5)
        Me.cmdPaidOrders.Name = "cmdPaidOrders"
        Me.cmdPaidOrders.Size = New System.Drawing.Size(105, 44)
        Me.cmdPaidOrders.TabIndex = 72
        Me.cmdPaidOrders.Text = "&Paid Orders"
        '
        'cmdCancelledOrders
        '
        Me.cmdCancelledOrders.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdCancelledOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelledOrders.ForeColor = System.Drawing.Color.White
        Me.cmdCancelledOrders.Location = New System.Drawing.Point(222, 5)
        Me.cmdCancelledOrders.Name = "cmdCancelledOrders"
        Me.cmdCancelledOrders.Size = New System.Drawing.Size(105, 44)
        Me.cmdCancelledOrders.TabIndex = 73
        Me.cmdCancelledOrders.Text = "&Cancelled Orders"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(329, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 15)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Order Status"
        '
        'DTDate
        '
        Me.DTDate.CustomFormat = "dd/MM/yyyy"
        Me.DTDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTDate.Location = New System.Drawing.Point(482, 8)
        Me.DTDate.Name = "DTDate"
        Me.DTDate.Size = New System.Drawing.Size(296, 40)
        Me.DTDate.TabIndex = 76
        '
        'cmdPrintOrderReceipt
        '
        Me.cmdPrintOrderReceipt.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdPrintOrderReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintOrderReceipt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrintOrderReceipt.Location = New System.Drawing.Point(584, 560)
        Me.cmdPrintOrderReceipt.Name = "cmdPrintOrderReceipt"
        Me.cmdPrintOrderReceipt.Size = New System.Drawing.Size(105, 44)
        Me.cmdPrintOrderReceipt.TabIndex = 77
        Me.cmdPrintOrderReceipt.Text = "Order Receipt"
        '
        'cmdFinalReceipt
        '
        Me.cmdFinalReceipt.BackColor = System.Drawing.SystemColors.Desktop
        Me.cmdFinalReceipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFinalReceipt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFinalReceipt.Location = New System.Drawing.Point(689, 560)
        Me.cmdFinalReceipt.Name = "cmdFinalReceipt"
        Me.cmdFinalReceipt.Size = New System.Drawing.Size(105, 44)
        Me.cmdFinalReceipt.TabIndex = 78
        Me.cmdFinalReceipt.Text = "Payment Receipt"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(461, 518)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "Totals :"
        '
        'lblOrderValuesTotal
        '
        Me.lblOrderValuesTotal.Location = New System.Drawing.Point(536, 517)
        Me.lblOrderValuesTotal.Name = "lblOrderValuesTotal"
        Me.lblOrderValuesTotal.Size = New System.Drawing.Size(102, 15)
        Me.lblOrderValuesTotal.TabIndex = 80
        Me.lblOrderValuesTotal.Text = "0.00"
        Me.lblOrderValuesTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaidTotals
        '
        Me.lblPaidTotals.Location = New System.Drawing.Point(650, 517)
        Me.lblPaidTotals.Name = "lblPaidTotals"
        Me.lblPaidTotals.Size = New System.Drawing.Size(123, 15)
        Me.lblPaidTotals.TabIndex = 81
        Me.lblPaidTotals.Text = "0.00"
        Me.lblPaidTotals.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmOrdersStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 603)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPaidTotals)
        Me.Controls.Add(Me.lblOrderValuesTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdFinalReceipt)
        Me.Controls.Add(Me.cmdPrintOrderReceipt)
        Me.Controls.Add(Me.DTDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdCancelledOrders)
        Me.Controls.Add(Me.cmdPaidOrders)
        Me.Controls.Add(Me.lblOrderStatus)
        Me.Controls.Add(Me.cmdOpenOrders)
        Me.Controls.Add(Me.grdOrdersList)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmOrdersStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OrdersStatus"
        CType(Me.grdOrdersList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
