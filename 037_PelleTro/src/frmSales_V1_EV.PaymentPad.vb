' Weighing-scale entry and the on-screen payment pad for the sales form. An external scale process
' writes a status file and a weight file; readweight copies both into labels and restarts that
' process after repeated closed or timeout errors. Confirm turns the shown weight and unit price
' into a grid row and zeroes the weight file, while cancel resets the panel. The pad builds an
' amount in txtNumPad that cash, card and note buttons compare with the nett total before calling
' cmdTakePayment_Click with QuickPayment set. When IsMultiCurrency is False and
' DisableCashRegister is False, amounts are handled in pence, so both sides of every comparison
' are scaled by 100.
Option Explicit On

Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports VB = Microsoft.VisualBasic
Imports System.Media

Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the scale process's error file and weight file, then reprices the item. ClosedInc and
    ''' Timeoutinc persist between calls and count consecutive errors. Any exception is swallowed,
    ''' so a failed read leaves the labels as they were.
    ''' </summary>
    Private Sub readweight()
        Try

            Dim fln As String 'weight  file
            fln = "C:\obsatiaWeighScale\ObsatiaError.txt"

            LabelErrortext.Text = GetFileContents(fln, False)


            fln = "C:\obsatiaWeighScale\ObsatiaWeighScale.txt"

            lblWeightItemWeight.Text = GetFileContents(fln, False)
            ' The total is the unit price times the weight, rounded to 2 places, for example 2.40
            ' × 0.750 gives "1.80".
            lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)

            ' A success status clears both error counters, so only an unbroken run of errors
            ' triggers a restart.
            If InStr(LabelErrortext.Text, "OPOS_SUCCESS") > 0 Then ''clear error
                ClosedInc = 0
                Timeoutinc = 0
            End If

            If InStr(LabelErrortext.Text, "OPOS_E_CLOSED") > 0 Then
                ' The counter goes from 0 to 5 over five closed reports, so the sixth consecutive
                ' report restarts the scale process and resets the count.
                If ClosedInc >= 5 Then
                    LabelErrortext.Text = ""
                    CloseWeighingscaleprocess()
                    startweighingscaleapp()
                    ClosedInc = 0
                Else
                    ClosedInc = ClosedInc + 1
                End If
            End If

            If InStr(LabelErrortext.Text, "OPOS_E_TIMEOUT") > 0 Then
                ' Same pattern as the closed case with a higher threshold: the ninth consecutive
                ' timeout report restarts the process.
                If Timeoutinc >= 8 Then
                    LabelErrortext.Text = ""
                    CloseWeighingscaleprocess()
                    startweighingscaleapp()
                    Timeoutinc = 0
                Else
                    Timeoutinc = Timeoutinc + 1
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Adds the weighed product as a sales grid row, then closes the weighing panel through the
    ''' cancel handler. The product code comes from the description label's Tag, which
    ''' GetItemPriceDtls' caller must have set.
    ''' </summary>
    Private Sub AddWeightItemLine()
        'need to add the item 
        Dim weight As Decimal = getDecimalValue(lblWeightItemWeight.Text)

        Dim centralCode As String
        Dim tmpDescription As String
        Quantity = 1
        Dim newRowNum As Integer
        centralCode = lblWeightItemProductDescription.Tag
        tmpDescription = lblWeightItemProductDescription.Text

        ' A zero weight stops here with a prompt. A negative weight passes this check but fails
        ' the test below, so nothing is added and no message is shown.
        If getDecimalValue(weight) = 0 Then
            DialogScreen("Please check weight")
            txtProductCode.Text = ""

            txtProductCode.Focus()
            Exit Sub
        End If


        If Len(tmpDescription) > 0 And Len(centralCode) > 0 And getDecimalValue(weight) > 0 Then 'proceed to insert item
            Quantity = 1
            ' The row description records weight and price, for example "Apples (0.750kg @
            ' £2.40/kg)".
            tmpDescription = tmpDescription & " (" & lblWeightItemWeight.Text & "kg @ £" & lblWeightItemUnitPrice.Text & "/kg)"
            newRowNum = GetEmptyRowNumber()
            ' Builds a comma-separated literal row for FillGridAddFromRow. The price is formatted
            ' without digit grouping so a value like 1234.50 cannot add an extra comma to the
            ' list. The weight goes in the last position.
            str = "Select '" & FixQuotes(centralCode) & "','','WeightProduct','" & FixQuotes(tmpDescription) & "','Each','1'," & FormatNumber(getDecimalValue(lblWeightItemTotalPrice.Text), 2, , , TriState.False) & ",'','','','','','','',0,'','','',0," & getDecimalValue(weight) & ""
            FillGridAddFromRow(str, newRowNum, grdSales, False, "")

            RowNum = newRowNum

            Dim VATRate As Decimal = 0
            Dim dt As DataTable
            ' The VAT rate is taken from Product_Master. It stays 0 when the product has no row
            ' there, and it is stored in column 27 of the new row.
            dt = LoadDataTable("Select Vat_Percentage from Product_Master where Central_Product_Code='" & FixQuotes(centralCode) & "'")
            If dt.Rows.Count > 0 Then VATRate = getDecimalValue(dt.Rows(0).Item(0))
            dt.Dispose()
            grdSales.Item(RowNum, 27) = VATRate


            AddRow()
            ' Closing the panel here resets the labels and the weight file. This is why the
            ' confirm handler's own file reset normally finds nothing to do.
            cmdCancelWeighingScale_Click(Me, Nothing)

            txtProductCode.Focus()
        End If

    End Sub
    Private Sub cmdCancelWeighingScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelWeighingScale.Click
        ' Returns early when the panel is not active, so repeated calls are harmless.
        If weighingItems = False Then Exit Sub
        weighingItems = False
        grpWeighingScale.SendToBack()
        ResetWeightScaleControls()
        LoadOriginalCategories()
        sethotkeycolors(cmdHotKeys)
        Me.txtProductCode.Focus()
    End Sub
    Private Sub ResetWeightScaleControls()
        ' This must run before the labels are cleared. ClearWeightscaleFile only writes when the
        ' weight and description labels are still filled in.
        ClearWeightscaleFile()
        Me.lblWeightItemTotalPrice.Text = "0.00"
        Me.lblWeightItemUnitPrice.Text = "0.00"
        Me.lblWeightItemWeight.Text = "0.00"
        Me.LabelError.Text = ""
        Me.LabelErrortext.Text = ""
        Me.lblWeightItemProductDescription.Text = ""
        Me.lblWeightItemProductDescription.Tag = ""
    End Sub
    ''' <summary>
    ''' Loads the single-item price for the product and reprices the current weight. When no
    ''' matching undeleted row exists, the labels keep their previous values.
    ''' </summary>
    Private Sub GetItemPriceDtls(ByVal productcode As String) 'gets Item price details 
        Dim dt As DataTable
        dt = LoadDataTable("Select Price,centralProductcode from product_qty_pricelist where Number_of_items=1 and is_deleted='N' and centralproductcode='" & FixQuotes(productcode) & "'")
        If dt.Rows.Count > 0 Then
            ' Passing -1 uses the system's default number of decimal places rather than a fixed 2.
            Me.lblWeightItemUnitPrice.Text = FormatNumber(dt.Rows(0).Item(0), -1)
            Me.lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(Me.lblWeightItemUnitPrice.Text) * getDecimalValue(Me.lblWeightItemWeight.Text), 2)
        End If
        dt.Dispose()
    End Sub
    ''' <summary>
    ''' Overwrites the weight file with "0.000" so the next readweight does not show the previous
    ''' item's weight. It does this only when a weighed item is showing.
    ''' </summary>
    Private Sub ClearWeightscaleFile()

        Try
            If getDecimalValue(Me.lblWeightItemWeight.Text) > 0 And Me.lblWeightItemProductDescription.Text <> "" Then
                Dim f As String 'weight scale file
                f = "C:\obsatiaWeighScale\ObsatiaWeighScale.txt"
                Dim Fnum As System.IO.StreamWriter
                Fnum = New System.IO.StreamWriter(f, False)
                Fnum.WriteLine("0.000")
                Fnum.Close()
                Fnum.Dispose()
                Fnum = Nothing
            End If
            Me.txtProductCode.Focus()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Tries to add the weighed line, then zeroes the weight file if weight and description are
    ''' still showing. That is the case when the add was skipped or the panel was not reset.
    ''' </summary>
    Private Sub cmdConfirmWeighingScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirmWeighingScale.Click
        AddWeightItemLine()
        Try
            If getDecimalValue(Me.lblWeightItemWeight.Text) > 0 And Me.lblWeightItemProductDescription.Text <> "" Then
                Dim f As String 'weight scale file
                f = "C:\obsatiaWeighScale\ObsatiaWeighScale.txt"
                Dim Fnum As System.IO.StreamWriter
                Fnum = New System.IO.StreamWriter(f, False)
                Fnum.WriteLine("0.000")
                Fnum.Close()
                Fnum.Dispose()
                Fnum = Nothing
            End If
            Me.txtProductCode.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reprices using whatever weight and unit price the labels currently hold.
    ''' </summary>
    Private Sub cmdRecalculateWeighingScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecalculateWeighingScale.Click
        lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)

    End Sub

    ''' <summary>
    ''' Shows the selected row's physical stock when showStockOnSalesScreen is on. The product code
    ''' is taken from column 0 of that row.
    ''' </summary>
    Private Sub grdSales_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdSales.RowColChange

        ' Rows at or below 0 are skipped, so the first grid row never triggers a lookup.
        If grdSales.Row <= 0 Then Exit Sub

        Dim mvarPhysicalStock As Decimal
        Dim dt As DataTable

        If showStockOnSalesScreen = True Then


            ' Starts at 0 so an unknown product shows zero stock rather than the previous row's
            ' value.
            lblCurrentStock.Text = 0
            lblCurrentStock.Visible = True

            dt = LoadDataTable("Select isNull(physical_qty,0) as physicalqty from product_master where central_product_code='" & FixQuotes(grdSales.Item(grdSales.Row, 0)) & "'")
            If dt.Rows.Count > 0 Then
                mvarPhysicalStock = getDecimalValue(dt.Rows(0).Item(0))
                lblCurrentStock.Text = mvarPhysicalStock
            End If
            dt.Dispose()

        End If
    End Sub
    ''' <summary>
    ''' Lets the operator type a weight by hand through frmNumPad. The value comes back in
    ''' EnteredDiscount.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        Dim frmNum As New frmNumPad()

        frmNum.DisplayDiscountType = False
        frmNum.CallingForm = "Weight of the Product"
        frmNum.ShowDialog()
        If frmNum.ClickedClose = True Then

        Else
            ' A zero entry is treated as no entry and leaves the weight unchanged.
            If frmNum.EnteredDiscount = 0 Then Exit Sub
            WeightOverwritten = True
            If WeightInputinGms = "Yes" Then
                ' In grams mode the entry is converted to kilograms with 3 places, for example 750
                ' becomes "0.750".
                lblWeightItemWeight.Text = FormatNumber(frmNum.EnteredDiscount / 1000, 3)
            Else
                lblWeightItemWeight.Text = frmNum.EnteredDiscount

            End If
            lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)
            txtProductCode.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub txtProductCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProductCode.TextChanged

    End Sub

    Private Sub chkIsGiftCard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsGiftCard.CheckedChanged
        txtProductCode.Focus()

    End Sub

    Private Sub MiscCtrl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiscCtrl1.Load

    End Sub


    Private Sub cmdHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHide.Click

        PaymentscreenVisibility(False)

    End Sub
    ''' <summary>
    ''' Shows or hides the payment panel. cmdShowPayment is always set to the opposite visibility,
    ''' so the panel can be reopened.
    ''' </summary>
    Private Sub PaymentscreenVisibility(ByVal status As Boolean)
        Me.pnlPayment.Visible = status
        If status = False Then
            Me.pnlPayment.SendToBack()
            Me.cmdShowPayment.Visible = True
        Else
            Me.pnlPayment.BringToFront()
            Me.cmdShowPayment.Visible = False
        End If
        txtProductCode.Focus()
    End Sub
    Private Sub ActivatePaymentSreen()
        ' Opens the panel only when the HasPaymentOptionOnSalesScreen setting is exactly "Yes".
        If HasPaymentOptionOnSalesScreen = "Yes" Then PaymentscreenVisibility(True)
    End Sub

    Private Sub cmdShowPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowPayment.Click
        PaymentscreenVisibility(True)
    End Sub

    ''' <summary>
    ''' Handles both the Cash and Card buttons, told apart by control name. Card always fills the
    ''' pad with the exact value, replacing any typed amount. Cash does so only when the pad is
    ''' empty and FireExactValue_OnCash is "Yes".
    ''' </summary>
    Private Sub cmdCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCash.Click, cmdCard.Click
        Dim cmd As Button = CType(sender, Button)

        ' When Checkfor_HALO returns True, no payment is attempted.
        If Checkfor_HALO() = True Then txtProductCode.Focus() : Exit Sub

        If cmd.Name = "cmdCash" And FireExactValue_OnCash = "Yes" And getStringValue(txtNumPad.Text, True) = "" Then
            'did not enter an amount and pressed cash so fire exact value
            cmd.Enabled = False
            ClickedDenominationType = "Cash"
            cmdExactValue_Click(Me, e)
        End If

        If cmd.Name = "cmdCard" Then
            cmd.Enabled = False
            ClickedDenominationType = "Card"
            cmdExactValue_Click(Me, e)
        End If

        Dim productsNet As Decimal
        productsNet = getDecimalValue(lblProductsNett.Text)

        ' In cash-register mode the pad holds pence, so the nett total is scaled to match. For
        ' example, 12.34 becomes 1234, and the exact value fills the pad with "1234", so the
        ' amounts are equal.
        If IsMultiCurrency = False Then
            If DisableCashRegister = False Then
                'cash register
                productsNet = CDec(getDecimalValue(lblProductsNett.Text) * 100)
            End If
        End If

        ' A shortfall only shows a message. The OK result has no further effect, and the pad keeps
        ' its amount for correction.
        If getDecimalValue(txtNumPad.Text) < getDecimalValue(productsNet) Then
            Dim fm As New frmdialogForm

            fm.DIALOGINPUTS("Paid Total cannot be less than Order Total", True, "OK", False, "NO", False)
            fm.ShowDialog()

            If fm.ReturnedString = "OK" Then

            End If
            txtProductCode.Focus()

            Exit Sub
        End If
        cmd.Enabled = False 'asking for speed by disabling the above button click
        ' Any amount at or above the total is taken as a quick payment. The button stays disabled
        ' while cmdTakePayment_Click runs, so a second click cannot start another payment.
        If getDecimalValue(txtNumPad.Text) >= getDecimalValue(productsNet) Then 'its quick payment and suitable for card/cash

            If cmd.Name = "cmdCash" Then
                ClickedDenominationType = "Cash"
            ElseIf cmd.Name = "cmdCard" Then
                ClickedDenominationType = "Card"
            End If
            QuickPayment = True
            cmdTakePayment_Click(Me, e)
        End If
        cmd.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles the note buttons. The pad is set to the note value, not added to it, and a payment
    ''' is taken straight away if the note covers the total.
    ''' </summary>
    Private Sub cmdpound5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd50.Click, cmd20.Click, cmd10.Click, cmdpound5.Click
        Dim cmd As Button
        cmd = CType(sender, Button)

        Dim productsNet As Decimal
        productsNet = getDecimalValue(lblProductsNett.Text)

        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                ' Only the first "£" is removed before conversion, so "£20" becomes 20. In
                ' cash-register mode it becomes 2000 pence, and the total is scaled the same way.
                txtNumPad.Text = CDec(Replace(cmd.Text, "£", "", 1))
            Else
                'cash register
                txtNumPad.Text = CDec(Replace(cmd.Text, "£", "", 1)) * 100
                productsNet = getDecimalValue(lblProductsNett.Text) * 100
            End If
        Else
            txtNumPad.Text = CDec(Replace(cmd.Text, "£", "", 1))
        End If

        'cash button should be enabled once the below control is passed !!! we have enough cash
        If getDecimalValue(txtNumPad.Text) < getDecimalValue(productsNet) Then
            txtProductCode.Focus()
            Exit Sub
        End If
        cmd.Enabled = False
        ClickedDenominationType = "Cash"

        QuickPayment = True
        cmdTakePayment_Click(Me, e)

        cmd.Enabled = True
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Appends the button caption to the pad as text, so "00" adds two zeros at once.
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd00.Click, cmd6.Click, cmd0.Click, cmd8.Click, cmd7.Click, cmd3.Click, cmd1.Click, cmd5.Click, cmd2.Click, cmd9.Click, cmd4.Click
        Dim cmd As Button
        cmd = CType(sender, Button)

        txtNumPad.Text = txtNumPad.Text + Replace(cmd.Text, "£", "", 1)

        txtProductCode.Focus()
    End Sub

    Private Sub txtNumPad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumPad.KeyPress
        onlyNumbers(txtNumPad, e, False, True)
    End Sub

    Private Sub cmddot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddot.Click
        ' Allows only one decimal point in the pad.
        If InStr(txtNumPad.Text, ".") > 0 Then Exit Sub
        txtNumPad.Text = txtNumPad.Text + "."
        txtProductCode.Focus()

    End Sub

    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        txtNumPad.Text = ""
        txtProductCode.Focus()
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        ' The empty check is needed because Mid with a length of -1 would raise an exception.
        If Len(txtNumPad.Text) = 0 Then Exit Sub
        txtNumPad.Text = Mid(txtNumPad.Text, 1, Len(txtNumPad.Text) - 1)
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Copies the amount shown on the nearest-value button into the pad, in pence when in
    ''' cash-register mode.
    ''' </summary>
    Private Sub cmdNearestValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNearestValue.Click
        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = getDecimalValue(cmdNearestValue.Text)
            Else
                'cash register
                txtNumPad.Text = getDecimalValue(cmdNearestValue.Text) * 100
            End If
        Else 'for traditional multicurrency format
            txtNumPad.Text = getDecimalValue(cmdNearestValue.Text)
        End If
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Fills the pad with the exact amount from the button caption, without digit grouping. It uses
    ''' 2 places, or whole pence in cash-register mode, for example 12.34 becomes "1234".
    ''' </summary>
    Private Sub cmdExactValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExactValue.Click
        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text), 2, , , TriState.False)

            Else
                'cash register
                txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text) * 100, 0, , , TriState.False)
            End If
        Else 'for traditional multicurrency format
            txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text), 2, , , TriState.False)
        End If

        txtProductCode.Focus()
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub lblWeightItemUnitPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWeightItemUnitPrice.Click

    End Sub

    Private Sub lblWeightItemWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWeightItemWeight.Click

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    ''' <summary>
    ''' Reacts to the column 21 toggle, and only for rows where column 9 is non-zero and the
    ''' product's VAT rate is above 0.
    ''' </summary>
    Private Sub grdSales_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSales.AfterEdit
        If grdSales.Col = 21 Then
            If getDecimalValue(grdSales.Item(grdSales.Row, 9)) <> 0 Then

                Dim OrigPrice As Decimal
                Dim centralcode As String

                centralcode = grdSales.Item(grdSales.Row, 2)


                'get the vat percentage
                Dim dt As DataTable
                dt = LoadDataTable("Select Vat_Percentage from product_Master where Central_Product_Code='" & FixQuotes(getStringValue(grdSales.Item(grdSales.Row, 2), True)) & "'")
                If dt.Rows.Count > 0 Then
                    If getDecimalValue(dt.Rows(0).Item(0)) > 0 Then
                        ' When the toggle is set, the price in column 6 is saved to column 20 and
                        ' then reduced by its VAT share. At 20%, 12.00 gives 12.00/1.2 = 10.00, a
                        ' VAT share of 2.00, and a new price of 10.00.
                        If grdSales.Item(grdSales.Row, 21) = True And getDecimalValue(grdSales.Item(grdSales.Row, 6)) > 0 Then
                            grdSales.Item(grdSales.Row, 20) = grdSales.Item(grdSales.Row, 6)
                            OrigPrice = getDecimalValue(grdSales.Item(grdSales.Row, 6)) - FormatNumber(getDecimalValue(grdSales.Item(grdSales.Row, 6)) / (1 + (dt.Rows(0).Item(0) / 100)), 2)
                            grdSales.Item(grdSales.Row, 6) = grdSales.Item(grdSales.Row, 6) - OrigPrice
                        Else
                            ' When the toggle is cleared, the price saved in column 20 is restored
                            ' to column 6.
                            grdSales.Item(grdSales.Row, 6) = grdSales.Item(grdSales.Row, 20)
                        End If

                        ' Writes back the product code read before the edit, then refreshes the
                        ' grid, the totals and the line display in that order.
                        grdSales.Item(grdSales.Row, 2) = centralcode

                        RefreshGrid()
                        FillTotals(False)
                        LineDisplay(grdSales.Row)
                        txtProductCode.Focus()

                    End If
                End If
                dt.Dispose()

            End If

        End If

    End Sub

    Private Sub frmSales_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' Maps function keys and Escape to the same handlers as their buttons. The key arguments are
    ''' passed on as plain event arguments.
    ''' </summary>
    Private Sub frmSales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            cmdqty_Click(Me, e)
        ElseIf e.KeyCode = Keys.F10 Then
            cmdAdmin_Click(Me, e)
        ElseIf e.KeyCode = Keys.F6 Then
            cmdSearchProducts_Click(Me, e)
        ElseIf e.KeyCode = Keys.F1 Then
            btnWeightProducts_Click(Me, e)
        ElseIf e.KeyCode = Keys.F4 Then
            cmdDeleteItem_Click(Me, e)
        ElseIf e.KeyCode = Keys.F5 Then
            Button3_Click(Me, e)
        ElseIf e.KeyCode = Keys.F2 Then
            Button5_Click(Me, e)
        ElseIf e.KeyCode = Keys.F12 Then
            cmdTakePayment_Click(Me, e)
        ElseIf e.KeyCode = Keys.F7 Then
            cmdCustomer_Click(Me, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdNewSales_Click(Me, e)


        End If
    End Sub

    Private Sub txtNumPad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumPad.TextChanged

    End Sub


    ''' <summary>
    ''' Panel4 and Panel5 share one area, so each button brings its own panel to the front and sends
    ''' the other one back.
    ''' </summary>
    Private Sub cmdProductsmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProductsmenu.Click
        Panel4.BringToFront()
        Panel5.SendToBack()
        txtProductCode.Focus()
    End Sub


    Private Sub cmdUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsers.Click
        Panel5.BringToFront()
        Panel4.SendToBack()
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Switches the active user to the one stored in the button's Tag and Text. If the grid has
    ''' more than one row, the current sale is put on hold first.
    ''' </summary>
    Private Sub cmdUser1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser1.Click, cmdUser2.Click, cmdUser3.Click, cmduser4.Click, cmduser5.Click, cmdUser6.Click
        Dim cmdU As Button

        cmdU = CType(sender, Button)
        gUserID = cmdU.Tag
        gUserName = cmdU.Text
        lblUser.Text = gUserName

        If grdSales.Rows.Count > 1 Then
            cmdHoldSales_Click(Me, e)
        End If
        txtProductCode.Focus()

    End Sub

    Private Sub grdSales_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSales.CellChanged

    End Sub

    Private Sub grdSales_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdSales.DoubleClick

    End Sub

    Private Sub lblProductsNett_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblProductsNett.Disposed

    End Sub
End Class
