' Builds the category and quick-menu button panels and keeps the sale totals labels in step with
' the sales grid. FillTotals walks the grid rows to sum gross, line-discounted nett and quantity,
' writes the totals labels, lets Check_SpentAmount_Promotion apply a spend-based overall discount,
' and finishes with UpdateNettAmount, which derives the amount to pay and the quick-pay button
' captions. The overall-discount click handler takes an amount or a percentage, turns it into a
' percentage and recomputes nett the same way. The label texts are the shared state: later steps
' parse what earlier steps wrote, so the order of these calls matters. The category loaders cache
' their tables in form fields and swap between the normal panel and the weighing-scale group.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.Data
Imports System.ComponentModel
Imports System.Drawing.SystemIcons
Imports System.Math

Partial Public Class frmSales_V1
    Inherits Form


    Private Sub FillPanel_DefaultValues()

       
        ' The isNull defaults give each quick-menu button a non-null code and name, and white on
        ' black colours when none are set. Nothing is passed as the last argument, while the
        ' category loaders pass a cached table.
        LoadPanel(pnlQuickMenus.Height, pnlQuickMenus.Width, "Select isNull(Central_product_code,'') as Central_product_code,isNull(Product_name,'') as Product_description,isnull(BackColor,'white') as BackColor,isnull(ForeColor,'Black') as ForeColor,Prod_Image from View_QuickMenus  Order by DisplayOrder", Me.pnlQuickMenus, "QuickProducts", Nothing)

    End Sub

    ''' <summary>
    ''' Fixed fractions of the grid width, so columns 3, 5, 6 and 8 take 85% together. For example,
    ''' a 1000 px grid gives 550, 50, 150 and 100 px. Other columns keep their widths.
    ''' </summary>
    Private Sub ResizeColumnsWidth()
        Try

            grdSales.Cols(3).Width = 0.55 * grdSales.Width
            grdSales.Cols(5).Width = 0.05 * grdSales.Width 'QTY
            grdSales.Cols(6).Width = 0.15 * grdSales.Width
            grdSales.Cols(8).Width = 0.1 * grdSales.Width
        Catch ex As Exception
            CaptureFailedLog(ex.Message, "ResizeColumnsWidth-frmSales_V1")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the hot, non-weighed product categories. When HasResilience is set, the list is also
    ''' limited to categories linked to the till in lblTillNo with display=1. The table is queried
    ''' only while the field is Nothing, so later calls reuse it.
    ''' </summary>
    Private Sub LoadOriginalCategories()
        If HasResilience = True Then
            If dt_PreLoadCategories Is Nothing Then
                dt_PreLoadCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') and  Category_ID1 in (select CategoryID from Till_Category_Linking where isnull(display,0)=1 and TillNo='" & FixQuotes(lblTillNo.Text) & "') order by Category_Name1")
            End If

            ' Both branches make the same LoadPanel call. The first call also sets
            ' LOADINGFORFISRTTIME to 1.
            If LOADINGFORFISRTTIME = 0 Then
                LoadPanel(pnlCategory_1.Height, pnlCategory_2.Width, "Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') and  Category_ID1 in (select CategoryID from Till_Category_Linking where isnull(display,0)=1 and TillNo='" & FixQuotes(lblTillNo.Text) & "') order by Category_Name1", Me.pnlCategory_2, "Category", dt_PreLoadCategories)
                LOADINGFORFISRTTIME = 1
            Else
                LoadPanel(pnlCategory_1.Height, pnlCategory_2.Width, "Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') and  Category_ID1 in (select CategoryID from Till_Category_Linking where isnull(display,0)=1 and TillNo='" & FixQuotes(lblTillNo.Text) & "') order by Category_Name1", Me.pnlCategory_2, "Category", dt_PreLoadCategories)
            End If
        Else

            If dt_PreLoadCategories Is Nothing Then
                dt_PreLoadCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') order by Category_Name1")
            End If

            If LOADINGFORFISRTTIME = 0 Then
                LoadPanel(pnlCategory_1.Height, pnlCategory_2.Width, "Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') order by Category_Name1", Me.pnlCategory_2, "Category", dt_PreLoadCategories)
                LOADINGFORFISRTTIME = 1
            Else
                LoadPanel(pnlCategory_1.Height, pnlCategory_2.Width, "Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') order by Category_Name1", Me.pnlCategory_2, "Category", dt_PreLoadCategories)
            End If

        End If

        ' Sub-categories are reloaded after the category panel has been rebuilt.
        LoadSubCategories()

        ' Pushes the weighing-scale group behind the other controls so the normal category panel
        ' is visible.
        Me.grpWeighingScale.SendToBack()
    End Sub


    ''' <summary>
    ''' Same panel build as LoadOriginalCategories, but for categories that contain weighed products
    ''' (WeighProduct=1). It then shows the weighing-scale group.
    ''' </summary>
    Private Sub LoadWeighingscaleCategories()


        If dt_PreLoadCategories Is Nothing Then

            ' The till-link filter applies under HasResilience here too, matching the normal
            ' categories.
            If HasResilience = True Then
                dt_PreLoad_WeighingCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where WeighProduct=1 and is_Deleted='N') and  Category_ID1 in (select CategoryID from Till_Category_Linking where isnull(display,0)=1 and TillNo='" & FixQuotes(lblTillNo.Text) & "') order by Category_Name1")
            Else
                dt_PreLoad_WeighingCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where WeighProduct=1 and is_Deleted='N') order by Category_Name1")
            End If

        End If


        If HasResilience = True Then
            LoadPanel(pnlCategory_1.Height, pnlCategory_2.Width, "Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where WeighProduct=1 and is_Deleted='N')  and  Category_ID1 in (select CategoryID from Till_Category_Linking where isnull(display,0)=1 and TillNo='" & FixQuotes(lblTillNo.Text) & "')  order by Category_Name1", Me.pnlCategory_2, "Category", dt_PreLoad_WeighingCategories)

        Else

            LoadPanel(pnlCategory_1.Height, pnlCategory_2.Width, "Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where WeighProduct=1 and is_Deleted='N') order by Category_Name1", Me.pnlCategory_2, "Category", dt_PreLoad_WeighingCategories)


        End If


        LoadSubCategories()


        ' The weighing group is brought forward and given the payment panel's exact size and
        ' position, so it covers that panel.
        grpWeighingScale.BringToFront()
        grpWeighingScale.Width = Me.pnlPayment.Width
        grpWeighingScale.Height = Me.pnlPayment.Height
        grpWeighingScale.Top = Me.pnlPayment.Top
        grpWeighingScale.Left = Me.pnlPayment.Left

    End Sub


    ''' <summary>
    ''' Shared by both overall-discount labels. The sender's Name decides whether the services or
    ''' the products figures are used.
    ''' </summary>
    Private Sub lblServices_OverallDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblServices_OverallDiscount.Click, lblProducts_OverallDiscount.Click
        Dim TotalAmt As Double
        Dim CallingLabel1 As Label = sender
        Dim OD As frmActivateDiscount

        ' gSalesModule_Discount is a one-shot permission. If it is not set, frmActivateDiscount is
        ' shown and must set it. After a successful check it is reset, so the next discount asks
        ' again.
        If gSalesModule_Discount = False Then
            OD = New frmActivateDiscount
            OD.ShowDialog()

            If gSalesModule_Discount = False Then
                Me.txtProductCode.Focus()
                Exit Sub
            Else
                gSalesModule_Discount = False
            End If

        End If

        Using frmNumPadWithDiscount1 As New frmNumPadWithDiscount

        ' An existing discount and its reason (kept in Tag) are passed to the keypad so the user
        ' edits them rather than starting from zero.
        If CDec(CallingLabel1.Text) > 0 Then
            frmNumPadWithDiscount1.EnteredDiscount = CDec(CallingLabel1.Text)
            frmNumPadWithDiscount1.DiscountReason = CallingLabel1.Tag
        End If

        If CallingLabel1.Name = "lblServices_OverallDiscount" Then
            ' The base is the total minus line discounts. A zero base exits before the keypad
            ' opens, which also keeps the division below from using zero.
            If CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text) = 0 Then
                Exit Sub
            End If
            frmNumPadWithDiscount1.SalesUnitPrice = CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text)
            TotalAmt = CDbl(lblServicesTotal.Text) - CDbl(lblServices_LineDiscountTotal.Text)
            frmNumPadWithDiscount1.CallingForm = " Overall Discount for Services"
        Else
            If CDbl(lblProductsTotal.Text) - CDbl(lblProducts_LineDiscount.Text) = 0 Then
                Exit Sub
            End If
            frmNumPadWithDiscount1.SalesUnitPrice = CDbl(lblProductsTotal.Text) - CDbl(lblProducts_LineDiscount.Text)
            TotalAmt = CDbl(lblProductsTotal.Text) - CDbl(lblProducts_LineDiscount.Text)
            frmNumPadWithDiscount1.CallingForm = " Overall Discount for Products"
        End If

        frmNumPadWithDiscount1.CustTag = lblAddress.Tag
        frmNumPadWithDiscount1.BillAmt = TotalAmt


        frmNumPadWithDiscount1.DisplayDiscountType = True
        frmNumPadWithDiscount1.ShowDialog()

        ' Closing the keypad leaves the label and the totals unchanged.
        If frmNumPadWithDiscount1.ClickedClose Then
            Exit Sub
        End If

        If frmNumPadWithDiscount1.EnteredDiscount >= 0 Then

            Dim DiscValue As Double

            LoyaltyDiscVal = 0

            CallingLabel1.Text = Format(frmNumPadWithDiscount1.EnteredDiscount, "0.00")
            CallingLabel1.Tag = frmNumPadWithDiscount1.DiscountReason

            ' A DiscType containing "£" means an amount, which is turned into a percentage of
            ' TotalAmt. For example, £5 off 50.00 gives DiscValue 10 and the label shows 10.0000.
            ' LoyaltyDiscVal holds the amount only for a loyalty discount when HasLoyalty is
            ' "Yes".
            If InStr(frmNumPadWithDiscount1.DiscType, "£") > 0 Then

                If HasLoyalty = "Yes" And CallingLabel1.Tag = "Loyalty Discount" Then
                    LoyaltyDiscVal = frmNumPadWithDiscount1.EnteredDiscount
                End If

                DiscValue = frmNumPadWithDiscount1.EnteredDiscount / TotalAmt * 100

                CallingLabel1.Text = Format(DiscValue, "0.0000")

            ElseIf InStr(frmNumPadWithDiscount1.DiscType, "%") > 0 Then
                DiscValue = Format(frmNumPadWithDiscount1.EnteredDiscount, "0.0000")
            End If


            If CallingLabel1.Name = "lblServices_OverallDiscount" Then
                ' Setting this flag stops Check_SpentAmount_Promotion from replacing the user's
                ' discount.
                UserEntered_Services_OverallDisc = True
                ' For example, TotalAmt 50 at 10% gives 45.00.
                lblServicesNett.Text = Format(TotalAmt - (TotalAmt * DiscValue / 100), "0.00")
            Else
                Dim iRow As Integer
                Dim NettAmount As Decimal

                NettAmount = 0
                ' Product nett is rebuilt row by row. Rows whose column 22 is true get no overall
                ' discount. Each row's discount is rounded to 2 decimals before summing, so 9.99
                ' at 10% becomes 9.99 - 1.00 = 8.99.
                For iRow = 1 To grdSales.Rows.Count - 1

                    If GetBooleanValue(grdSales.Item(iRow, 22)) = False Then
                        NettAmount = NettAmount + CDbl(FormatNumber(grdSales.Item(iRow, 9) - FormatNumber((grdSales.Item(iRow, 9) * DiscValue) / 100, 2), 2))
                    Else
                        NettAmount = NettAmount + CDbl(FormatNumber(grdSales.Item(iRow, 9), 2))
                    End If

                Next

                lblProductsNett.Text = FormatNumber(NettAmount, 2)
                UserEntered_Products_OverallDisc = True
            End If

            If frmNumPadWithDiscount1.DiscountReason = "Loyalty Discount" Then
                LoyalityDisc = True
            End If

            ' The amount to pay is refreshed from the new nett labels, then the last grid row is
            ' shown.
            Call UpdateNettAmount()
            LineDisplay(grdSales.Rows.Count - 1)
            Me.txtProductCode.Focus()
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Recomputes every totals label from the grid. The existing overall-discount percentages are
    ''' reapplied by reading them back from their labels.
    ''' </summary>
    Private Sub FillTotals(Optional ByVal OverallDiscClicked As Boolean = False)
        Dim i As Integer
        Dim Qty As Decimal
        Dim Services_Total As Decimal
        Dim Services_NettTotal As Decimal
        Dim Products_Total As Decimal
        Dim Products_NettTotal As Decimal

        Try

            ' The second-monitor table is cleared and refilled on each call, so it always mirrors
            ' the grid.
            If HasSecondMonitor Then
                dtSecondMonitorData.Rows.Clear()
            End If

            ' A grid with only its header row (Count = 1) shows the unhold button; otherwise the
            ' hold button is shown.
            If grdSales.Rows.Count = 1 Then
                cmdUnHoldSales.BringToFront()
            Else
                cmdHoldSales.BringToFront()
            End If

            Dim rw As DataRow

            For i = 1 To grdSales.Rows.Count - 1


                If getStringValue(grdSales.Item(i, 7), True) <> "" Then   ' when total field is not empty for the row, then store total value in the variable
                    ' Column 7 holds text whose part before the first "@" is a discount amount,
                    ' which is subtracted from quantity times price. For example, qty 2 at 3.50
                    ' with "1.00@..." adds 6.00. Column 9 is the row's nett.
                    Products_Total = Products_Total + (grdSales.Item(i, 5) * grdSales.Item(i, 6)) - (Trim(Mid(grdSales.Item(i, 7), 1, InStr(grdSales.Item(i, 7), "@", CompareMethod.Text) - 1)))
                Else
                    Products_Total = Products_Total + (grdSales.Item(i, 5) * grdSales.Item(i, 6))
                End If
                Products_NettTotal = Products_NettTotal + grdSales.Item(i, 9)
                ' Rows with an empty quantity cell are left out of the item count.
                If Len(grdSales.Item(i, 5)) > 0 Then
                    Qty = Qty + grdSales.Item(i, 5)
                End If

                If HasSecondMonitor = True Then
                    rw = dtSecondMonitorData.NewRow()
                    rw("Qty") = FormatNumber(grdSales.Item(i, 5), 2)
                    rw("Description") = grdSales.Item(i, 3)
                    rw("Total") = FormatNumber(grdSales.Item(i, 9), 2)

                    dtSecondMonitorData.Rows.Add(rw)
                End If

            Next
            lblNumberOfItems.Text = Qty
            lblServicesTotal.Text = Format(Services_Total, "0.00")

            lblServices_LineDiscountTotal.Text = Format(Services_Total - Services_NettTotal, "0.00")
            lblServicesNett.Text = Format(Services_NettTotal - (Services_NettTotal * CDbl(lblServices_OverallDiscount.Text)) / 100, "0.00")

            lblProductsTotal.Text = Format(Products_Total, "0.00")
            lblProducts_LineDiscount.Text = Format(Products_Total - Products_NettTotal, "0.00")
            ' The value set here is replaced below by the per-row calculation, which skips rows
            ' flagged in column 22 and rounds each row.
            lblProductsNett.Text = Format(Products_NettTotal - (Products_NettTotal * CDbl(lblProducts_OverallDiscount.Text)) / 100, "0.00")

            Dim NettAmount As Decimal
            NettAmount = 0
            For i = 1 To grdSales.Rows.Count - 1
                If GetBooleanValue(grdSales.Item(i, 22)) = False Then
                    NettAmount = NettAmount + CDbl(FormatNumber(grdSales.Item(i, 9) - CDbl(FormatNumber((grdSales.Item(i, 9) * lblProducts_OverallDiscount.Text) / 100.0, 2)), 2))
                Else
                    NettAmount = NettAmount + CDbl(FormatNumber(grdSales.Item(i, 9), 2))
                End If
            Next

            lblProductsNett.Text = FormatNumber(NettAmount, 2)

            ' The promotion check reads the nett labels, so it must run after they are written.
            ' Then the amount to pay and the loyalty discount are refreshed.
            Check_SpentAmount_Promotion()

            Call UpdateNettAmount()
            REFRESHLOYALTYDISC()


        Catch
            ' Any failure is logged and reported to the user, and the labels written before the
            ' failure stay as they are.
            CaptureFailedLog(Err.Description, "FillTotals-" & Me.Name)
            MsgBox("Error in Updating Totals " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Amount to pay = services nett + products nett - deposit. For example, 20.00 + 15.50 - 5.00 =
    ''' 30.50.
    ''' </summary>
    Sub UpdateNettAmount()
        Try
            lblNettAmounttoPay.Text = CDec(lblServicesNett.Text) + CDec(lblProductsNett.Text) - CDec(lblDeposit.Text)
            ' Two decimals with digit grouping off, so the button shows 1234.50 rather than
            ' 1,234.50.
            cmdExactValue.Text = FormatNumber(lblNettAmounttoPay.Text, 2, , , False)
            ' Rounds up to a whole unit: 12.01 becomes 13, and 12.00 stays 12.
            cmdNearestValue.Text = Math.Ceiling(CDec(lblNettAmounttoPay.Text))

            If HasSecondMonitor = True Then
                ' The second monitor receives only the products nett.
                SecondMonitor_Total = lblProductsNett.Text
            End If
        Catch
            CaptureFailedLog(Err.Description, "UpdateNettAmount-" & Me.Name)
        End Try
    End Sub


    ''' <summary>
    ''' Asks the stored procedure for a promotion that matches the current spend and reads only the
    ''' first row returned. The promotion percentage replaces the overall discount only when it is
    ''' larger than the current one, the user has not entered a discount, and that side's nett is
    ''' above zero.
    ''' </summary>
    Private Sub Check_SpentAmount_Promotion()
        Dim nettamount As Decimal
        Dim Percentage As Decimal

        Try

            nettamount = (CDec(lblServicesNett.Text) + CDec(lblProductsNett.Text)) - CDec(lblDeposit.Text)

            Dim dtDeal As DataTable = LoadDataTable("Sp_GetSpentAmountPromotion " & nettamount)

            If dtDeal.Rows.Count > 0 Then

                If dtDeal.Rows(0).Item("OverallDiscountPercentage") > CDec(lblServices_OverallDiscount.Text) And UserEntered_Services_OverallDisc = False Then
                    If CDec(lblServicesNett.Text) > 0 Then
                        UserEntered_Services_OverallDisc = False
                        lblServices_OverallDiscount.Text = Format(dtDeal.Rows(0).Item("OverallDiscountPercentage"), "0.00")
                        Percentage = CDec(dtDeal.Rows(0).Item("OverallDiscountPercentage"))
                        ' Nett is recomputed from the total minus line discounts, not from the old
                        ' nett, so discounts do not stack. For example, 100 - 10 at 5% gives
                        ' 85.50.
                        nettamount = CDec(lblServicesTotal.Text) - CDec(lblServices_LineDiscountTotal.Text)
                        lblServicesNett.Text = Format(nettamount - ((nettamount * Percentage) / 100), "0.00")
                    End If
                End If
                If dtDeal.Rows(0).Item("OverallDiscountPercentage") > CDec(lblProducts_OverallDiscount.Text) And UserEntered_Products_OverallDisc = False Then
                    If CDec(lblProductsNett.Text) > 0 Then


                        UserEntered_Products_OverallDisc = False
                        lblProducts_OverallDiscount.Text = Format(dtDeal.Rows(0).Item("OverallDiscountPercentage"), "0.00")
                        ' Only the products label stores the promotion name in Tag, which the
                        ' discount keypad later shows as the reason.
                        lblProducts_OverallDiscount.Tag = getStringValue(dtDeal.Rows(0).Item("Promotion_Name"), True)
                        Percentage = CDec(dtDeal.Rows(0).Item("OverallDiscountPercentage"))
                        nettamount = CDec(lblProductsTotal.Text) - CDec(lblProducts_LineDiscount.Text)
                        lblProductsNett.Text = Format(nettamount - ((nettamount * Percentage) / 100), "0.00")
                    End If
                End If


            End If

            ' Runs whether or not a promotion matched, so the amount to pay always reflects the
            ' labels.
            Call UpdateNettAmount()

            dtDeal.Dispose()
            dtDeal = Nothing

        Catch
            CaptureFailedLog(Err.Description, "Check_SpentAmount_Promotion-" & Me.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Every child of grpServices is cast to Label, so this expects the group to hold only labels.
    ''' </summary>
    Private Sub UpdateRowColors()
        Dim objCtrl As Control

        grpServices.BackColor = Color.Beige
        For Each objCtrl In grpServices.Controls
            CType(objCtrl, Label).BackColor = Color.Beige
        Next


    End Sub


    ''' <summary>
    ''' Does anything only when gHasWeight is "HasWeight" and the code has at least 12 characters,
    ''' so the Substring calls always have enough text.
    ''' </summary>
    Private Sub CALLWEIGHINGCODE()
        If gHasWeight = "HasWeight" Then
            If txtProductCode.TextLength >= 12 Then
                ' A weighed-item barcode starts with "2" and has 12 or 13 characters, or starts
                ' with "02" and has 13.
                If (txtProductCode.Text.Substring(0, 1) = "2" And Len(txtProductCode.Text) = 12) Or (txtProductCode.Text.Substring(0, 1) = "2" And Len(txtProductCode.Text) = 13) Or (txtProductCode.Text.Substring(0, 2) = "02" And Len(txtProductCode.Text) = 13) Then

                    Dim rs1 As DataTable = LoadDataTable("GetProductDetails_byBarcode '" & FixQuotes(txtProductCode.Text) & "'")

                    ' A known barcode is treated as weighed unless NotaweightProduct is set. An
                    ' unknown barcode is always treated as weighed.
                    If rs1.Rows.Count > 0 Then
                        If GetBooleanValue(rs1.Rows(0).Item("NotaweightProduct")) = False Then
                            Callweighingbarcode()
                        End If
                    Else
                        Callweighingbarcode()
                    End If

                End If

            End If

            ' The second check matches a 12-character code whose first character equals
            ' WeightCharacters. It calls Callweighingbarcode without looking the product up.
            If txtProductCode.TextLength >= 12 Then
                If (txtProductCode.Text.Substring(0, 1) = WeightCharacters And Len(txtProductCode.Text) = 12) Then
                    Callweighingbarcode()
                End If
            End If

        End If

    End Sub

End Class
