' Drives weighed-item entry and the quick payment keypad on the sales form. The scale's status and
' weight are read from two text files into labels, and failure codes in the status are counted so
' the scale process is restarted after repeated errors. A weighed item becomes a grid row built
' from a literal select list. The keypad builds an amount in txtNumPad, and that amount is
' compared with the net total, which is scaled by 100 in single-currency register mode. Shared
' flags such as weighingItems, ClickedDenominationType and QuickPayment are set before the payment
' and weighing handlers run.
Imports System.IO.Ports
Imports PelleTro.genCode128
Imports System.IO

Partial Public Class frmSales_V1
    Inherits System.Windows.Forms.Form

#Region "keycode"


    ''' <summary>
    ''' Each call reloads the status text and the weight, then recomputes total price as unit price
    ''' times weight, so 2.00 per kg at 1.250 kg shows 2.50. Any exception ends the call early
    ''' without a message, so the labels keep whatever had already been written.
    ''' </summary>
    Private Sub readweight()
        Try
            Dim LabelErrorFilePath As String = "C:\obsatiaWeighScale\ObsatiaError.txt"
            LabelErrortext.Text = GetFileContents(LabelErrorFilePath, False)

            Dim FilePath As String = "C:\obsatiaWeighScale\ObsatiaWeighScale.txt"
            lblWeightItemWeight.Text = GetFileContents(FilePath, True)
            lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)

            ' A success status clears both counters, so only consecutive failing reads count
            ' toward a restart.
            If InStr(LabelErrortext.Text, "OPOS_SUCCESS") > 0 Then
                ClosedInc = 0
                Timeoutinc = 0
            End If

            If InStr(LabelErrortext.Text, "OPOS_E_CLOSED") > 0 Then
                ' Five failing reads raise the counter to 5, and the sixth closed read restarts
                ' the scale process. Clearing the status text afterwards also stops the timeout
                ' check below from matching the same text.
                If ClosedInc < 5 Then
                    ClosedInc = ClosedInc + 1
                Else
                    CloseWeighingscaleprocess()
                    startweighingscaleapp()
                    LabelErrortext.Text = ""
                    ClosedInc = 0
                End If
            End If
            If InStr(LabelErrortext.Text, "OPOS_E_TIMEOUT") > 0 Then
                ' Timeouts get a longer allowance: eight reads raise the counter, and the ninth
                ' consecutive timeout restarts the scale process.
                If Timeoutinc < 8 Then
                    Timeoutinc = Timeoutinc + 1
                Else
                    CloseWeighingscaleprocess()
                    startweighingscaleapp()
                    LabelErrortext.Text = ""
                    Timeoutinc = 0
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The product code comes from the description label's Tag and the weight from the weight
    ''' label. A zero weight shows a dialog, clears the code box and stops. A line is added only
    ''' when the description, the code and a positive weight are all present.
    ''' </summary>
    Private Sub AddWeightItemLine()
        Dim weight As Decimal = getDecimalValue(lblWeightItemWeight.Text)
        Quantity = 1
        Dim CentralProductCode As String = lblWeightItemProductDescription.Tag
        Dim ProductDescription As String = lblWeightItemProductDescription.Text
        Dim RowNumber As Integer

        If getDecimalValue(weight) = 0 Then
            DialogScreen("Please check weight")
            txtProductCode.Text = ""
            txtProductCode.Focus()
            Exit Sub
        End If


        If Len(ProductDescription) > 0 And Len(CentralProductCode) > 0 And getDecimalValue(weight) > 0 Then
            Quantity = 1
            ' For example "Apples" becomes "Apples (1.250kg @ £2.00/kg)", built from the label
            ' texts as shown.
            ProductDescription = ProductDescription & " (" & lblWeightItemWeight.Text & "kg @ " & ChrW(163) & lblWeightItemUnitPrice.Text & "/kg)"

            RowNumber = GetEmptyRowNumber()

            ' The select returns one row of literal values whose positions form the grid row:
            ' code, blank, type WeightProduct, description, unit Each, quantity 1, line total,
            ' then fillers and the weight last. Group digits are turned off so a total of 1234.50
            ' stays one value and does not become "1,234.50", which would split into two columns.
            str = "Select '" & FixQuotes(CentralProductCode) & "','','WeightProduct','" & FixQuotes(ProductDescription) & "','Each','1'," & FormatNumber(getDecimalValue(lblWeightItemTotalPrice.Text), 2, , , TriState.False) & ",'','','','','','','',0,'','','',0," & getDecimalValue(weight)
            FillGridAddFromRow(str, RowNumber, grdSales, False, "")
            RowNum = RowNumber
            AddRow()
            ' Closing through the cancel handler resets the panel and the scale file, but only
            ' while weighingItems is still set.
            cmdCancelWeighingScale_Click(Me, Nothing)
            txtProductCode.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Weighing mode is left only once; the flag guard makes repeat calls do nothing. The panel is
    ''' hidden, the controls reset, and the category and hotkey display restored.
    ''' </summary>
    Private Sub cmdCancelWeighingScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelWeighingScale.Click

        If weighingItems = False Then Exit Sub

        weighingItems = False
        grpWeighingScale.SendToBack()
        ResetWeightScaleControls()
        LoadOriginalCategories()
        sethotkeycolors(cmdHotKeys)
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' ClearWeightscaleFile must run before the labels are zeroed, because it only overwrites the
    ''' file while the weight label is positive and a description is shown. Zeroing first would
    ''' leave the old weight in the file for the next read.
    ''' </summary>
    Private Sub ResetWeightScaleControls()
        ClearWeightscaleFile()

        lblWeightItemTotalPrice.Text = "0.00"
        lblWeightItemUnitPrice.Text = "0.00"
        lblWeightItemWeight.Text = "0.00"
        LabelError.Text = ""
        LabelErrortext.Text = ""
        lblWeightItemProductDescription.Text = ""
        lblWeightItemProductDescription.Tag = ""

    End Sub

    ''' <summary>
    ''' Only the single-item price row that is not deleted is used, and the first match supplies the
    ''' unit price. A digit count of -1 formats with the default number of decimals. With no match
    ''' the labels are left unchanged.
    ''' </summary>
    Private Sub GetItemPriceDtls(ByVal productcode As String)

        Dim rs As DataTable
        rs = LoadDataTable("Select Price,centralProductcode from product_qty_pricelist where Number_of_items=1 and is_deleted='N' and centralproductcode='" & FixQuotes(productcode) & "'")

        If rs.Rows.Count > 0 Then

            lblWeightItemUnitPrice.Text = FormatNumber(rs.Rows(0)(0), -1)
            lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)
        End If
        rs.Dispose()
    End Sub

    ''' <summary>
    ''' Writing 0.000 over the weight file makes the next read show zero instead of the previous
    ''' item's weight. This happens only when a positive weight and a product are loaded.
    ''' </summary>
    Private Sub ClearWeightscaleFile()
        Try
            If getDecimalValue(lblWeightItemWeight.Text) > 0 And lblWeightItemProductDescription.Text <> "" Then
                Dim sFile As String = "C:\obsatiaWeighScale\ObsatiaWeighScale.txt"
                Dim sWriter As New IO.StreamWriter(sFile, False)
                sWriter.WriteLine("0.000")
                sWriter.Close()
                sWriter.Dispose()
                sWriter = Nothing
            End If
            txtProductCode.Focus()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' The file is reset after every confirm, even when the item was refused for zero weight.
    ''' </summary>
    Private Sub cmdConfirmWeighingScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirmWeighingScale.Click
        AddWeightItemLine()

        Try

            Dim sFile As String = "C:\obsatiaWeighScale\ObsatiaWeighScale.txt"
            Dim sWriter As New IO.StreamWriter(sFile, False)
            sWriter.WriteLine("0.000")
            sWriter.Close()
            sWriter.Dispose()
            sWriter = Nothing
            txtProductCode.Focus()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the total from the current label texts, for example after the weight or price was
    ''' changed by hand.
    ''' </summary>
    Private Sub cmdRecalculateWeighingScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecalculateWeighingScale.Click
        lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)
    End Sub

    ''' <summary>
    ''' Row 0 is skipped. The stock label is set to 0 first, so a code with no product_master row
    ''' still shows 0 rather than the previous row's stock. The product code is read from column 0.
    ''' </summary>
    Private Sub grdSales_RowColChange(ByVal sender As Object, ByVal e As EventArgs) Handles grdSales.RowColChange
        'Show stock level on every row change
        If grdSales.Row > 0 Then
            Dim rs As DataTable
            If showStockOnSalesScreen = True Then
                lblCurrentStock.Text = 0
                lblCurrentStock.Visible = True
                rs = LoadDataTable("Select isNull(physical_qty,0) as physicalqty from product_master where central_product_code='" & FixQuotes(grdSales(grdSales.Row, 0)) & "'")
                If rs.Rows.Count > 0 Then lblCurrentStock.Text = getDecimalValue(rs.Rows(0)(0))
                rs.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Manual weight entry through the numeric pad. Closing the pad or entering 0 changes nothing.
    ''' Otherwise WeightOverwritten is set. In gram mode 1250 becomes 1.250 kg; in any other mode
    ''' the entry is taken as kilograms as typed. The total is then recomputed.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        Dim newFrm As New frmNumPad
        newFrm.DisplayDiscountType = False
        newFrm.CallingForm = "Weight of the Product"
        newFrm.ShowDialog()
        If newFrm.ClickedClose = True Then Return
        If newFrm.EnteredDiscount = 0 Then Exit Sub

        WeightOverwritten = True


        If WeightInputinGms = "Yes" Then

            lblWeightItemWeight.Text = FormatNumber(newFrm.EnteredDiscount / 1000, 3)
        Else
            lblWeightItemWeight.Text = (newFrm.EnteredDiscount)
        End If
        lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)
        txtProductCode.Focus()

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
    ''' The payment panel and its show button are kept opposite: one is visible while the other is
    ''' hidden.
    ''' </summary>
    Private Sub PaymentscreenVisibility(ByVal status As Boolean)

        pnlPayment.Visible = status

        If status = False Then
            pnlPayment.SendToBack()
            cmdShowPayment.Visible = True
        Else
            pnlPayment.BringToFront()
            cmdShowPayment.Visible = False
        End If
        txtProductCode.Focus()
    End Sub
    ''' <summary>
    ''' Opens the payment panel only when the setting is exactly "Yes".
    ''' </summary>
    Private Sub ActivatePaymentSreen()

        If HasPaymentOptionOnSalesScreen = "Yes" Then PaymentscreenVisibility(True)
    End Sub
    Private Sub cmdShowPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowPayment.Click
        PaymentscreenVisibility(True)
    End Sub


#End Region
    ''' <summary>
    ''' Shared by the Cash and Card buttons and told apart by button name. A HALO check that returns
    ''' True stops payment. Card always fills the exact value. Cash fills it only when that setting
    ''' is on and the pad is empty.
    ''' </summary>
    Private Sub cmdCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCash.Click, cmdCard.Click
        Dim btn As Button = sender

        If Checkfor_HALO() = True Then
            txtProductCode.Focus()
            Exit Sub
        End If

        If btn.Name = "cmdCash" And FireExactValue_OnCash = "Yes" And getStringValue(txtNumPad.Text, True) = "" Then
            btn.Enabled = False
            ClickedDenominationType = "Cash"
            cmdExactValue_Click(Me, e)
        End If

        If btn.Name = "cmdCard" Then
            btn.Enabled = False
            ClickedDenominationType = "Card"
            cmdExactValue_Click(Me, e)
        End If

        ' In single-currency register mode the pad holds whole minor units, so a net total of
        ' 12.34 needs at least 1234 in the pad.
        Dim tenderedval As Decimal = getDecimalValue(lblProductsNett.Text)

        If IsMultiCurrency = False Then
            If DisableCashRegister = False Then
                tenderedval = getDecimalValue(lblProductsNett.Text) * 100
            End If
        End If


        ' An amount below the total shows a dialog and stops without taking payment.
        If getDecimalValue(txtNumPad.Text) < getDecimalValue(tenderedval) Then

            Dim frmqst As New frmdialogForm
            frmqst.DIALOGINPUTS("Paid Total cannot be less than Order Total", True, "OK", False, "NO", False)
            frmqst.ShowDialog()
            If frmqst.ReturnedString = "OK" Then

            End If
            txtProductCode.Focus()
            Exit Sub
        End If

        ' The button is disabled while payment runs so a second press cannot start another
        ' payment, and it is enabled again afterwards.
        btn.Enabled = False
        If getDecimalValue(txtNumPad.Text) >= getDecimalValue(tenderedval) Then
            If btn.Name = "cmdCash" Then ClickedDenominationType = "Cash"
            If btn.Name = "cmdCard" Then ClickedDenominationType = "Card"
            QuickPayment = True
            cmdTakePayment_Click(Me, e)
        End If
        btn.Enabled = True

    End Sub

    ''' <summary>
    ''' Serves all four note buttons. The pound sign is stripped from the caption, so "£20" puts 20
    ''' in the pad, or 2000 in register mode. Payment is taken as cash only when the note covers the
    ''' total; otherwise the amount stays in the pad.
    ''' </summary>
    Private Sub cmdpound5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdpound5.Click, cmd10.Click, cmd20.Click, cmd50.Click
        Dim btn As Button = sender

        Dim tenderedval As Decimal = getDecimalValue(lblProductsNett.Text)

        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = CDec(Replace(btn.Text, ChrW(163), ""))
            Else
                txtNumPad.Text = CDec(Replace(btn.Text, ChrW(163), "")) * 100
                tenderedval = getDecimalValue(lblProductsNett.Text) * 100
            End If
        Else
            txtNumPad.Text = CDec(Replace(btn.Text, ChrW(163), ""))
        End If

        If getDecimalValue(txtNumPad.Text) >= getDecimalValue(tenderedval) Then
            btn.Enabled = False
            ClickedDenominationType = "Cash"
            QuickPayment = True

            cmdTakePayment_Click(Me, e)
            btn.Enabled = True
        End If
        txtProductCode.Focus()

    End Sub

    ''' <summary>
    ''' Digits are appended as text, so in register mode "12" followed by "00" gives 1200, which is
    ''' 12.00.
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click, cmd2.Click, cmd0.Click, cmd3.Click, cmd4.Click, cmd5.Click, cmd6.Click, cmd7.Click, cmd8.Click, cmd9.Click, cmd00.Click
        Dim btn As Button = sender
        txtNumPad.Text = txtNumPad.Text & Replace(btn.Text, ChrW(163), "")
        txtProductCode.Focus()
    End Sub
    Private Sub txtNumPad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumPad.KeyPress
        onlyNumbers(Me.txtNumPad, e, False, True)
    End Sub
    ''' <summary>
    ''' Allows only one decimal point in the pad.
    ''' </summary>
    Private Sub cmddot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddot.Click
        If InStr(txtNumPad.Text, ".") > 0 Then Exit Sub
        txtNumPad.Text = txtNumPad.Text & "."
        txtProductCode.Focus()
    End Sub
    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        txtNumPad.Text = ""
        txtProductCode.Focus()
    End Sub
    ''' <summary>
    ''' Removes the last character. An empty pad is left as it is.
    ''' </summary>
    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If Len(txtNumPad.Text) = 0 Then Exit Sub
        txtNumPad.Text = Mid(txtNumPad.Text, 1, Len(txtNumPad.Text) - 1)
        txtProductCode.Focus()
    End Sub
    ''' <summary>
    ''' Fills the pad from the nearest-value caption using the same scaling as the note buttons, but
    ''' does not take payment.
    ''' </summary>
    Private Sub cmdNearestValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNearestValue.Click
        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = getDecimalValue(cmdNearestValue.Text)
            Else
                txtNumPad.Text = getDecimalValue(cmdNearestValue.Text) * 100
            End If
        Else
            txtNumPad.Text = getDecimalValue(cmdNearestValue.Text)
        End If

        txtProductCode.Focus()
    End Sub
    ''' <summary>
    ''' In register mode the exact value is scaled to whole units with no decimals, so 12.34 becomes
    ''' "1234". Otherwise two decimals without grouping are used, for example "1234.50".
    ''' </summary>
    Private Sub cmdExactValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExactValue.Click
        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text), 2, , , TriState.False)
            Else
                txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text) * 100, 0, , , TriState.False)
            End If
        Else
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
    ''' Column 21 is the tax tick box, and it acts only when column 9 is non-zero. Ticking saves the
    ''' price from column 6 into column 20 and removes inclusive VAT: 12.00 at 20% gives 12.00/1.2 =
    ''' 10.00, so tax is 2.00 and the price becomes 10.00. Unticking restores column 6 from column
    ''' 20. Products with no VAT rate are left alone.
    ''' </summary>
    Private Sub grdSales_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSales.AfterEdit
        'TAX
        If grdSales.Col = 21 Then  'Tax checkbox
            If getDecimalValue(grdSales.Item(grdSales.Row, 9)) <> 0 Then

                Dim CentralProductCode As String = grdSales(grdSales.Row, 2)

                Dim rs As DataTable
                rs = LoadDataTable("Select Vat_Percentage from product_Master where Central_Product_Code='" & FixQuotes(getStringValue(grdSales(grdSales.Row, 2), True)) & "'")

                If rs.Rows.Count > 0 Then
                    If getDecimalValue(rs.Rows(0)(0)) > 0 Then
                        If grdSales(grdSales.Row, 21) = True And getDecimalValue(grdSales.Item(grdSales.Row, 6)) > 0 Then
                            'load the original value 
                            grdSales(grdSales.Row, 20) = grdSales(grdSales.Row, 6)

                            Dim tax As Decimal = CDbl(getDecimalValue(grdSales.Item(grdSales.Row, 6))) - FormatNumber(getDecimalValue(grdSales.Item(grdSales.Row, 6)) / (1 + (rs.Rows(0)(0) / 100)), 2)
                            grdSales(grdSales.Row, 6) = grdSales.Item(grdSales.Row, 6) - tax
                        Else
                            'load the original value 
                            grdSales(grdSales.Row, 6) = grdSales(grdSales.Row, 20)
                        End If
                        grdSales(grdSales.Row, 2) = CentralProductCode
                        ' Totals and the line display are refreshed after the price change so they
                        ' match the edited row.
                        RefreshGrid()
                        FillTotals(False)
                        LineDisplay(grdSales.Row)
                        txtProductCode.Focus()
                    End If
                End If
                rs.Dispose()
            End If
        End If
    End Sub

    Private Sub frmSales_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    ''' <summary>
    ''' Function keys and Escape call the same handlers as the on-screen buttons, passing the key
    ''' event as the event argument.
    ''' </summary>
    Private Sub frmSales_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F11 Then
            cmdqty_Click(Me, e)
        ElseIf e.KeyCode = Keys.F10 Then
            cmdAdmin_Click(Me, e)
        ElseIf e.KeyCode = Keys.F6 Then
            cmdSearchProducts_Click(Me, e)  'Search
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

    Private Sub cmdProductsmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProductsmenu.Click
        Panel4.BringToFront()
        Panel5.SendToBack()
        txtProductCode.Focus()
    End Sub

    Private Sub cmdUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUsers.Click
        ' The caption decides the action: "Quick Menu" hides the category and product panels and
        ' shows the quick menu panel; any other caption brings the users panel forward.
        If cmdUsers.Text = "Quick Menu" Then
            MiscCtrl1.Visible = False
            pnl_SubCategory1.Visible = False
            pnl_Products1.Visible = False
            pnlQuickMenus.Visible = True
            pnlQuickMenus.BringToFront()
            txtProductCode.Focus()
        Else
            Panel5.BringToFront()
            Panel4.SendToBack()
            txtProductCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared by all six user buttons. The button's Tag is taken as the user ID and its text as the
    ''' user name. When the grid has rows beyond row 0, the current sale is held before the new user
    ''' continues.
    ''' </summary>
    Private Sub cmdUser1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmduser5.Click, cmduser4.Click, cmdUser6.Click, cmdUser3.Click, cmdUser2.Click, cmdUser1.Click
        Dim btn As Button = sender
        gUserID = btn.Tag
        gUserName = btn.Text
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
