''' <summary>
''' Shown after a sale is recorded: bill, paid and change (and any cashback to hand over). Scanning
''' or typing the next product code here closes it and hands the code back in txt, so the next sale
''' starts with that item.
''' </summary>
Public Class frmPaymentSummary
    Inherits System.Windows.Forms.Form

    Public hascashbackvalue As Decimal = 0
    Public txt As String = ""

    Friend WithEvents lblTotalBillCaption As System.Windows.Forms.Label
    Friend WithEvents lblTotalBill As System.Windows.Forms.Label
    Friend WithEvents lblPaidCaption As System.Windows.Forms.Label
    Friend WithEvents lblPaid As System.Windows.Forms.Label
    Friend WithEvents lblChangeCaption As System.Windows.Forms.Label
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Friend WithEvents lblCashBack As System.Windows.Forms.Label
    Friend WithEvents txtNextItem As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button

    Public Sub New()
        lblTotalBillCaption = NewLabel("lblTotalBillCaption", "Total Bill", 12, 12, 10.0!)
        lblTotalBill = NewLabel("lblTotalBill", "0.00", 160, 12, 10.0!)
        lblPaidCaption = NewLabel("lblPaidCaption", "Paid", 12, 42, 10.0!)
        lblPaid = NewLabel("lblPaid", "0.00", 160, 42, 10.0!)
        lblChangeCaption = NewLabel("lblChangeCaption", "Change", 12, 76, 16.0!)
        lblChange = NewLabel("lblChange", "0.00", 160, 76, 16.0!)
        lblCashBack = NewLabel("lblCashBack", "", 12, 116, 12.0!)
        lblCashBack.Width = 296
        txtNextItem = New System.Windows.Forms.TextBox
        txtNextItem.Name = "txtNextItem"
        txtNextItem.Location = New System.Drawing.Point(12, 150)
        txtNextItem.Size = New System.Drawing.Size(180, 20)
        cmdOK = New System.Windows.Forms.Button
        cmdOK.Name = "cmdOK"
        cmdOK.Text = "OK"
        cmdOK.Location = New System.Drawing.Point(208, 144)
        cmdOK.Size = New System.Drawing.Size(100, 32)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {lblTotalBillCaption, lblTotalBill, lblPaidCaption, lblPaid, lblChangeCaption, lblChange, lblCashBack, txtNextItem, cmdOK})
        Me.ClientSize = New System.Drawing.Size(320, 188)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ControlBox = False
        Me.KeyPreview = True
        Me.AcceptButton = cmdOK
        Me.Name = "frmPaymentSummary"
        Me.Text = "Payment Summary"
    End Sub

    Private Function NewLabel(ByVal Name As String, ByVal Text As String, ByVal X As Integer, ByVal Y As Integer, ByVal Size As Single) As System.Windows.Forms.Label
        Dim l As New System.Windows.Forms.Label
        l.Name = Name
        l.Text = Text
        l.Location = New System.Drawing.Point(X, Y)
        l.Size = New System.Drawing.Size(140, CInt(Size * 2.2))
        l.Font = New System.Drawing.Font("Microsoft Sans Serif", Size, System.Drawing.FontStyle.Bold)
        Return l
    End Function

    Private Sub frmPaymentSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTotalBill.Text = Format(getDecimalValue(lblTotalBill.Text), "0.00")
        lblPaid.Text = Format(getDecimalValue(lblPaid.Text), "0.00")
        lblChange.Text = Format(getDecimalValue(lblChange.Text), "0.00")
        If hascashbackvalue > 0 Then lblCashBack.Text = "Cash Back " & Format(hascashbackvalue, "0.00")
        SetFormColors(Me)
        txtNextItem.Select()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        txt = Trim(txtNextItem.Text)
        Me.Close()
    End Sub

    Private Sub frmPaymentSummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
