' Recalculates the sales form's totals from the rows of grdSales and keeps the till, promotion,
' discount and weighing-barcode entry in step with them. FillTotals sums the grid into the
' services and products labels, then calls Check_SpentAmount_Promotion, UpdateNettAmount and
' REFRESHLOYALTYDISC in that order, so each later step reads the labels the earlier one wrote. The
' labels act as shared state: later methods read them back with CDec or CDbl, so they must always
' hold numeric text. The UserEntered_*_OverallDisc flags decide whether a spent-amount promotion
' may replace an overall discount that the cashier set by clicking a discount label.
Imports System.Data.SqlClient
Imports EMR
Imports System.Math
Imports JalvaTro
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

#Region "Global Variables used"
#End Region

    Private Sub FillTotals(Optional ByVal OverallDiscClicked As Boolean = False)
        Dim RowCtr As Integer
        Dim TotalQty, ServicesTotal, ProductsTotal As Decimal
        Dim ServicesDisc, ProductsDisc As Decimal
        Try

            ' The second-monitor table is emptied and then rebuilt from the grid on each
            ' recalculation, so it always mirrors the current rows.
            If HasSecondMonitor = True Then dtSecondMonitorData.Rows.Clear()
            ' Row 0 is skipped because the loop starts at 1.
            For RowCtr = 1 To grdSales.Rows.Count - 1
                ' Column 7 holds an amount before an "@", and that amount is subtracted from qty
                ' times price. A non-empty value without "@" makes the Mid length negative, which
                ' raises an error that the Catch below handles.
                If grdSales.Item(RowCtr, 7) <> "" Then
                    ProductsTotal = ProductsTotal + (grdSales.Item(RowCtr, 5) * grdSales.Item(RowCtr, 6)) - Trim(Mid(grdSales.Item(RowCtr, 7), 1, InStr(grdSales.Item(RowCtr, 7), "@") - 1))
                Else
                    ProductsTotal = ProductsTotal + (grdSales.Item(RowCtr, 5) * grdSales.Item(RowCtr, 6))
                End If

                ' Column 9 is summed as the products figure after line discounts, for example
                ' 100.00 gross and 90.00 here gives a line discount label of 10.00.
                ProductsDisc = ProductsDisc + (grdSales.Item(RowCtr, 9))
                ' A blank quantity cell is skipped so that the addition does not fail.
                If Len(grdSales.Item(RowCtr, 5)) > 0 Then TotalQty = TotalQty + grdSales.Item(RowCtr, 5)
                If HasSecondMonitor = True Then
                    Dim Dr As DataRow
                    Dr = dtSecondMonitorData.NewRow
                    Dr.Item("Qty") = FormatNumber(grdSales.Item(RowCtr, 5), 2)
                    Dr.Item("Description") = grdSales.Item(RowCtr, 3)
                    Dr.Item("Total") = FormatNumber(grdSales.Item(RowCtr, 9), 2)
                    dtSecondMonitorData.Rows.Add(Dr)
                End If
            Next RowCtr

            lblNumberOfItems.Text = TotalQty
            ''updating for services total
            lblServicesTotal.Text = Format(ServicesTotal, "0.00")
            lblServices_LineDiscountTotal.Text = Format((ServicesTotal - ServicesDisc), "0.00")
            lblServicesNett.Text = Format((ServicesDisc - (ServicesDisc * CDbl(lblServices_OverallDiscount.Text)) / 100), "0.00")
            lblProductsTotal.Text = Format(ProductsTotal, "0.00")
            lblProducts_LineDiscount.Text = Format((ProductsTotal - ProductsDisc), "0.00")
            ' This value is overwritten a few lines below by the per-row total.
            lblProductsNett.Text = Format((ProductsDisc - (ProductsDisc * CDbl(lblProducts_OverallDiscount.Text)) / 100), "0.00")

            ' Each row is rounded to 2 places before it is added, and rows whose column 22 is true
            ' get no overall discount. For example, a row of 20.00 at 5% adds 19.00, while a
            ' flagged row adds its full 20.00.
            Dim RctIDCtr As Integer
            Dim RctTotal As Decimal
            For RctIDCtr = 1 To grdSales.Rows.Count - 1
                If Not GetBooleanValue(grdSales.Item(RctIDCtr, 22)) Then
                    RctTotal = RctTotal + FormatNumber(((grdSales.Item(RctIDCtr, 9)) - FormatNumber(grdSales.Item(RctIDCtr, 9) * lblProducts_OverallDiscount.Text / 100, 2)), 2)
                Else
                    RctTotal = RctTotal + FormatNumber(grdSales.Item(RctIDCtr, 9), 2)
                End If
            Next
            lblProductsNett.Text = FormatNumber(RctTotal, 2)
            ' The promotion check must run after the labels above are set, because it reads them
            ' back to work out the bill value.
            Check_SpentAmount_Promotion()
            UpdateNettAmount()
            REFRESHLOYALTYDISC()
        Catch ex As Exception
            ' Any error stops the update where it happened, so the labels set before the failure
            ' keep their new values.
            MsgBox("Error in Updating Totals " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
#Region "Update nett total to pay"
   
    ''' <summary>
    ''' Updating nettamount label with Nett to be paid till
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateNettAmount()


        ' Deposit is taken off the sum of the two nett labels. For example, 50.00 + 30.00 - 10.00
        ' gives 70.
        lblNettAmounttoPay.Text = CDec(lblServicesNett.Text) + CDec(lblProductsNett.Text) - CDec(lblDeposit.Text)
        cmdExactValue.Text = FormatNumber(lblNettAmounttoPay.Text, 2)
        ' The nearest-value button rounds up to the next whole amount, for example 12.30 becomes
        ' 13.
        cmdNearestValue.Text = Math.Ceiling(CDec(lblNettAmounttoPay.Text))
        If HasSecondMonitor = True Then
            ' Only the products nett is sent to the second monitor, not the amount to pay.
            SecondMonitor_Total = lblProductsNett.Text
        End If

    End Sub
    Private Sub Check_SpentAmount_Promotion()
        Dim TotalBillValue As Decimal = CDec(lblServicesNett.Text) + CDec(lblProductsNett.Text) - CDec(lblDeposit.Text)

        Dim dt As DataTable
        ' The bill value is joined into the stored-procedure call, and only the first returned row
        ' is used.
        dt = LoadDataTable("Sp_GetSpentAmountPromotion " & TotalBillValue)
        If dt.Rows.Count > 0 Then
            ' A promotion replaces the services discount only if its percentage is higher, the
            ' cashier has not entered one, and the services nett is above zero.
            If dt.Rows(0).Item("OverallDiscountPercentage") > CDec(lblServices_OverallDiscount.Text) And UserEntered_Services_OverallDisc = False Then
                If CDec(lblServicesNett.Text) > 0 Then
                    UserEntered_Services_OverallDisc = False
                    lblServices_OverallDiscount.Text = Format(dt.Rows(0).Item("OverallDiscountPercentage"), "0.00")
                    Dim PercentToMinus As Decimal = CDec(dt.Rows(0).Item("OverallDiscountPercentage"))
                    ' The base is the total minus the line-discount label, which is the sum after
                    ' line discounts. For example, a 90.00 base at 10% gives a nett of 81.00.
                    Dim AmountToMinusFrom As Decimal = CDec(lblServicesTotal.Text) - CDec(lblServices_LineDiscountTotal.Text)
                    lblServicesNett.Text = Format(AmountToMinusFrom - ((AmountToMinusFrom * PercentToMinus) / 100), "0.00")
                End If
            End If
            If dt.Rows(0).Item("OverallDiscountPercentage") > CDec(lblProducts_OverallDiscount.Text) And UserEntered_Products_OverallDisc = False Then


                If CDec(lblProductsNett.Text) > 0 Then
                    UserEntered_Products_OverallDisc = False
                    lblProducts_OverallDiscount.Text = Format(dt.Rows(0).Item("OverallDiscountPercentage"), "0.00")
                    Dim PercentToMinus As Decimal = CDec(dt.Rows(0).Item("OverallDiscountPercentage"))
                    ' Unlike FillTotals, this applies the promotion to the whole products base and
                    ' does not skip rows flagged in column 22.
                    Dim AmountToMinusFrom As Decimal = CDec(lblProductsTotal.Text) - CDec(lblProducts_LineDiscount.Text)
                    lblProductsNett.Text = Format(AmountToMinusFrom - ((AmountToMinusFrom * PercentToMinus) / 100), "0.00")
                End If
            End If

        End If
        ' The amount to pay is refreshed here, so it reflects any promotion even when no row came
        ' back.
        UpdateNettAmount()
        dt.Dispose()
        dt = Nothing
    End Sub
    Private Sub UpdateRowColors()
        grpServices.BackColor = Color.Beige
        ' Each child control is cast to Label, so grpServices must contain only labels.
        For Each c As Label In grpServices.Controls
            c.BackColor = Color.Beige
        Next
    End Sub
#End Region
    Private Sub CALLWEIGHINGCODE()
        ''''''''' WEIGHING CODE STARTS '''''''''''''''''''''''' if usw enabled for the product
        If gHasWeight = "HasWeight" Then
            ' A product code of 12 or more characters starting with "2", or a 13-character code
            ' starting with "02", counts as a weighed barcode. The weighing dialog opens unless
            ' the product is found and is flagged NotaweightProduct, and an unknown barcode also
            ' opens it.
            If txtProductCode.TextLength >= 12 Then
                If (txtProductCode.Text.Substring(0, 1) = "2" And Len(txtProductCode.Text) = 12) Or (txtProductCode.Text.Substring(0, 1) = "2" And Len(txtProductCode.Text) = 13) Or (txtProductCode.Text.Substring(0, 2) = "02" And Len(txtProductCode.Text) = 13) Then
                    ''' if the barcode start with 2 of 02 and length is 12 , it means, it must be a 
                    ''' weight base barcode

                    Dim dt As DataTable = LoadDataTable("GetProductDetails_byBarcode '" & FixQuotes(txtProductCode.Text) & "'")
                    If dt.Rows.Count > 0 Then
                        If GetBooleanValue(dt.Rows(0).Item("NotaweightProduct")) = False Then
                            Callweighingbarcode()
                        End If
                    Else
                        Callweighingbarcode()
                    End If
                End If
                ' This check is separate from the one above, so a code that meets both calls
                ' Callweighingbarcode twice.
                If txtProductCode.TextLength >= 12 Then
                    If txtProductCode.Text.Substring(0, 1) = WeightCharacters And Len(txtProductCode.Text) = 12 Then
                        ''' if the barcode start with and  length is 12 , it means, it must be a 
                        ''' weight base barcode
                        Callweighingbarcode()
                    End If
                End If
            End If
        End If
        ''''''''' WEIGHING CODE ENDS''''''''''''''''''''''''
    End Sub


    Private Sub txtProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductCode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ''''Checking if prduct code is blank

            If Len(Trim(txtProductCode.Text)) = 0 Then
                OkMsg("Please enter the product to add")
                txtProductCode.Focus()
                Exit Sub
            End If
            ' The weighing check runs on the raw text, before it is trimmed and before newlines
            ' are removed.
            CALLWEIGHINGCODE()
            txtProductCode.Text = Trim(txtProductCode.Text)
            txtProductCode.Text = Removenewline(txtProductCode.Text)


            txtProductCode.Multiline = False
            txtProductCode.Multiline = True
            Me.Cursor = Cursors.WaitCursor
            GetProductDetails()

            Me.Cursor = Cursors.Default
            ' The code box is cleared after the lookup so that the next scan starts empty.
            txtProductCode.Text = ""
        End If

    End Sub
    Private Sub Callweighingbarcode()
        ' The click handler is called with Nothing as its event arguments, so it must not read e.
        cmdWeightProduct_Click(Me, Nothing)
        txtProductCode.Focus()
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' Keys are filtered before the Enter check. Pressing Enter in the quantity box adds the
        ' product that is in the code box.
        onlyNumbers(txtQty, e, False, False)
        If Asc(e.KeyChar) = 13 Then  ''''to ensure the Enter key sends the data to be stored
            ''''Checking if prduct code is blank

            If Len(Trim(txtProductCode.Text)) = 0 Then
                OkMsg("Please enter the product to add")
                txtProductCode.Focus()
                Exit Sub
            End If
            GetProductDetails()
        End If
    End Sub

    ''' <summary>
    ''' Returns the product's PriceLast4Digits flag. As a side effect it sets WeightProductExists,
    ''' and an unknown code returns False and sets WeightProductExists to False.
    ''' </summary>
    Private Function PriceLast4Digits(ProductCode As String) As Boolean
        PriceLast4Digits = False
        Dim dt As DataTable = LoadDataTable("Select PriceLast4Digits from Product_Master where Central_Product_Code='" & FixQuotes(ProductCode) & "'")
        If dt.Rows.Count = 0 Then
            WeightProductExists = False
            Exit Function
        Else
            PriceLast4Digits = GetBooleanValue(dt.Rows(0).Item("PriceLast4Digits"))
            WeightProductExists = True
        End If
    End Function

    ''' <summary>
    ''' One handler serves both overall-discount labels, and the clicked label's Name decides
    ''' whether services or products are updated.
    ''' </summary>
    Private Sub lblServices_OverallDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblServices_OverallDiscount.Click, lblProducts_OverallDiscount.Click

        Dim lblClicked As Label = DirectCast(sender, Label)
        If gSalesModule_Discount = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        ' Using disposes the dialog on every Exit Sub below as well.
        Using frm As New frmNumPadWithDiscount
        ' An existing discount and its reason are preloaded into the dialog.
        If CDec(lblClicked.Text) > 0 Then
            frm.EnteredDiscount = lblClicked.Text
            frm.DiscountReason = lblClicked.Tag
        End If

        Dim PriceAfterLineDisc As Double

        ''''''''sending the total of gross amount - any other discount only for calculating %
        ''''''' % must be calculated on the amount reduced , for overall disc
        If lblClicked.Name = "lblServices_OverallDiscount" Then
            ' If the amount after line discounts is zero, no percentage can be taken from it, so
            ' the handler stops.
            If CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text) = 0 Then
                Exit Sub
            End If
            frm.SalesUnitPrice = CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text)
            PriceAfterLineDisc = CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text)
            frm.CallingForm = " Overall Discount for Services"
        Else
            If CDbl(lblProductsTotal.Text) - CDbl(lblProducts_LineDiscount.Text) = 0 Then
                Exit Sub
            End If
            frm.SalesUnitPrice = CDbl(lblProductsTotal.Text) - CDbl(lblProducts_LineDiscount.Text)
            PriceAfterLineDisc = CDbl(lblProductsTotal.Text) - CDbl(lblProducts_LineDiscount.Text)
            frm.CallingForm = " Overall Discount for Products"
        End If
        frm.CustTag = lblAddress.Tag

        frm.BillAmt = PriceAfterLineDisc
        frm.DisplayDiscountType = True
        frm.ShowDialog()
        If frm.ClickedClose = True Then
            Exit Sub
        End If
        ' LoyaltyDiscVal is reset before each accepted entry, and is set again only for a
        ' pound-amount loyalty discount.
        If frm.EnteredDiscount >= 0 Then
            LoyaltyDiscVal = 0
            lblClicked.Text = Format(frm.EnteredDiscount, "0.00")
            lblClicked.Tag = frm.DiscountReason
            Dim OverallDiscPercent As Double

            ' A pound-sign amount is turned into a percentage of the base. For example, 5.00 off
            ' 50.00 gives 10.0000%, and the label shows that percentage. If DiscType holds neither
            ' symbol, OverallDiscPercent stays at 0 and the nett equals the base.
            If InStr(frm.DiscType, ChrW(&HA3)) > 0 Then
                If HasLoyalty = "Yes" And lblClicked.Tag = "Loyalty Discount" Then
                    LoyaltyDiscVal = frm.EnteredDiscount
                End If
                OverallDiscPercent = (frm.EnteredDiscount / PriceAfterLineDisc * 100)
                lblClicked.Text = Format((OverallDiscPercent), "0.0000")
            ElseIf InStr(frm.DiscType, "%") > 0 Then
                OverallDiscPercent = Format(frm.EnteredDiscount, "0.0000")
            End If
            If lblClicked.Name = "lblServices_OverallDiscount" Then
                ' Setting this flag stops Check_SpentAmount_Promotion from overriding the
                ' cashier's discount.
                UserEntered_Services_OverallDisc = True
                lblServicesNett.Text = Format(PriceAfterLineDisc - ((PriceAfterLineDisc * OverallDiscPercent) / 100), "0.00")
            Else
                ' Products nett is rebuilt row by row with the same rounding and column-22 rule as
                ' FillTotals, using the new percentage.
                Dim RctTotal As Decimal
                Dim RctIDCtr As Integer
                RctTotal = 0
                For RctIDCtr = 1 To grdSales.Rows.Count - 1
                    If Not GetBooleanValue(grdSales.Item(RctIDCtr, 22)) Then
                        RctTotal = RctTotal + FormatNumber(((grdSales.Item(RctIDCtr, 9)) - FormatNumber(grdSales.Item(RctIDCtr, 9) * OverallDiscPercent / 100, 2)), 2)
                    Else
                        RctTotal = RctTotal + FormatNumber(grdSales.Item(RctIDCtr, 9), 2)
                    End If
                Next
                lblProductsNett.Text = FormatNumber(RctTotal, 2)
                UserEntered_Products_OverallDisc = True
            End If
            If frm.DiscountReason = "Loyalty Discount" Then
                LoyalityDisc = True
            End If
            UpdateNettAmount()
            ' The last grid row is shown again on the line display after the totals change.
            LineDisplay(grdSales.Rows.Count - 1)
            txtProductCode.Focus()
        End If
        End Using
    End Sub
End Class
