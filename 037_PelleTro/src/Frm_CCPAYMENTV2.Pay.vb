Imports System.IO

Partial Public Class Frm_CCPAYMENTV2

    ''' <summary>
    ''' The transaction code the terminal expects for Transype (sale 0, refund 20, cash back 9,
    ''' cancel 3; the card-not-present kinds are sales or refunds with line 12=1).
    ''' </summary>
    Private Function YesPayTransCode() As String
        Select Case Transype
            Case "Refund", "CNPR"
                Return "20"
            Case "Cash Back"
                Return "9"
            Case "Cancel"
                Return "3"
            Case Else
                Return "0"
        End Select
    End Function

    ''' <summary>
    ''' Writes the request file for the terminal (one "n=value" line each, ending 99=0) beside the
    ''' output file it answers with, and starts watching for the answer.
    ''' </summary>
    Private Sub Btn_Pay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Pay.Click
        Dim sw As StreamWriter
        Dim Req As String

        inputDir_g = "C:\YESEFT\FILE"
        inputFile_g = "input.txt"
        If getDecimalValue(txt_AmounttoCharge.Text) <= 0 Then
            LBl_TransResults.Text = "Amount should be greater than 0.00"
            Exit Sub
        End If

        Req = "1=" & TransId & Chr(10) & "2=" & YesPayTransCode() & Chr(10) & "3=" & getDecimalValue(txt_AmounttoCharge.Text).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & Chr(10)
        If Transype = "Cash Back" Then Req = Req & "4=" & CashBackAmounts & Chr(10)
        If Transype = "CNPS" Or Transype = "CNPR" Then
            Req = Req & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "7=" & CVV & Chr(10) & "8=" & Address1 & " " & Address2 & " " & PostCode & Chr(10) & "9=" & PostCode & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=1" & Chr(10)
        End If
        Req = Req & "99=0" & Chr(10)

        Try
            sw = File.CreateText(inputDir_g & "\" & inputFile_g)
            sw.Write(Req)
            sw.Close()
        Catch ex As Exception
            LBl_TransResults.Text = "Cannot reach the terminal: " & ex.Message
            Exit Sub
        End Try
        Btn_Pay.Enabled = False
        LBl_TransResults.Text = "Please follow the instructions on the terminal"
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' The merchant copy: logged against the transaction.
    ''' </summary>
    Private Sub ViewOutPut()
        printingreceipt = True
        Try
            Dim Txt As String = File.ReadAllText(receiptDir_g & "\MainReceipt.txt")
            If Not MainReceiptprinted Then ReceiptLog(Txt, TransId, "Main")
            MainReceiptprinted = True
        Catch
        End Try
        printingreceipt = False
    End Sub

    ''' <summary>
    ''' Reads the terminal's answer (3= result, 4= auth code, 5= card, 6= expiry, 28= reference),
    ''' records it on the CreditCard_Details row and logs the customer copy.
    ''' </summary>
    Private Sub OutputDetails()
        Dim lines() As String
        Dim values() As String
        Dim Status As String = ""

        printingreceipt = True
        Try
            lines = Split(Replace(File.ReadAllText(outputDir_g & "\" & outputFile_g), Chr(13), Chr(10)), Chr(10))
            Try
                Kill(outputDir_g & "\" & outputFile_g)
            Catch
            End Try
            For Each l As String In lines
                values = Split(l, "=", 2)
                If values.Length < 2 Then Continue For
                Select Case values(0)
                    Case "3"
                        Select Case values(1)
                            Case "1" : TransType1 = "Approved Online"
                            Case "2" : TransType1 = "Approved Offline"
                            Case "3" : TransType1 = "Approved Manual (Referral)"
                            Case "4" : TransType1 = "Declined Online"
                            Case "5" : TransType1 = "Declined Offline"
                            Case "9" : TransType1 = "Cancelled"
                            Case "19" : TransType1 = "Transaction Aborted"
                            Case Else : TransType1 = "Result " & values(1)
                        End Select
                    Case "4"
                        authCode1 = values(1)
                    Case "5"
                        CardNo = values(1)
                    Case "6"
                        ExpiryDate1 = values(1)
                    Case "28"
                        REfNumber1 = values(1)
                End Select
            Next
            If InStr(TransType1, "Approved") <> 1 Then authCode1 = ""
            AmountsReturn = txt_AmounttoCharge.Text
            AmountsReturnFinal = AmountsReturn
            Status = IIf(authCode1 <> "", "Authorised", "Declined")
            Conn.Execute("Update CreditCard_Details set TransactionType='" & FixQuotes(Transype) & "',Amount=" & getDecimalValue(AmountsReturn) & ",AuthCode='" & FixQuotes(authCode1) & "',CardNumber='" & FixQuotes(CardNo) & "',ExpiryDate='" & FixQuotes(ExpiryDate1) & "',PGTRNumber='" & FixQuotes(REfNumber1) & "',Status='" & Status & "',TransactionDate=getdate() where TransactionID='" & FixQuotes(TransId) & "'")
            Try
                ReceiptLog(File.ReadAllText(receiptDir_g & "\CustomerReceipt.txt"), TransId, "Customer")
            Catch
            End Try
            CustomerReceiptprinted = True
            If Not MainReceiptprinted Then ViewOutPut()
        Catch ex As Exception
            Write_ChipandPin_Log(ex.Message, "Frm_CCPAYMENTV2.OutputDetails")
        End Try
        printingreceipt = False
    End Sub

    ''' <summary>
    ''' Shows the outcome on the form.
    ''' </summary>
    Private Sub showReceipt()
        LBl_TransResults.Text = TransType1
        Lbl_OutputDetails.Text = IIf(authCode1 <> "", "Auth Code " & authCode1, "")
    End Sub

    ''' <summary>
    ''' Stops waiting: a cancel request goes to the terminal and the payment is not taken.
    ''' </summary>
    Private Sub Btn_CCCancelNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_CCCancelNow.Click
        Timer1.Enabled = False
        Try
            File.WriteAllText("C:\YESEFT\FILE\input.txt", "1=" & TransId & Chr(10) & "2=3" & Chr(10) & "99=0" & Chr(10))
        Catch
        End Try
        authCode1 = ""
        TransType1 = "Cancelled"
        Close()
    End Sub

End Class
