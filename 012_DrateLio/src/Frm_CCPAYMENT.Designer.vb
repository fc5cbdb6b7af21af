<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_CCPAYMENT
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdTransactionlists As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbldatetime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Timers.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdTransactionlists = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbldatetime = New System.Windows.Forms.Label
        Me.Timer1 = New System.Timers.Timer
        CType(Me.grdTransactionlists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CREDIT CARD TRANSACTION LIST"
        '
        'grdTransactionlists
        '
        Me.grdTransactionlists.BackColor = System.Drawing.SystemColors.Window
        Me.grdTransactionlists.ColumnInfo = "8,1,0,0,0,75,Columns:0{Caption:""Transaction ID"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:100;Caption:""Tr" & _
            "ansaction ID"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:75;Caption:""Target Ref"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Caption:""Amount"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:125;Caption:""Tran" & _
            "saction Type"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:100;Caption:""Date Time"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Caption:""Table Number"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:100;Capt" & _
            "ion:""Status"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdTransactionlists.Location = New System.Drawing.Point(8, 96)
        Me.grdTransactionlists.Name = "grdTransactionlists"
        Me.grdTransactionlists.Size = New System.Drawing.Size(752, 320)
        Me.grdTransactionlists.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both" & _
            ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor" & _
            ":HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1," & _
            "ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColo" & _
            "r:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subt" & _
            "otal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdTransactionlists.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Firebrick
        Me.Label2.Location = New System.Drawing.Point(360, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Date / Time:"
        '
        'lbldatetime
        '
        Me.lbldatetime.Location = New System.Drawing.Point(464, 16)
        Me.lbldatetime.Name = "lbldatetime"
        Me.lbldatetime.Size = New System.Drawing.Size(112, 24)
        Me.lbldatetime.TabIndex = 3
        Me.lbldatetime.Text = "Label3"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 3000
        Me.Timer1.SynchronizingObject = Me
        '
        'Frm_CCPAYMENT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.SkyBlue
        Me.ClientSize = New System.Drawing.Size(840, 429)
        Me.Controls.Add(Me.lbldatetime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdTransactionlists)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_CCPAYMENT"
        Me.Text = "CC Payment Screen"
        CType(Me.grdTransactionlists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
