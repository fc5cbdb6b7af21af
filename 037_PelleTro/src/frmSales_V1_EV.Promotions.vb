' Applies the sales screen's price promotions to the grid grdSales and the totals labels. It
' covers a loyalty overall discount, family-group pricing, multi-product "buy X get Y" promotions
' and per-line price-reduction promotions. Each check reads stored-procedure or SQL results
' through FetchRs, scans grid rows starting at row 1, and rewrites PROD_PRICE, DISCOUNT, DISC_AMT
' and related columns. The DISCOUNT cell holds both an amount and a text marker, such as "@
' Promotions" or "@Family Grouping", and other checks search for these markers with InStr. The
' order in which these checks run therefore decides which lines each one can still touch. Failures
' are caught per method and logged with CaptureFailedLog, shown in a message box, or both.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.ComponentModel
Imports ADODB
Imports System.Math

Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the fixed loyalty amount into an overall discount percentage over the current goods
    ''' total, so the money off stays the same as lines change. For example, a products total of
    ''' 120, a line discount of 20 and LoyaltyDiscVal of 5 give TotalGoods 100, a percentage of
    ''' 5.0000 and a nett of 95.00. It only runs when the customer has loyalty, the amount is
    ''' positive and the overall discount is tagged as the loyalty discount.
    ''' </summary>
    Private Sub REFRESHLOYALTYDISC()
        Dim TotalGoods, DiscountPercentage As Decimal
        Dim intDiscount As Double
        If HasLoyalty = "Yes" And LoyaltyDiscVal > 0 And lblProducts_OverallDiscount.Tag = "Loyalty Discount" Then
            ' The base is the goods total after line discounts, so the percentage is taken on what
            ' remains to be discounted.
            TotalGoods = (getDecimalValue(lblProductsTotal.Text) - getDecimalValue(lblProducts_LineDiscount.Text))
            If TotalGoods > 0 Then
                DiscountPercentage = ((LoyaltyDiscVal / TotalGoods) * 100)
                intDiscount = DiscountPercentage
                ' Four decimals keep the percentage precise enough for the nett to reproduce the
                ' fixed loyalty amount when it is applied back.
                lblProducts_OverallDiscount.Text = Format(intDiscount, "0.0000")
                lblProductsNett.Text = Format(CDbl(TotalGoods) - ((CDbl(TotalGoods) * intDiscount) / 100), "0.00")
                UserEntered_Products_OverallDisc = True
                ' Called only after the label values and the user-entered flag are set, so the
                ' nett update works from the new percentage.
                UpdateNettAmount()
            Else
                ' With no goods left, the discount resets and the tag is cleared, so later calls
                ' skip the loyalty recalculation until the tag is set again.
                lblProducts_OverallDiscount.Text = "0.00"
                lblProducts_OverallDiscount.Tag = ""
            End If
            txtProductCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Prices every grid line in the same family group at the price for the group's combined
    ''' quantity. The family's product codes come from Sp_GetFamilyGroupItems. Matching rows are
    ''' collected and their quantities summed, then each row is refilled and repriced. For example,
    ''' two family rows with quantities 2 and 3 give Qty 5, and both rows receive the price returned
    ''' for quantity 5.
    ''' </summary>
    Private Sub CheckForFamilyGroup(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Dim i As Integer
        Dim RNum As String
        Dim Qty As Integer
        Try
            Dim rs1 As New ADODB.Recordset
            rs1 = FetchRs("Sp_GetFamilyGroupItems '" & Replace(CentralProductCode, "'", "''") & "'")
            If rs1.EOF = False Then
                While rs1.EOF = False
                    For i = 1 To grdSales.Rows.Count - 1
                        ' Rows already carrying the "@ Promotions" marker are left out, so family
                        ' pricing does not override a price-reduction promotion or count its
                        ' quantity.
                        If grdSales.Item(i, GRDSALES_COLS.CENTRAL_PRDCODE) = rs1(0).Value And InStr(grdSales.Item(i, GRDSALES_COLS.DISCOUNT), "@ Promotions") = 0 Then
                            ' RNum builds a "¬"-separated list of row indexes, and Qty accumulates
                            ' the quantity of every matched row.
                            If RNum = "" Then
                                RNum = i
                                Qty = grdSales.Item(i, GRDSALES_COLS.QTY)
                            Else
                                RNum = RNum & "¬" & i
                                Qty = Qty + grdSales.Item(i, GRDSALES_COLS.QTY)
                            End If
                        End If
                    Next
                    rs1.MoveNext()
                End While
            End If
            rs1.Close()
            If RNum <> "" Then
                Dim arr As Object
                arr = Split(RNum, "¬")
                For i = 0 To UBound(arr)
                    ' The combined family quantity is passed to the procedure, so the returned
                    ' ProductPrice is the price for the whole family's volume rather than for this
                    ' row alone.
                    str = "Sp_GetProductDetails_ProductCode '" & Replace(Convert.ToString(grdSales.Item(arr(i), GRDSALES_COLS.CENTRAL_PRDCODE)), "'", "''") & "'," & Qty & ",''"
                    rs1 = FetchRs(str)
                    Dim Temp As Integer
                    ' The row's own quantity is saved around FillGridAddFromRow and written back,
                    ' so each line keeps its quantity whatever the refill leaves in that cell.
                    Temp = grdSales.Item(arr(i), GRDSALES_COLS.QTY)
                    FillGridAddFromRow(str, arr(i), grdSales, True, "")
                    grdSales.Item(arr(i), GRDSALES_COLS.QTY) = Temp

                    Dim rsAddProd As New ADODB.Recordset
                    ' A second lookup at quantity 1 gives the ordinary unit price for PROD_PRICE.
                    ' The "@Family Grouping" marker is set so that UpdateRowAfterFamilyPricing
                    ' goes on to write the discount.
                    str = "Sp_GetProductDetails_ProductCode '" & Replace(Convert.ToString(grdSales.Item(arr(i), GRDSALES_COLS.CENTRAL_PRDCODE)), "'", "''") & "', 1 ,''"
                    rsAddProd = FetchRs(str)
                    If rsAddProd.EOF = False Then
                        grdSales.Item(arr(i), GRDSALES_COLS.PROD_PRICE) = rsAddProd("ProductPrice").Value
                        grdSales.Item(arr(i), GRDSALES_COLS.DISCOUNT) = "@Family Grouping"
                    End If
                    rsAddProd.Close()
                    rsAddProd = Nothing

                    ' The family price passed here is the ProductPrice from rs1, the
                    ' combined-quantity lookup, not the quantity-1 price just stored.
                    UpdateRowAfterFamilyPricing(arr(i), grdSales.Item(arr(i), GRDSALES_COLS.QTY), grdSales.Item(arr(i), GRDSALES_COLS.REASON_REF), rs1("ProductPrice").Value)
                    rs1.Close()
                Next
            End If
            rs1 = Nothing
        Catch ex As Exception
            CaptureFailedLog(Err.Description, "CheckForFamilyGroup" & "-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateRowAfterFamilyPricing(ByVal RowNum As Integer, ByVal Quantity As Integer, ByVal Discount As String, ByVal FamilyPrice As Decimal)
        Try
            grdSales.Item(RowNum, GRDSALES_COLS.QTY) = Quantity
            grdSales.Item(RowNum, GRDSALES_COLS.REASON_REF) = Discount
            ' With a non-empty reason the row is always repriced, because both outcomes of the
            ' inner test fall through to the writes below.
            If grdSales.Item(RowNum, GRDSALES_COLS.REASON_REF) <> "" Then
                If (grdSales.Item(RowNum, GRDSALES_COLS.DISC_AMT) / grdSales.Item(RowNum, GRDSALES_COLS.QTY)) > FamilyPrice Then
                End If
            Else
                ' With no reason, the row is repriced only if its current per-unit amount exceeds
                ' the family price or it already carries the "@Family Grouping" marker. Otherwise
                ' it is left unchanged.
                If (grdSales.Item(RowNum, GRDSALES_COLS.DISC_AMT) / grdSales.Item(RowNum, GRDSALES_COLS.QTY)) > FamilyPrice Then
                Else
                    If InStr(grdSales.Item(RowNum, GRDSALES_COLS.DISCOUNT), "@Family Grouping") > 0 Then
                    Else
                        Exit Sub
                    End If
                End If
            End If
            grdSales.Item(RowNum, GRDSALES_COLS.DISCOUNT) = Quantity * (grdSales.Item(RowNum, GRDSALES_COLS.PROD_PRICE) - FamilyPrice) & " @Family Grouping "
            grdSales.Item(RowNum, GRDSALES_COLS.DISC_AMT) = FamilyPrice * Quantity

        Catch ex As Exception
            CaptureFailedLog(Err.Description, "UpdateRowAfterFamilyPricing" & "-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the multi-product promotions for a product that the current grid qualifies for. Each
    ''' promotion lists buying and getting codes separated by "¬". Every buying code needs a single
    ''' grid row with enough quantity, and so does every getting code. The qualifying promotion
    ''' detail IDs are joined with "~" and passed to UpdateFreeProductPromotion.
    ''' </summary>
    Private Sub CheckForFreeProductPromotionNew(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Dim rs As ADODB.Recordset
        Dim Buying_CentralProductArr, Getting_CentralProductArr As Object
        Dim i, j, k As Integer
        Dim strPromotionalDetailId, strBuyingCentralProduct, strGettingCentralProduct, Strdiscpercent, strBuyingQty, _
        strGettingQty As String
        Dim dblDisc_Per1 As Decimal
        Dim BuyQty As Long
        Dim BuyingProductFound As Boolean
        Dim GettingProductFound As Boolean
        Dim strPromotionName As String


        Try
            str = "Sp_GetFreeProducts_Multi_Promotion '" & Replace(CentralProductCode, "'", "''") & "'"
            rs = New ADODB.Recordset
            rs = FetchRs(str)
            If rs.EOF Then
                rs.Close()
                rs = Nothing
                Exit Sub
            Else
                If rs.EOF = False Then
                    While rs.EOF = False
                        Buying_CentralProductArr = Split(rs("Buying_CentralProductCode").Value, "¬")
                        Getting_CentralProductArr = Split(rs("Getting_CentralProductCode").Value, "¬")

                        'CHANGE FOR ADDITIONAL GETTING ITEM - 30 Aug
                        For k = 0 To UBound(Buying_CentralProductArr)
                            BuyingProductFound = False
                            BuyQty = 0
                            For j = 0 To UBound(Getting_CentralProductArr)
                                ' When a product is both bought and received, its row must hold
                                ' both quantities. For example, buy 2 get 1 of the same item needs
                                ' a row quantity of at least 3.
                                If Buying_CentralProductArr(k) = Getting_CentralProductArr(j) Then
                                    BuyQty = CLng(rs("Buying_Qty").Value) + CLng(rs("Getting_Qty").Value)
                                End If
                            Next
                            If BuyQty = 0 Then
                                BuyQty = rs("Buying_Qty").Value
                            End If
                            For i = 1 To grdSales.Rows.Count - 1
                                ' Each row is tested on its own, so quantities split across
                                ' several rows of the same product are not added together.
                                If grdSales.Item(i, GRDSALES_COLS.CENTRAL_PRDCODE) = Buying_CentralProductArr(k) And BuyQty <= CLng(grdSales.Item(i, GRDSALES_COLS.QTY)) Then
                                    BuyingProductFound = True
                                End If
                            Next
                            ' One missing buying product disqualifies the promotion, and BuyingProductFound
                            ' stays False.
                            If BuyingProductFound = False Then
                                Exit For
                            End If
                        Next

                        'CHECK IF GETTING PRODUCTS ARE IN THE GRID AND IF THE QTY ALLOWS FOR PR - 30 Aug
                        For j = 0 To UBound(Getting_CentralProductArr)
                            GettingProductFound = False
                            For i = 1 To grdSales.Rows.Count - 1
                                If grdSales.Item(i, GRDSALES_COLS.CENTRAL_PRDCODE) = Getting_CentralProductArr(j) And CLng(rs("Getting_Qty").Value) <= CLng(grdSales.Item(i, GRDSALES_COLS.QTY)) Then
                                    GettingProductFound = True
                                End If
                            Next
                            If GettingProductFound = False Then
                                Exit For
                            End If
                        Next

                        If GettingProductFound = True And BuyingProductFound = True Then
                            ' The name is overwritten by each qualifying promotion, so the name
                            ' passed on is that of the last qualifying row read.
                            strPromotionName = getStringValue(rs("Promotion_Name").Value, True)
                            ' The first qualifying promotion sets dblDisc_Per1, the highest
                            ' percentage seen so far.
                            If strPromotionalDetailId = "" Then
                                strPromotionalDetailId = rs("Promotion_DetailID").Value
                                strBuyingCentralProduct = rs("Buying_CentralProductCode").Value
                                strBuyingQty = rs("Buying_Qty").Value
                                strGettingCentralProduct = rs("Getting_CentralProductCode").Value
                                strGettingQty = rs("Getting_Qty").Value
                                Strdiscpercent = rs("Discount_Percentage").Value
                                dblDisc_Per1 = CDec(CStr(rs("Discount_Percentage").Value))
                            Else
                                ' A promotion with a percentage no higher than the current highest
                                ' is appended. A higher one is prepended and becomes the new
                                ' highest. Percentages 10, 20 and 15 therefore end up in the order
                                ' "20~10~15", with the largest first but the rest in arrival
                                ' order.
                                If rs("Discount_Percentage").Value <= dblDisc_Per1 Then
                                    strPromotionalDetailId = strPromotionalDetailId & "~" & CStr(rs("Promotion_DetailID").Value)
                                    strBuyingCentralProduct = strBuyingCentralProduct & "~" & rs("Buying_CentralProductCode").Value
                                    strBuyingQty = strBuyingQty & "~" & CStr(rs("Buying_Qty").Value)
                                    strGettingCentralProduct = strGettingCentralProduct & "~" & rs("Getting_CentralProductCode").Value
                                    strGettingQty = strGettingQty & "~" & CStr(rs("Getting_Qty").Value)
                                    Strdiscpercent = Strdiscpercent & "~" & CStr(rs("Discount_Percentage").Value)
                                Else
                                    strPromotionalDetailId = CStr(rs("Promotion_DetailID").Value) & "~" & strPromotionalDetailId
                                    strBuyingCentralProduct = rs("Buying_CentralProductCode").Value & "~" & strBuyingCentralProduct
                                    strBuyingQty = CStr(rs("Buying_Qty").Value) & "~" & strBuyingQty
                                    strGettingCentralProduct = rs("Getting_CentralProductCode").Value & "~" & strGettingCentralProduct
                                    strGettingQty = CStr(rs("Getting_Qty").Value) & "~" & strGettingQty
                                    Strdiscpercent = CStr(rs("Discount_Percentage").Value) & "~" & Strdiscpercent
                                    dblDisc_Per1 = rs("Discount_Percentage").Value
                                End If
                            End If
                        End If
                        rs.MoveNext()
                    End While
                End If
                rs.Close()
                rs = Nothing

                If strPromotionalDetailId <> "" Then
                    UpdateFreeProductPromotion(strPromotionalDetailId, strPromotionName)
                End If
            End If
        Catch ex As Exception
            CaptureFailedLog(Err.Description, "CheckForFreeProductPromotionNew" & "-" & Me.Name)
        End Try
    End Sub


    ''' <summary>
    ''' Applies the chosen promotions one after another in list order. Each "~"-separated detail ID
    ''' is looked up in Promotions_Detail, and its buying and getting terms are passed to
    ''' UpdateGridForFreeProductPromotion with a single promotion name for all of them.
    ''' </summary>
    Private Sub UpdateFreeProductPromotion(ByVal PromotionalDetailIds As String, Optional ByVal promotionname As String = "")
        Dim PrmDetId As Object
        Dim i As Integer
        PrmDetId = Split(PromotionalDetailIds, "~")
        For i = 0 To UBound(PrmDetId)
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Select * from Promotions_Detail where Promotion_DetailId=" & PrmDetId(i))
            If rs.EOF = False Then
                UpdateGridForFreeProductPromotion(rs("Buying_CentralProductCode").Value, rs("Getting_CentralProductCode").Value, rs("Buying_Qty").Value,
                                                  rs("Getting_Qty").Value, rs("Discount_Percentage").Value, promotionname)
            End If
            rs.Close()
            rs = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Applies a percentage price-reduction promotion to one grid row. The row is discounted only
    ''' when the promoted unit price beats its current per-unit amount and some units are not yet
    ''' counted in PROMO_QTY.
    ''' </summary>
    Private Sub CheckForPriceReductionPromotion1(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Try
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Sp_GetFreeProductsPromotion '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & "")
            If rs.EOF = False Then
                Dim DiscPerQty As Decimal
                Dim Discount_Value As Decimal
                ' DISC_AMT divided by QTY is the row's current effective price per unit.
                DiscPerQty = grdSales.Item(RowNumber, GRDSALES_COLS.DISC_AMT) / grdSales.Item(RowNumber, GRDSALES_COLS.QTY)
                Discount_Value = (rs("ProductPrice").Value * rs("Discount_Percentage").Value) / 100
                ' For example, a price of 10 at 20% gives a promoted price of 8, which replaces a
                ' current per-unit amount of 9 but not one of 7.
                If rs("ProductPrice").Value - Discount_Value < DiscPerQty Then
                    If getDecimalValue(grdSales.Item(RowNumber, GRDSALES_COLS.QTY)) - getDecimalValue(grdSales.Item(RowNumber, GRDSALES_COLS.PROMO_QTY)) > Decimal.Zero Then
                        ' The units not yet counted in PROMO_QTY are added and the whole line is
                        ' discounted. For example, with a price of 10, 20%, quantity 5 and promo
                        ' quantity 2, all 5 units get 2.00 off. The discount is 10, DISC_AMT
                        ' becomes 40 and PROMO_QTY becomes 5.
                        Dim AppliedPromoQuantity = getDecimalValue(grdSales.Item(RowNumber, GRDSALES_COLS.QTY)) - getDecimalValue(grdSales.Item(RowNumber, GRDSALES_COLS.PROMO_QTY))
                        Discount_Value = (getDecimalValue(grdSales.Item(RowNumber, GRDSALES_COLS.PROMO_QTY)) + AppliedPromoQuantity) * ((rs("ProductPrice").Value * rs("Discount_Percentage").Value) / 100)
                        'Update Disc_Amt Coloumn
                        grdSales.Item(RowNumber, GRDSALES_COLS.PROD_PRICE) = rs("ProductPrice").Value
                        ' The "@ Promotions" marker written here is what CheckForFamilyGroup tests
                        ' to skip this row.
                        grdSales.Item(RowNumber, GRDSALES_COLS.DISCOUNT) = Discount_Value & " @ Promotions" & " - " & getStringValue(rs("Promotion_name").Value, True)
                        grdSales.Item(RowNumber, GRDSALES_COLS.REASON_REF) = ""
                        ' DISC_AMT holds the line total after the discount, not the discount
                        ' itself.
                        grdSales.Item(RowNumber, GRDSALES_COLS.DISC_AMT) = (grdSales.Item(RowNumber, GRDSALES_COLS.QTY) * grdSales.Item(RowNumber, GRDSALES_COLS.PROD_PRICE)) - Discount_Value
                        grdSales.Item(RowNumber, GRDSALES_COLS.PROMO_QTY) = getDecimalValue(grdSales.Item(RowNumber, GRDSALES_COLS.PROMO_QTY)) + AppliedPromoQuantity
                        ' RowPromoQty is kept equal to PROMO_QTY after each application.
                        grdSales.Item(RowNumber, GRDSALES_COLS.RowPromoQty) = grdSales.Item(RowNumber, GRDSALES_COLS.PROMO_QTY)
                    End If
                End If
            End If
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            ' Unlike the other checks, this one only shows the error and does not call
            ' CaptureFailedLog.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

End Class
