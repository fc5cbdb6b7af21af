''' <summary>
''' Collects a money amount on a touch keypad and converts it between the local amount and a chosen
''' foreign currency before payment. The caller sets the public fields and shows the form. After it
''' closes, the caller reads EnteredDiscount, PaidTotal, ExchangeRate, CurrencyType and
''' ClickedClose. Three text boxes share one recalculation routine, and each passes its own mode
''' string: the discount box, the paid amount box and the rate box. CtrlDisplayAt is updated
''' whenever a box gets focus, and it decides which box and mode the keypad buttons use. The
''' currency list and its rates are read from the ExchangeRates table.
''' </summary>
Public Class frmNumPad_CurrencyPayment
    Inherits frmNumPad1
    ''' <summary>
    ''' Shown in both captions when non-empty. The value "Delivery Charges" also lifts the rule that
    ''' an amount discount may not exceed SalesUnitPrice.
    ''' </summary>
    Public CallingForm As String
    Public EnteredDiscount As Decimal
    Public EnteredDiscount1 As String
    ''' <summary>
    ''' Holds "" when no discount type is shown, "%" for a percentage and "£" for a fixed amount,
    ''' and cmdOK checks against 100 or SalesUnitPrice to match.
    ''' </summary>
    Public DiscType As String
    Public SalesUnitPrice As Decimal
    Public DisplayDiscountType As Boolean
    ''' <summary>
    ''' Set only by the close button, so the caller can tell a cancel from an OK that closed the
    ''' form.
    ''' </summary>
    Public ClickedClose As Boolean
    Public PassWordChar As Boolean
    Public allowPercentage As Boolean
    ''' <summary>
    ''' Digits allowed after the dot on the keypad; any value of 2 or less gives 2.
    ''' </summary>
    Public NumberOfDigits As Integer
    ''' <summary>
    ''' Written by cmdOK together with ExchangeRate and PaidTotal, and only when a paid amount is
    ''' present.
    ''' </summary>
    Public CurrencyType As String
    Public ExchangeRate As Decimal
    Public PaidTotal As Decimal
    Private Sub frmNumPad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        FillCombo(cmbExchangeRate, "Select CurrencyDisplay from ExchangeRates Order by CurrencyDisplay")

        If CallingForm <> "" Then
            lblCaption.Text = CallingForm

            lblNumPadCaption.Text = UCase(CallingForm)
        End If
        If Not DisplayDiscountType Then
            DiscType = ""
            lblAmt.Visible = False
            lblPerc.Visible = False
        Else
            DiscType = "%"
            lblAmt.Visible = False
            lblPerc.Visible = True
        End If
        ' A positive price prefills the amount, but allowPercentage below clears it again.
        If SalesUnitPrice > 0 Then
            txtDiscount.Text = SalesUnitPrice
        End If
        If allowPercentage = True Then
            lblPerc.Visible = True
            txtDiscount.Text = ""
        End If
        If PassWordChar = True Then
            txtDiscount.PasswordChar = "*"
        End If
        ' For example, NumberOfDigits 4 keeps 4, while 0 or 1 becomes 2.
        If NumberOfDigits > 2 Then
            NoOfDigitsAfterDot = NumberOfDigits
        Else
            NoOfDigitsAfterDot = 2
        End If
        ' The keypad starts on the discount box. The recalculation with rate 0 then copies the
        ' amount into the paid and total boxes, but only if both amount boxes already hold text.
        CtrlDisplayAt = txtDiscount
        UpdateExchangeRate(0, "CaluculateExternalCurrency")
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' When discount types are shown, this button switches to fixed amount mode; otherwise it
        ' changes nothing here.
        If DisplayDiscountType Then
            lblAmt.Visible = True
            lblPerc.Visible = False
            DiscType = "£"
        End If

    End Sub

    Private Sub cmdPerc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPerc.Click
        If DisplayDiscountType Then
            lblAmt.Visible = False
            lblPerc.Visible = True
            DiscType = "%"
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ClickedClose = True
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try

            ' An empty amount leaves the form open without any message.
            If Trim(txtDiscount.Text) = "" Then
                Exit Sub
            End If
            If DiscType = "%" And CDbl(txtDiscount.Text) > 100 Then
                MsgBox("Discount Percentage cannot be greater than 100", MsgBoxStyle.Information, NorteZa.AppTitle)
                txtDiscount.Focus()
                Exit Sub
            End If
            ' Delivery charges may exceed the sales unit price, so only other callers get that
            ' limit.
            If CallingForm <> "Delivery Charges" Then
                If DiscType = "£" And CDbl(txtDiscount.Text) > SalesUnitPrice Then
                    MsgBox("Discount Amount cannot be greater than Price for which discount is defined", MsgBoxStyle.Information, NorteZa.AppTitle)
                    txtDiscount.Focus()
                    Exit Sub
                End If
            End If
            If Len(Trim(txtDiscount.Text)) > 0 Then
                EnteredDiscount1 = txtDiscount.Text
                EnteredDiscount = txtDiscount.Text
            End If

            ' The form closes only when a paid amount is present; otherwise the discount values
            ' are stored and the form stays open. If a box text fails to convert, the Catch shows
            ' the error as a message.
            If Len(Trim(txtPaidAmount.Text)) > 0 Then
                EnteredDiscount1 = txtDiscount.Text
                EnteredDiscount = txtDiscount.Text
                PaidTotal = txtPaidAmount.Text
                ExchangeRate = txtExchangeRate.Text
                CurrencyType = cmbExchangeRate.Text
                Me.Close()
            End If

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, NorteZa.AppTitle)
        End Try

    End Sub

    Private Sub cmdDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDot.Click
        ' A second dot is refused, and a dot on an empty box becomes "0.".
        If InStr(CtrlDisplayAt.Text, ".") > 0 Then Exit Sub
        CtrlDisplayAt.Text = IIf(Len(CtrlDisplayAt.Text) = 0, "0", CtrlDisplayAt.Text) & "."

        ' Each box recalculates in its own mode. The rate box keeps its text, the paid box drives
        ' the local amount, and the discount box drives the paid amount.
        Select Case CtrlDisplayAt.Name
            Case "txtExchangeRate"

                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePoundExternalCurrency")
            Case "txtPaidAmount"
                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePound")
            Case "txtDiscount"
                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculateExternalCurrency")
        End Select

    End Sub

    Private Sub cmd00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd00.Click
        If CheckLength(CtrlDisplayAt.Text, 2) = False Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "00"
        Select Case CtrlDisplayAt.Name
            Case "txtExchangeRate"

                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePoundExternalCurrency")
            Case "txtPaidAmount"
                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePound")
            Case "txtDiscount"
                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculateExternalCurrency")
        End Select

    End Sub

    ''' <summary>
    ''' Serves both amount boxes, filtering their keys through onlyNumbers.
    ''' </summary>
    Private Sub txtDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiscount.KeyPress, txtPaidAmount.KeyPress
        Dim tb As TextBox
        tb = CType(sender, TextBox)
        onlyNumbers(tb, e, False, True)

    End Sub

    Private Sub frmNumPad_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Focus here also sets CtrlDisplayAt through the GotFocus handler, so the keypad goes back
        ' to the discount box each time the form is activated.
        Me.txtDiscount.Focus()
    End Sub

    Private Sub cmbExchangeRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExchangeRate.SelectedIndexChanged
        If Len(cmbExchangeRate.Text) > 0 Then
            Dim RsEmp As New ADODB.Recordset
            ' The text passes through FixQuotes before it is built into the query. If no row
            ' matches, the boxes are left unchanged.
            RsEmp = FetchRs("Select ExchangeRate from ExchangeRates where CurrencyDisplay='" & FixQuotes(cmbExchangeRate.Text) & "'")
            If Not RsEmp.EOF Then
                UpdateExchangeRate(RsEmp.Fields(0).Value, "CaluculateExternalCurrency")
            End If
            RsEmp.Close()
        Else
            ' Clearing the currency falls back to rate 0, which copies the amount unchanged.
            UpdateExchangeRate(0, "CaluculateExternalCurrency")
        End If
    End Sub

    ''' <summary>
    ''' Both amount boxes must hold text, or nothing changes. A rate of 0 in any mode except the
    ''' rate-edit one shows 0.0000 and copies the discount into the paid and total boxes.
    ''' </summary>
    Private Sub UpdateExchangeRate(ByVal ExchangeRate As Decimal, ByVal EnteredValue As String)
        If Len(txtDiscount.Text) = 0 Then Exit Sub
        If Len(txtPaidAmount.Text) = 0 Then Exit Sub
        If ExchangeRate = 0 And EnteredValue <> "CaluculatePoundExternalCurrency" Then
            txtExchangeRate.Text = "0.0000"
            txtExchangeTotal.Text = txtDiscount.Text
            txtPaidAmount.Text = txtDiscount.Text
            Exit Sub
        End If
        ' Converts the discount into the foreign amount. For example, a discount of 10 at rate
        ' 1.25 gives 8.00 in both the total and paid boxes.
        If EnteredValue = "CaluculateExternalCurrency" Then
            txtExchangeRate.Text = Format(ExchangeRate, "0.0000")
            txtExchangeTotal.Text = Format(CDbl(txtDiscount.Text) / ExchangeRate, "0.00")
            txtPaidAmount.Text = Format(CDbl(txtDiscount.Text) / ExchangeRate, "0.00")
        End If

        ' Converts the paid amount into the local amount. For example, paid 8 at rate 1.25 gives a
        ' discount of 10.00, and the total box takes the paid text as typed.
        If EnteredValue = "CaluculatePound" Then
            txtExchangeRate.Text = Format(ExchangeRate, "0.0000")
            txtExchangeTotal.Text = txtPaidAmount.Text
            txtDiscount.Text = Format(CDbl(txtPaidAmount.Text) * ExchangeRate, "0.00")
        End If
        ' Used while the rate itself is typed, so the rate box is not rewritten during typing. A
        ' rate of 0, such as from an empty box, is treated as 1 so the division cannot be by zero.
        If EnteredValue = "CaluculatePoundExternalCurrency" Then
            If ExchangeRate = 0 Then
                ExchangeRate = 1
            End If
            txtExchangeTotal.Text = Format(CDbl(txtDiscount.Text) / ExchangeRate, "0.00")
            txtPaidAmount.Text = Format(CDbl(txtDiscount.Text) / ExchangeRate, "0.00")
        End If

    End Sub

    Private Sub txtExchangeRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExchangeRate.KeyPress
        ' Typing a rate is blocked until a currency is chosen.
        If cmbExchangeRate.Text = "" Then
            MsgBox("Please select the Currency Type before editing the exchange rate", MsgBoxStyle.Information, NorteZa.AppTitle)
            e.Handled = True
        Else
            ' Only digits, backspace and one dot after a digit go in, so the KeyUp conversion
            ' cannot fail.
            If Not (e.KeyChar Like "[0-9]" Or e.KeyChar = ChrW(8) Or (e.KeyChar = "." And InStr(txtExchangeRate.Text, ".") = 0 And Len(txtExchangeRate.Text) > 0)) Then e.Handled = True
            ' After the character test, CheckLength with 4 can also refuse the key.
            If CheckLength(txtExchangeRate.Text, 4) = False Then e.Handled = True

        End If
    End Sub

    ''' <summary>
    ''' All three boxes share this handler, so whichever box has focus receives keypad input and
    ''' picks the recalculation mode.
    ''' </summary>
    Private Sub txtExchangeRate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExchangeRate.GotFocus, txtPaidAmount.GotFocus, txtDiscount.GotFocus
        Dim tb As TextBox
        tb = CType(sender, TextBox)
        CtrlDisplayAt = tb
    End Sub

    Private Sub txtDiscount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiscount.KeyUp
        ' An empty rate box counts as 0.
        UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculateExternalCurrency")
    End Sub

    Private Sub txtPaidAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPaidAmount.KeyUp
        UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePound")
    End Sub

    Private Sub txtExchangeRate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExchangeRate.KeyUp
        UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePoundExternalCurrency")
    End Sub

    ''' <summary>
    ''' These buttons only recalculate here, for the box that has focus; this handler does not
    ''' change that box's text.
    ''' </summary>
    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click, cmd2.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click, cmd0.Click, cmdBkp.Click, cmdclear.Click
        Select Case CtrlDisplayAt.Name
            Case "txtExchangeRate"
                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePoundExternalCurrency")
            Case "txtPaidAmount"
                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculatePound")
            Case "txtDiscount"
                UpdateExchangeRate(IIf(Len(txtExchangeRate.Text) = 0, 0, txtExchangeRate.Text), "CaluculateExternalCurrency")
        End Select

    End Sub
End Class
