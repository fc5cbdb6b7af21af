' Runs one card payment for the current transaction and then waits for its result files. On load
' the form records the transaction ID in CreditCard_Details, sets the working directories, shows
' the amounts and type, removes receipt and output files left from an earlier run, and then calls
' the pay handler. A timer polls those directories, passes each file it finds to the printing and
' display routines, and closes the form once both receipt flags are set. Closing clears the shared
' TransId.
Imports System.IO

Public Class Frm_CCPAYMENTV2

    Public Transype, Amounts, CashBackAmounts, CNP, CardNumber, ExpiryDate, StartDate, IssueNumber, CVV, PGTRNum, Address1, Address2, PostCode As String
    Public outputDir_g, inputDir_g, outputFile_g, inputFile_g, authCode1 As String

    Private receiptDir_g As String
    Public AmountsReturn, AmountsReturnFinal, REfNumber1, TransType1, ExpiryDate1, CardNo As String

    Private printingreceipt As Boolean = False
    Public CallingfromCNP As Boolean = False
    Private CustomerReceiptprinted As Boolean = False
    Private MainReceiptprinted As Boolean = False
    Dim PrinterMsg As String = "Please set sales printer"

    Private Sub Frm_CCPAYMENT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TransCode, CNPCode As String

        ' An empty TransId means there is nothing to charge, so the form closes before any file or
        ' database work.
        If Not TransId = "" Then
            Conn.Execute("Insert into CreditCard_Details(TransactionID) values ('" & FixQuotes(TransId) & "')")
        Else
            Me.Close()
            Exit Sub
        End If

        outputDir_g = "C:\YESEFT\FILE"
        outputFile_g = "output.txt"
        receiptDir_g = "C:\YESEFT"

        Lbl_AmountValue.Text = "£" & Amounts
        txt_AmounttoCharge.Text = Amounts
        Lbl_OrderIdValue.Text = TransId

        If Not CashBackAmounts = "" Then
            Lbl_CashBackAmount.Text = "£" & CashBackAmounts
        Else
            Lbl_CashBackAmount.Text = "N/A"
        End If

        ' Transype picks the code, and a type not listed here leaves TransCode unset. CNPS and
        ' CNPR both use code 0 and differ from plain Sales only by CNPCode 1.
        If Transype = "Sales" Then
            TransCode = 0
        End If

        If Transype = "Refund" Then
            TransCode = 20
        End If

        If Transype = "Cash Back" Then
            TransCode = 9
        End If

        If Transype = "CNPS" Then
            TransCode = 0 'OK this is sales
            CNPCode = 1
        End If

        If Transype = "CNPR" Then
            TransCode = 0 '0 For sales
            CNPCode = 1
        End If

        If Transype = "Cancel" Then
            TransCode = 3
        End If

        Lbl_TransTypeNAme.Text = Transype

        ' Old files are removed first so the timer does not take a previous run's receipt or
        ' output as this payment's result. Any failure to delete is ignored.
        Try 'delete output file if exists
            If File.Exists(receiptDir_g & "\MainReceipt.txt") Then
                Kill(receiptDir_g & "\MainReceipt.txt")
            End If

            If File.Exists(receiptDir_g & "\CustomerReceipt.txt") Then
                Kill(receiptDir_g & "\CustomerReceipt.txt")
            End If

            If File.Exists(outputDir_g & "\" & outputFile_g) Then
                Kill(outputDir_g & "\" & outputFile_g)
            End If
        Catch
        End Try

        ' Payment starts straight from Load, without a press of the Pay button.
        Btn_Pay_Click(Me, e)

    End Sub


    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub ReceiptLog(ByVal ReceiptTxt As String, ByVal TransactionId1 As String, ByVal Type1 As String)

        ' Single quotes in Type1 are doubled so the value stays inside its SQL string literal.
        Conn.Execute("InsertCreditcardReceiptsLog '" & FixQuotes(ReceiptTxt) & "','" & FixQuotes(TransactionId1) & "','" & Replace(Type1, "'", "''") & "'")

    End Sub

    Public Sub GotoInitialState()
        ' Assigning 0 to these String fields stores "0", not an empty string. A later Load would
        ' then show the cash back as "£0" instead of "N/A".
        Amounts = 0
        CashBackAmounts = 0
        TransId = ""
        Transype = ""
    End Sub

    'NON UI element
    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        ' The paths are set again on each tick so that polling does not depend on Load having run
        ' first.
        outputDir_g = "C:\YESEFT\FILE"
        outputFile_g = "output.txt"
        receiptDir_g = "C:\YESEFT"

        If printingreceipt Then Exit Sub

        If File.Exists(receiptDir_g & "\MainReceipt.txt") Then
            ViewOutPut()  'this is to print the main receipt
        End If

        If File.Exists(outputDir_g & "\" & outputFile_g) Then
            OutputDetails() 'this is function to print the customer receipt
            showReceipt() 'this will show the main receipt
        End If

        ' Polling continues until both receipts are marked printed. Only then does the timer stop
        ' and the form close.
        If CustomerReceiptprinted And MainReceiptprinted Then
            Timer1.Enabled = False
            Close()
        End If


    End Sub

    Private Sub txt_AmounttoCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_AmounttoCharge.Click
        Dim frmnu As New frmNumPad
        frmnu.ShowDialog()

        ' A keypad value above zero replaces the amount to charge. A value of 0 or less restores
        ' Amounts.
        If frmnu.EnteredDiscount > 0 Then
            txt_AmounttoCharge.Text = frmnu.EnteredDiscount
        Else
            txt_AmounttoCharge.Text = Amounts
        End If
    End Sub

    Private Sub Frm_CCPAYMENTV2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Because TransId is cleared here, the next Load closes at once unless a new ID has been
        ' set.
        TransId = ""
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

    End Sub
End Class
