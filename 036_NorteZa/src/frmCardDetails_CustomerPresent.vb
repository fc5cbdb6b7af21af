''' <summary>
''' Manual card entry when a card will not swipe: the card's number and expiry, the amount, and the authorisation code
''' the terminal or the card company gave. The caller reads SuccessFullTransaction, Amount and AutorizationCode.
''' </summary>
Public Class frmCardDetails_CustomerPresent
    Public TransactionTypeForValidating As String
    Public Amount As Decimal
    Public AutorizationCode As String = ""
    Public SuccessFullTransaction As Boolean = False

    Private Sub frmCardDetails_CustomerPresent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Me.Text = "Card Details - " & TransactionTypeForValidating
        txtAmount.Text = Format(Amount, "0.00")
        txtCardNumber.Focus()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Len(Trim(txtCardNumber.Text)) < 12 Or Not IsNumeric(Trim(txtCardNumber.Text)) Then
            MsgBox("Please enter the Card Number", MsgBoxStyle.Information, AppTitle)
            txtCardNumber.Focus()
            Exit Sub
        End If
        If Len(Trim(txtExpiryDate.Text)) <> 4 Or Not IsNumeric(Trim(txtExpiryDate.Text)) Then
            MsgBox("Please enter the Expiry Date as MMYY", MsgBoxStyle.Information, AppTitle)
            txtExpiryDate.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtAmount.Text) OrElse CDec(txtAmount.Text) <= 0 Then
            MsgBox("Please enter the Amount", MsgBoxStyle.Information, AppTitle)
            txtAmount.Focus()
            Exit Sub
        End If
        If Trim(txtAuthCode.Text) = "" Then
            MsgBox("Please enter the Authorisation Code", MsgBoxStyle.Information, AppTitle)
            txtAuthCode.Focus()
            Exit Sub
        End If
        Amount = CDec(txtAmount.Text)
        AutorizationCode = Trim(txtAuthCode.Text)
        SuccessFullTransaction = True
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
