''' <summary>
''' Takes a card-present payment or refund by reading swiped card text from a text box and passing
''' it to a comm server object, then reacting to the status events that object raises. The caller
''' sets PayAmount and TransactionTypeForValidating before showing the form. Pressing Enter in the
''' card box, or the confirm button, routes to the sale handler or the refund handler, which cut the
''' card text down and call ProcessPayment. Each status event may copy card and terminal details
''' from the server into the public fields, print receipts, and then either close the form or
''' re-show the card box for another swipe. After the form closes, the caller reads
''' SuccessFullTransaction, PayAmount and the authorisation fields, and the Closing handler shuts
''' the server down on every close.
''' </summary>
Public Class frmTakePaymentCardPresent

    ''' <summary>
    ''' Balance passed in by the caller. It is shown in the amount label on load, acts as the upper
    ''' limit when the amount is edited, and is overwritten with the charged amount only when a
    ''' transaction commits.
    ''' </summary>
    Public PayAmount As Decimal
    ''' <summary>
    ''' The fields from here down to MerchantID are refreshed from the server in several status
    ''' branches, so the caller can read the last transaction's details after the form closes.
    ''' </summary>
    Public AutorizationCode As String
    Public CardNumber As String
    Public TransactionType As String
    Public CardType As String
    Public EftSequenceNumber As String
    Public ExpiryDate As String
    Public DebitValue As Decimal
    Public TerminalID As String
    Public MerchantID As String
    ''' <summary>
    ''' Reset to False at the start of every status event. It is set True only by a CommitRequired
    ''' status or by a successful manual card entry.
    ''' </summary>
    Public SuccessFullTransaction As Boolean
    ''' <summary>
    ''' Cleared before every payment request. When True, the Complete and referral branches build
    ''' their prompt text from the server's AVS message.
    ''' </summary>
    Dim flag As Boolean
    ''' <summary>
    ''' Picks Purchase or Refund wording for every receipt the status handler prints, so it must be
    ''' set before ProcessPayment raises any events.
    ''' </summary>
    Private refund As Boolean

    ''' <summary>
    ''' Only "Sales" or "Refund" lets the confirm button and the Enter key start a request. Any
    ''' other value makes both do nothing.
    ''' </summary>
    Public TransactionTypeForValidating As String

    ''' <summary>
    ''' Created together with the form, so it exists before Load runs. WithEvents routes its
    ''' TransactionStatusUpdated event to the status handler below.
    ''' </summary>
    Private WithEvents server As New WelroNix.CommServer(Appinfo(5))


    Private Sub frmTakePaymentCardPresent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Implicit Decimal-to-text conversion, so 12.5 shows as "12.5" until the number pad
        ' reformats it to two decimals.
        lblamount.Text = PayAmount
        txtCardDetails.Focus()
    End Sub

    Private Sub frmTakePaymentCardPresent_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Puts focus back on the card box whenever the form is reactivated, for example after a
        ' dialog closes, so swiped text lands there.
        txtCardDetails.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the current transaction details from the server and prints both the merchant and the
    ''' customer receipt layouts. It passes "S" in the slot where the status handler passes
    ''' "(SWIPED)".
    ''' </summary>
    Private Sub PRINTRECEIPT()
        '****** Print Card Receipt *********
        AutorizationCode = server.AuthorisationCode
        CardNumber = server.CardNumber
        CardType = server.CardType
        ExpiryDate = server.ExpiryDate
        EftSequenceNumber = server.EftSequenceNumber
        TransactionType = "Purchase"
        DebitValue = lblamount.Text
        TerminalID = server.TerminalId
        MerchantID = server.MerchantNumber
        ' Splits a four-character expiry into two pairs, so "1226" becomes "12/26". Shorter text
        ' leaves fewer characters after the slash.
        Dim ExpDate = Mid(ExpiryDate, 1, 2) & "/" & Mid(ExpiryDate, 3, 2)
        PrintCardReceipt("..\crptPrintCardReceipt.rpt", "Purchase", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "S", CardNumber, "Select * from Branch_Information", "", "", "", 1)
        PrintCardReceipt("..\crptPrintCardReceipt_CustomerCopy.rpt", "Purchase", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "S", CardNumber, "Select * from Branch_Information", "", "", "", 1)

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        ' Set before the request is sent, because every status event raised afterwards reads this
        ' flag to choose the receipt wording.
        refund = False
        ' A zero amount stops here with a prompt, before any card text is examined.
        If CDec(lblamount.Text) = 0 Then
            MsgBox("Please enter the Transaction Amount", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If

        ' If the box holds no ';', nothing is sent and the handler returns without a message.
        If InStr(txtCardDetails.Text, ";", CompareMethod.Text) > 0 Then
            Dim j1 As Integer
            Dim j0 As Integer
            Dim CardDetails As String
            ' Example: the box text "%B1?;1234=5678?" has j1 = 5, so CardDetails becomes
            ' ";1234=5678?". With no "?0" present, it becomes ";1234=5678?0". Then j0 = 11, and
            ' Mid keeps 12 characters, which is the whole string.
            j1 = InStr(txtCardDetails.Text, ";", CompareMethod.Text)
            CardDetails = Mid(txtCardDetails.Text, j1, Len(txtCardDetails.Text))
            ' This test for an existing "?0" looks at the whole box text, while the cut below
            ' searches only the part starting at ';'.
            j0 = InStr(txtCardDetails.Text, "?0", CompareMethod.Text)
            If j0 = 0 Then CardDetails = Trim(Replace(CardDetails, "?", "?0"))
            j0 = InStr(CardDetails, "?0", CompareMethod.Text)
            CardDetails = Mid(CardDetails, 1, j0 + 1)
            ' Stays hidden until a Refused, timeout or host-error status shows it again for
            ' another swipe.
            txtCardDetails.Visible = False

            ' MerchantId and FileSeqNumber are copied from Appinfo on every request, so each call
            ' uses the current values.
            server.MerchantId = Appinfo(6)
            server.FileSeqNumber = Appinfo(7)
            flag = False

            ' No result comes back here. The outcome arrives later through
            ' TransactionStatusUpdated. The sale path passes 0 as the third argument, and the
            ' refund handler passes 1.
            server.ProcessPayment(lblamount.Text, CardDetails, 0)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Handles each status the server reports for the request. Every path returns False: the
    ''' referral branch does so explicitly, and the others fall through to the default Boolean
    ''' value.
    ''' </summary>
    Private Function Paymentserver_TransactionStatusChanged(ByVal Status As Integer) As Boolean Handles server.TransactionStatusUpdated
        Dim MsgText As String
        Dim CardIssueDate
        ' Cleared on each event, so only a CommitRequired event leaves it True.
        SuccessFullTransaction = False
        Select Case Status
            Case WelroNix.CommServer.TransactionStatus.Complete
                MsgText = "Transaction authorised. Check signature. Does signature matched"
                AutorizationCode = server.AuthorisationCode
                CardNumber = server.CardNumber
                CardType = server.CardType
                ExpiryDate = server.ExpiryDate
                EftSequenceNumber = server.EftSequenceNumber
                TransactionType = "Purchase"
                DebitValue = lblamount.Text
                TerminalID = server.TerminalId
                MerchantID = server.MerchantNumber
                Dim ExpDate = Mid(ExpiryDate, 1, 2) & "/" & Mid(ExpiryDate, 3, 2)
                If Len(server.CardIssueDate) > 0 Then CardIssueDate = Mid(server.CardIssueDate, 1, 2) & "/" & Mid(server.CardIssueDate, 3, 2)
                If Not refund Then
                    ' Complete prints the merchant layout. The customer layout is printed later,
                    ' by CommitRequired or, for voids, by the reversal and decline branches.
                    PrintCardReceipt("..\crptPrintCardReceipt.rpt", "Purchase", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "", 1)
                Else
                    PrintCardReceipt("..\crptPrintCardReceipt.rpt", "Refund", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "", 1)
                End If
                If flag = True Then MsgText = "Transaction authorised with following status " & server.AVSMessage & "Do you want to continue"

                ' Only Yes authorises. No and Cancel both mark the transaction refused on the
                ' server.
                If MessageBox.Show(Me, MsgText, "Authrisation", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                    server.AuthorisationStatus = WelroNix.CommServer.TransactionAuthorisationStatus.Authorised
                Else
                    server.AuthorisationStatus = WelroNix.CommServer.TransactionAuthorisationStatus.Refused
                End If
            ' CommitRequired refreshes only the expiry date. The card type, sequence number,
            ' merchant, terminal, authorisation code and card number printed here are whatever an
            ' earlier Complete or referral branch left in the fields.
            Case WelroNix.CommServer.TransactionStatus.CommitRequired
                ExpiryDate = server.ExpiryDate
                Dim ExpDate = Mid(ExpiryDate, 1, 2) & "/" & Mid(ExpiryDate, 3, 2)
                If Len(server.CardIssueDate) > 0 Then CardIssueDate = Mid(server.CardIssueDate, 1, 2) & "/" & Mid(server.CardIssueDate, 3, 2)
                If Not refund Then
                    PrintCardReceipt("..\crptPrintCardReceipt_CustomerCopy.rpt", "Purchase", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "", 1)
                Else
                    PrintCardReceipt("..\crptPrintCardReceipt_CustomerCopy.rpt", "Refund", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "", 1)
                End If
                MessageBox.Show(Me, "Transaction successfull", "Authrisation", MessageBoxButtons.OK)
                SuccessFullTransaction = True
                ' Replaces the caller's balance with the amount actually charged, which can be
                ' lower than the value passed in.
                PayAmount = lblamount.Text
                Me.Close()
            ' A device message is handled as a reversal. The customer copy is printed marked VOID
            ' TRANSACTION, and the form closes with SuccessFullTransaction still False.
            Case WelroNix.CommServer.TransactionStatus.MessageFromDevice
                MessageBox.Show(Me, "Transaction sucessfully reveresed", "Authrisation", MessageBoxButtons.OK)
                AutorizationCode = server.AuthorisationCode
                CardNumber = server.CardNumber
                CardType = server.CardType
                ExpiryDate = server.ExpiryDate
                EftSequenceNumber = server.EftSequenceNumber
                TransactionType = "Purchase"
                DebitValue = lblamount.Text
                TerminalID = server.TerminalId
                MerchantID = server.MerchantNumber
                ExpiryDate = server.ExpiryDate
                Dim ExpDate = Mid(ExpiryDate, 1, 2) & "/" & Mid(ExpiryDate, 3, 2)
                If Len(server.CardIssueDate) > 0 Then CardIssueDate = Mid(server.CardIssueDate, 1, 2) & "/" & Mid(server.CardIssueDate, 3, 2)
                If Not refund Then
                    PrintCardReceipt("..\crptPrintCardReceipt_CustomerCopy.rpt", "Purchase", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "VOID TRANSACTION", 1)
                Else
                    PrintCardReceipt("..\crptPrintCardReceipt_CustomerCopy.rpt", "Refund", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "VOID TRANSACTION", 1)
                End If
                Me.Close()

            Case WelroNix.CommServer.TransactionStatus.AuthoriseReferralRequired
                MsgText = "Transaction Reffered. please call the following number for authorisation number" & server.RefferelPhoneNumber
                If flag = True Then MsgText = "Transaction Reffered. with following AVS Message. " & server.TransactionMessage & "please call the following number for authorisation number" & server.AVSMessage
                ' Adding OkOnly, which has the value zero, leaves the style as YesNo. On Yes, the
                ' authorisation-code dialog opens with the referral phone number, and the code
                ' typed there is given to the server before the merchant copy prints.
                If MsgBox("Transaction refferred,please call the following number for authorisation number. " & server.RefferelPhoneNumber, MsgBoxStyle.YesNo + MsgBoxStyle.OkOnly, "Referred") = MsgBoxResult.Yes Then
                    Dim AuthCode As New frmAuthCode
                    AuthCode.PhoneNumber = server.RefferelPhoneNumber
                    AuthCode.ShowDialog()
                    server.AuthorisationCode = AuthCode.AuthCode
                    server.AuthorisationStatus = WelroNix.CommServer.TransactionAuthorisationStatus.Authorised

                    AutorizationCode = server.AuthorisationCode
                    CardNumber = server.CardNumber
                    CardType = server.CardType
                    ExpiryDate = server.ExpiryDate
                    EftSequenceNumber = server.EftSequenceNumber
                    TransactionType = "Purchase"
                    DebitValue = lblamount.Text
                    TerminalID = server.TerminalId
                    MerchantID = server.MerchantNumber
                    Dim ExpDate = Mid(ExpiryDate, 1, 2) & "/" & Mid(ExpiryDate, 3, 2)
                    If Len(server.CardIssueDate) > 0 Then CardIssueDate = Mid(server.CardIssueDate, 1, 2) & "/" & Mid(server.CardIssueDate, 3, 2)
                    If Not refund Then
                        PrintCardReceipt("..\crptPrintCardReceipt.rpt", "Purchase", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "", 1)
                    Else
                        PrintCardReceipt("..\crptPrintCardReceipt.rpt", "Refund", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "", 1)
                    End If

                Else
                    ' Declining the referral refuses the transaction on the server and prints
                    ' nothing.
                    server.AuthorisationStatus = WelroNix.CommServer.TransactionAuthorisationStatus.Refused
                End If
                Return False
            Case WelroNix.CommServer.TransactionStatus.Refused
                ' After a decline, the card box is cleared and shown again so another card can be
                ' swiped without closing. A customer copy marked VOID TRANSACTION is also printed.
                MsgBox("Transaction declined. Error: " & server.TransactionMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Authrisation")
                txtCardDetails.Clear()
                txtCardDetails.Visible = True
                txtCardDetails.Focus()
                AutorizationCode = server.AuthorisationCode
                CardNumber = server.CardNumber
                CardType = server.CardType
                ExpiryDate = server.ExpiryDate
                EftSequenceNumber = server.EftSequenceNumber
                TransactionType = "Purchase"
                DebitValue = lblamount.Text
                TerminalID = server.TerminalId
                MerchantID = server.MerchantNumber
                ExpiryDate = server.ExpiryDate
                Dim ExpDate = Mid(ExpiryDate, 1, 2) & "/" & Mid(ExpiryDate, 3, 2)

                If Len(server.CardIssueDate) > 0 Then CardIssueDate = Mid(server.CardIssueDate, 1, 2) & "/" & Mid(server.CardIssueDate, 3, 2)


                If Not refund Then
                    PrintCardReceipt("..\crptPrintCardReceipt_CustomerCopy.rpt", "Purchase", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "VOID TRANSACTION", 1)
                Else
                    PrintCardReceipt("..\crptPrintCardReceipt_CustomerCopy.rpt", "Refund", CardType, ExpDate, EftSequenceNumber, MerchantID, TerminalID, AutorizationCode, lblamount.Text, "(SWIPED)", CardNumber, "Select * from Branch_Information", server.IssueNumber, CardIssueDate, "VOID TRANSACTION", 1)
                End If
            Case WelroNix.CommServer.TransactionStatus.DeviceRequestTimedOut
                ' Timeout and host error only clear and re-show the card box. No fields are
                ' updated and nothing prints.
                MsgBox("Transaction Time Out , please try again", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Authrisation")
                txtCardDetails.Clear()
                txtCardDetails.Visible = True
                txtCardDetails.Focus()
            Case WelroNix.CommServer.TransactionStatus.HostError
                MsgBox("Transaction has some error, please try again. Error Message" & server.TransactionMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Authrisation")
                txtCardDetails.Clear()
                txtCardDetails.Visible = True
                txtCardDetails.Focus()
        End Select
    End Function


    Private Sub lblamount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblamount.Click

        ' The number pad's EnteredDiscount value is used as the new transaction amount. Closing
        ' the pad leaves the current amount unchanged.
        Dim numpad As New frmNumPad
        numpad.CallingForm = "Card Charges"
        numpad.DisplayDiscountType = False
        numpad.ShowDialog()
        If numpad.ClickedClose Then Exit Sub

        ' The amount can be lowered but not raised above PayAmount. A larger value restores
        ' PayAmount, and a negative value leaves the label as it was.
        If numpad.EnteredDiscount > PayAmount Then
            MsgBox("Entered Discount is greater than the Balance Amount", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            lblamount.Text = PayAmount
        ElseIf numpad.EnteredDiscount >= 0 Then
            ' The "00.00" format keeps two decimals and at least two whole digits, so 5.5 becomes
            ' "05.50".
            lblamount.Text = Format(numpad.EnteredDiscount, "00.00")
        End If
    End Sub

    Private Sub frmTakePaymentCardPresent_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Runs on every close path (the close button, commit, reversal and the card-not-swiping
        ' route), so the server is shut down whenever the form goes away.
        server.CloseServer()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Mirrors the sale handler, but marks the request as a refund, passes 1 to ProcessPayment
        ' and leaves the card box visible.
        refund = True
        If CDec(lblamount.Text) = 0 Then
            MsgBox("Please enter the Transaction Amount", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If

        If InStr(txtCardDetails.Text, ";", CompareMethod.Text) > 0 Then
            Dim j1 As Integer
            Dim j0 As Integer
            Dim CardDetails As String
            j1 = InStr(txtCardDetails.Text, ";", CompareMethod.Text)
            CardDetails = Mid(txtCardDetails.Text, j1, Len(txtCardDetails.Text))
            j0 = InStr(txtCardDetails.Text, "?0", CompareMethod.Text)
            If j0 = 0 Then CardDetails = Trim(Replace(CardDetails, "?", "?0"))
            j0 = InStr(CardDetails, "?0", CompareMethod.Text)
            CardDetails = Mid(CardDetails, 1, j0 + 1)

            server.MerchantId = Appinfo(6)
            server.FileSeqNumber = Appinfo(7)
            flag = False

            server.ProcessPayment(lblamount.Text, CardDetails, 1)

            Exit Sub
        End If

    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        ' Each test is made independently. The value chooses between sale and refund, and any
        ' other value starts nothing.
        If TransactionTypeForValidating = "Sales" Then cmdDone_Click(Me, e)
        If TransactionTypeForValidating = "Refund" Then Button1_Click(Me, e)
    End Sub

    Private Sub cmdCardNotSwiping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCardNotSwiping.Click
        ' Hands the amount and transaction type to the manual card entry form. The amount and
        ' authorisation code are copied back only on success, and this form closes either way.
        Dim CardDetails As New frmCardDetails_CustomerPresent
        CardDetails.TransactionTypeForValidating = TransactionTypeForValidating
        CardDetails.Amount = PayAmount
        CardDetails.ShowDialog()
        If CardDetails.SuccessFullTransaction Then
            PayAmount = CardDetails.Amount
            AutorizationCode = CardDetails.AutorizationCode
            SuccessFullTransaction = True
        End If
        Me.Close()
    End Sub

    Private Sub txtCardDetails_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCardDetails.KeyPress

        ' Enter starts a request only once the text holds a ';', so pressing Enter on an empty or
        ' partial entry is ignored.
        If Asc(e.KeyChar) = 13 And InStr(txtCardDetails.Text, ";", CompareMethod.Text) > 0 Then
            cmdConfirm_Click(Me, e)
        End If

    End Sub

    Private Sub txtCardDetails_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCardDetails.Enter
    End Sub
End Class
