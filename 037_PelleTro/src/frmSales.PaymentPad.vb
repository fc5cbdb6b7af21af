' Runs the payment pad and the nearby touch controls of the sales form. Digit, dot, backspace and
' clear buttons build an amount in txtNumPad, and cash, card, note, nearest-value and exact-value
' buttons fill it in. When neither IsMultiCurrency nor DisableCashRegister is set, pad amounts and
' the order nett are both multiplied by 100, so the two are compared as whole numbers. Once the
' tendered amount covers the nett, the handlers set ClickedDenominationType and QuickPayment and
' call cmdTakePayment_Click. The file also handles the VAT toggle in the grid, function-key
' shortcuts, switching users and panels, and many handlers end by returning focus to
' txtProductCode.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports C1.Win.C1FlexGrid

Imports System.Drawing.Drawing2D
Imports System.Drawing.StringFormat

Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math



Imports ADODB
Imports System.Convert

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the operator overwrite a weighed item's weight through frmNumPad. Closing the pad or
    ''' entering zero leaves the weight unchanged. Otherwise WeightOverwritten is set and the line
    ''' total is recalculated to 2 decimals, for example a unit price of 3.50 and a weight of 0.4
    ''' give 1.40.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        Dim frm As New frmNumPad
        frm.DisplayDiscountType = False
        frm.CallingForm = "Weight of the Product"
        frm.ShowDialog()
        If frm.ClickedClose = True Then Exit Sub
        If frm.EnteredDiscount = 0 Then Exit Sub
        WeightOverwritten = True
        lblWeightItemWeight.Text = frm.EnteredDiscount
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
    ''' Keeps pnlPayment and cmdShowPayment opposite each other, so the show button is visible only
    ''' while the panel is hidden.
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
    ''' The panel opens only when the setting is exactly the string "Yes".
    ''' </summary>
    Private Sub ActivatePaymentSreen()
        If HasPaymentOptionOnSalesScreen = "Yes" Then
            PaymentscreenVisibility(True)
        End If
    End Sub
    Private Sub cmdShowPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowPayment.Click
        PaymentscreenVisibility(True)

    End Sub
    ''' <summary>
    ''' Handles both the cash and card buttons, and the sender's Name decides which one was pressed.
    ''' </summary>
    Private Sub cmdCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCash.Click, cmdCard.Click
        '-denominations on front-end start
        Dim sptr As Button = CType(sender, Button)

        ' Cash fills the pad with the exact value only when that option is "Yes" and the pad is
        ' empty. Card always does so, replacing anything typed.
        If sptr.Name = "cmdCash" And FireExactValue_OnCash = "Yes" And getStringValue(txtNumPad.Text, True) = "" Then
            sptr.Enabled = False
            ClickedDenominationType = "Cash"
            cmdExactValue_Click(Me, e)
        End If

        If sptr.Name = "cmdCard" Then
            sptr.Enabled = False
            ClickedDenominationType = "Card"
            cmdExactValue_Click(Me, e)
        End If
        '-denominations on front-end end

        Dim TillNetto As Decimal = getDecimalValue(lblProductsNett.Text)
        If IsMultiCurrency = False Then
            If DisableCashRegister = False Then
                TillNetto = getDecimalValue(lblProductsNett.Text) * 100
            End If
        End If

        ' An amount below the total only shows a message, and no payment is taken.
        If getDecimalValue(txtNumPad.Text) < getDecimalValue(TillNetto) Then
            Dim frm As New frmdialogForm
            frm.DIALOGINPUTS("Paid Total cannot be less than Order Total", True, "OK", False, "NO", False)
            frm.ShowDialog()
            If frm.ReturnedString = "OK" Then
            End If
            txtProductCode.Focus()
        Else
            ' The button stays disabled while cmdTakePayment_Click runs and is enabled again
            ' afterwards.
            sptr.Enabled = False
            If getDecimalValue(txtNumPad.Text) >= getDecimalValue(TillNetto) Then
                If sptr.Name = "cmdCash" Then
                    ClickedDenominationType = "Cash"
                ElseIf sptr.Name = "cmdCard" Then
                    ClickedDenominationType = "Card"
                End If
                QuickPayment = True
                cmdTakePayment_Click(Me, e)
            End If
            sptr.Enabled = True


        End If
    End Sub
    ''' <summary>
    ''' Note buttons take their amount from the caption with "£" removed, for example "£20" becomes
    ''' 20, or 2000 in cash-register mode. If that covers the nett, it is taken at once as a cash
    ''' payment. Otherwise the amount just stays in the pad.
    ''' </summary>
    Private Sub cmdpound5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdpound5.Click, cmd10.Click, _
                                                                                 cmd20.Click, cmd50.Click

        Dim sptr As Button = CType(sender, Button)
        Dim TillNetto As Decimal = getDecimalValue(lblProductsNett.Text)
        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = CDec(Replace(sptr.Text, "£", ""))
            Else
                txtNumPad.Text = CDec(Replace(sptr.Text, "£", "")) * 100
                TillNetto = getDecimalValue(lblProductsNett.Text) * 100
            End If
        Else
            txtNumPad.Text = CDec(Replace(sptr.Text, "£", ""))
        End If

        If getDecimalValue(txtNumPad.Text) >= getDecimalValue(TillNetto) Then
            sptr.Enabled = False
            ClickedDenominationType = "Cash"
            QuickPayment = True
            cmdTakePayment_Click(Me, e)
            sptr.Enabled = True

        End If

        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Digits are added to the pad as text, so "00" adds two zeros. In cash-register mode pressing
    ''' 1, 2, 5 gives 125, which is compared against the nett multiplied by 100 and so stands for
    ''' 1.25.
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click, cmd8.Click, cmd7.Click, _
                                                                              cmd6.Click, cmd5.Click, cmd4.Click, _
                                                                              cmd3.Click, cmd2.Click, cmd1.Click, cmd00.Click, cmd0.Click
        Dim sptr As Button = CType(sender, Button)
        txtNumPad.Text = txtNumPad.Text & Replace(sptr.Text, "£", "")
        txtProductCode.Focus()
    End Sub

    Private Sub txtNumPad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumPad.KeyPress
        onlyNumbers(Me.txtNumPad, e, False, True)
    End Sub

    Private Sub cmddot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddot.Click
        ' Allows only one decimal point in the pad.
        If InStr(txtNumPad.Text, ".") > 0 Then Exit Sub
        txtNumPad.Text = txtNumPad.Text & "."
        txtProductCode.Focus()
    End Sub

    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        txtNumPad.Text = ""
        txtProductCode.Focus()
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        ' Removes the last character, and an empty pad is left as it is.
        If Len(txtNumPad.Text) = 0 Then Exit Sub
        txtNumPad.Text = Mid(txtNumPad.Text, 1, Len(txtNumPad.Text) - 1)
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Multi-currency mode parses the caption with getDecimalValue. The other modes use CDec and
    ''' multiply by 100 in cash-register mode.
    ''' </summary>
    Private Sub cmdNearestValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNearestValue.Click
        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = CDec(cmdNearestValue.Text)
            Else
                txtNumPad.Text = CDec(cmdNearestValue.Text) * 100
            End If
        Else
            txtNumPad.Text = getDecimalValue((cmdNearestValue.Text))
        End If
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Cash-register mode writes the total multiplied by 100 with no decimals, for example 12.34
    ''' becomes "1234". The other modes keep 2 decimals. Digit grouping is turned off, so 1234.50 is
    ''' not written as "1,234.50" before the pad is compared with the total.
    ''' </summary>
    Private Sub cmdExactValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExactValue.Click

        If IsMultiCurrency = False Then
            If DisableCashRegister = True Then
                txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Else
                txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text) * 100, 0, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
        Else
            txtNumPad.Text = FormatNumber(getDecimalValue(cmdExactValue.Text), 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
        End If

       
      
        txtProductCode.Focus()
    End Sub

   
   
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
   
    Private Sub lblWeightItemUnitPrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWeightItemUnitPrice.Click

    End Sub

    Private Sub lblWeightItemWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWeightItemWeight.Click

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    ''' <summary>
    ''' Editing the checkbox in column 21 switches a line between its stored price and its price
    ''' without VAT. This happens only when column 9 is non-zero and the product's Vat_Percentage is
    ''' above zero. Single quotes in the product code are doubled so the SQL literal stays well
    ''' formed.
    ''' </summary>
    Private Sub grdSales_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSales.AfterEdit
        If grdSales.Col = 21 Then
            If Not getDecimalValue(grdSales.Item(grdSales.Row, 9)) = 0 Then
                Dim VatDiff As Decimal
                Dim dt As DataTable = LoadDataTable("Select Vat_Percentage from product_Master where Central_Product_Code='" & Replace(getStringValue(grdSales.Item(grdSales.Row, 2), True), "'", "''") & "'")
                If dt.Rows.Count > 0 Then
                    If getDecimalValue(dt.Rows(0)(0)) > 0 Then
                        ' When the box is ticked, the original price is kept in column 20 and
                        ' column 6 loses its VAT share. For example, 12.00 at 20% gives 12/1.2 =
                        ' 10.00, so VatDiff is 2.00 and column 6 becomes 10.00. When the box is
                        ' cleared, column 20 is copied back.
                        If grdSales.Item(grdSales.Row, 21) = True And getDecimalValue(grdSales.Item(grdSales.Row, 6)) > 0 Then
                            grdSales.Item(grdSales.Row, 20) = grdSales.Item(grdSales.Row, 6)
                            VatDiff = getDecimalValue(grdSales.Item(grdSales.Row, 6)) - FormatNumber((getDecimalValue(grdSales.Item(grdSales.Row, 6))) / (1 + (dt.Rows(0)(0) / 100)), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                            grdSales.Item(grdSales.Row, 6) = grdSales.Item(grdSales.Row, 6) - VatDiff

                        Else
                            grdSales.Item(grdSales.Row, 6) = grdSales.Item(grdSales.Row, 20)
                        End If

                        ' Totals and the line display are refreshed only after the price has
                        ' changed.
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
    ''' These shortcuts reach the form even when a child control has focus, because the Resize
    ''' handler turns on KeyPreview.
    ''' </summary>
    Private Sub frmSales_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F11 Then
            Call cmdqty_Click(Me, e)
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
    ''' Each user button keeps its user ID in Tag and its name in Text. If the grid has more than
    ''' one row, the current sale is held before the new user continues.
    ''' </summary>
    Private Sub cmdUser1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser1.Click, cmdUser2.Click, _
                cmdUser3.Click, cmduser4.Click, cmduser5.Click, cmdUser6.Click
        Dim sptr As Button = CType(sender, Button)
        gUserID = sptr.Tag
        gUserName = sptr.Text
        lblUser.Text = gUserName

        If grdSales.Rows.Count > 1 Then
            Call cmdHoldSales_Click(Me, e)
        End If

        txtProductCode.Focus()


    End Sub

   
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        
    End Sub


    Private Sub chkSalesRefund_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSalesRefund.CheckedChanged
        txtProductCode.Focus()
    End Sub

   
    ''' <summary>
    ''' Runs on every resize, forcing the form back to maximized without window buttons and setting
    ''' KeyPreview, which the function-key handler relies on.
    ''' </summary>
    Private Sub frmSales_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.WindowState = FormWindowState.Maximized
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        Me.KeyPreview = True
    End Sub

End Class
