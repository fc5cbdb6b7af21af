' Applies pricing rules to the rows of grdSales, the sales grid. It recasts a loyalty amount as an
' overall discount percentage. It also applies family-group pricing, multi-product free-product
' promotions and per-product price-reduction promotions. Grid rows start at 1. Column 0 holds the
' product code, 5 the quantity, 6 the unit price, 7 a discount text with a marker, 8 a discount
' entry, 9 the line total and 11 the quantity already given a promotion. Product codes go into
' stored-procedure calls through FetchRs with single quotes doubled. Family grouping skips rows
' the price-reduction routine marked "@ Promotions", and qualifying free-product promotions travel
' as a "~" list of detail ids.
Imports System
Imports ADODB
Imports System.Drawing.Printing
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports EMS_GiftCardService
Imports PelleTro.redeemLoyaltyPoints
Imports System.ServiceModel
Imports PelleTro.ServiceProductSearch
Imports PelleTro.ServiceDataAbstractions

Partial Public Class frmSales_V1
    Inherits System.Windows.Forms.Form

    'Multi Promotions-22-09-2014

    'Loyalty 20122014


    Private Sub REFRESHLOYALTYDISC()
        'Loyalty 20122014
        Dim LineDiscountAmountAfterOverAll As Decimal
        Dim OverallDiscPer As Double
        ' Runs only while the overall discount slot belongs to the loyalty discount; clearing the
        ' tag below means later calls do nothing until the tag is set again.
        If HasLoyalty = "Yes" And LoyaltyDiscVal > 0 And lblProducts_OverallDiscount.Tag = "Loyalty Discount" Then
            ' The loyalty amount becomes a percentage of the total left after line discounts. For
            ' example, a total of 120 with line discounts of 20 gives a base of 100, so a loyalty
            ' amount of 15 shows as 15.0000 and the nett becomes 85.00.
            LineDiscountAmountAfterOverAll = getDecimalValue(lblProductsTotal.Text) - getDecimalValue(lblProducts_LineDiscount.Text)
            If LineDiscountAmountAfterOverAll > 0 Then
                OverallDiscPer = (LoyaltyDiscVal / LineDiscountAmountAfterOverAll) * 100
                lblProducts_OverallDiscount.Text = Format(OverallDiscPer, "0.0000")
                lblProductsNett.Text = Format(LineDiscountAmountAfterOverAll - ((LineDiscountAmountAfterOverAll * OverallDiscPer) / 100), "0.00")
                ' The percentage is flagged as user-entered before the nett totals are refreshed.
                UserEntered_Products_OverallDisc = True
                UpdateNettAmount()
            Else
                ' With nothing left after line discounts no percentage can be computed, so the
                ' discount is zeroed and the loyalty tag removed.
                lblProducts_OverallDiscount.Text = "0.00"
                lblProducts_OverallDiscount.Tag = ""
            End If
            txtProductCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reprices every grid row whose product belongs to the same family group as the given code,
    ''' using the price looked up for the group's combined quantity.
    ''' </summary>
    Private Sub CheckForFamilyGroup(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Try
            Dim CalculateRs As New Recordset
            ' Each record's first field is a product code in the family group, matched against
            ' column 0 of every row.
            CalculateRs = FetchRs("Sp_GetFamilyGroupItems '" & Replace(CentralProductCode, "'", "''") & "'")
            Dim RowCtr As Integer
            Dim RowIndexs As String = ""
            Dim qty As Integer
            If CalculateRs.EOF = False Then
                While CalculateRs.EOF = False
                    For RowCtr = 1 To grdSales.Rows.Count - 1
                        ' Rows already priced by a promotion are skipped. Matching row indices are
                        ' joined with ¬ and their quantities summed, so rows of 2 and 3 units give
                        ' a group quantity of 5.
                        If (grdSales(RowCtr, 0) = CalculateRs(0).Value) And (InStr(grdSales(RowCtr, 7), "@ Promotions") = 0) Then
                            If RowIndexs = "" Then
                                RowIndexs = RowCtr
                                qty = grdSales(RowCtr, 5)
                            Else
                                RowIndexs = RowIndexs & "¬" & RowCtr
                                qty = qty + grdSales(RowCtr, 5)
                            End If
                        End If
                    Next
                    CalculateRs.MoveNext()
                End While
            End If
            CalculateRs.Close()

            If RowIndexs <> "" Then
                Dim rws As Object
                rws = Split(RowIndexs, "¬")
                For RowCtr = 0 To UBound(rws)
                    ' The lookup uses the group quantity, so each row is priced for the whole
                    ' group rather than for its own units.
                    str = "Sp_GetProductDetails_ProductCode '" & Replace(grdSales(rws(RowCtr), 0) & "", "'", "''") & "'," & qty & ",''"
                    CalculateRs = FetchRs(str)
                    ' FillGridAddFromRow rewrites the row from the lookup, so the row's own
                    ' quantity is saved first and put back afterwards.
                    Dim ExistingQ As Integer = grdSales(rws(RowCtr), 5)
                    FillGridAddFromRow(str, rws(RowCtr), grdSales, True, "")
                    grdSales(rws(RowCtr), 5) = ExistingQ
                    Dim RsFG As New Recordset
                    ' A second lookup for a single unit puts the list price in column 6 and marks
                    ' the row; the repricing step reads both to work out the saving.
                    str = "Sp_GetProductDetails_ProductCode '" & Replace(grdSales(rws(RowCtr), 0) & "", "'", "''") & "', 1 " & ",''"
                    RsFG = FetchRs(str)
                    If Not RsFG.EOF Then
                        grdSales(rws(RowCtr), 6) = RsFG.Fields("ProductPrice").Value
                        grdSales(rws(RowCtr), 7) = "@Family Grouping"
                    End If
                    RsFG.Close()
                    RsFG = Nothing
                    ' The group-quantity price becomes the family price. For example, a unit price
                    ' of 10, a group price of 8 and a row of 2 units give a discount text of 4 and
                    ' a line total of 16.
                    UpdateRowAfterFamilyPricing(rws(RowCtr), grdSales(rws(RowCtr), 5), grdSales(rws(RowCtr), 8), CalculateRs.Fields("ProductPrice").Value)
                    CalculateRs.Close()
                Next
            End If
            CalculateRs = Nothing
        Catch ex As Exception
            ' Failures are logged and shown, and rows already repriced earlier in the loop stay as
            ' they are.
            CaptureFailedLog(Err.Description, "CheckForFamilyGroup-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the quantity and discount into the row, then sets the line total to the family price
    ''' times the quantity and records the saving against the list price in column 6.
    ''' </summary>
    Private Sub UpdateRowAfterFamilyPricing(ByVal RowNum As Integer, ByVal Quantity As Integer, ByVal Discount As String, ByVal FamilyPrice As Decimal)
        Try
            grdSales(RowNum, 5) = Quantity
            grdSales(RowNum, 8) = Discount
            ' When a discount entry is present, the family price is applied in every case.
            If grdSales(RowNum, 8) <> "" Then
                If (grdSales(RowNum, 9) / grdSales(RowNum, 5) > FamilyPrice) Or True Then
                    grdSales(RowNum, 7) = (Quantity * (grdSales(RowNum, 6) - FamilyPrice)) & " @Family Grouping "
                    grdSales(RowNum, 9) = FamilyPrice * Quantity
                End If
            Else
                ' Column 9 over column 5 is the current unit price. Without a discount entry, the
                ' family price applies when it is lower than that or when the row carries the
                ' family marker, which CheckForFamilyGroup sets just before calling.
                If (grdSales(RowNum, 9) / grdSales(RowNum, 5) > FamilyPrice) OrElse InStr(grdSales(RowNum, 7), "@Family Grouping") > 0 Then
                    grdSales(RowNum, 7) = (Quantity * (grdSales(RowNum, 6) - FamilyPrice)) & " @Family Grouping "
                    grdSales(RowNum, 9) = FamilyPrice * Quantity
                End If
            End If
        Catch ex As Exception
            CaptureFailedLog(Err.Description, "UpdateRowAfterFamilyPricing-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    'Multi Promotions-22-09-2014
    Private Sub CheckForFreeProductPromotionNew(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        ' Finds every free-product promotion whose buying and getting products are all in the grid
        ' in enough quantity. It ranks the highest discount first and hands the detail ids to
        ' UpdateFreeProductPromotion.
        Try
            ' Each record is one promotion detail whose buying and getting codes are ¬-separated
            ' lists.
            str = "Sp_GetFreeProducts_Multi_Promotion '" & Replace(CentralProductCode, "'", "''") & "'"
            Dim rs As New Recordset
            rs = FetchRs(str)
            If rs.EOF Then
                rs.Close()
                rs = Nothing
                Exit Sub
            End If
            Dim PromotionalDetailIds As String = ""
            Dim FreeCentralProductCode As String = ""
            Dim FreeCentralProductQty As String = ""
            Dim Discount_Percentage As String = ""
            Dim OkDisc As Decimal
            Dim BuyingCentralProductCode As String = ""
            Dim BuyingProductCodeQty As String = ""
            Dim PromotionNam As String
            If Not rs.EOF Then
                While rs.EOF = False
                    Dim buyingsplt As Object
                    Dim gettingsplt As Object
                    buyingsplt = Split(rs.Fields("Buying_CentralProductCode").Value, "¬")
                    gettingsplt = Split(rs.Fields("Getting_CentralProductCode").Value, "¬")
                    Dim BuyingProductFound As Boolean
                    ' Every buying code must be met by a single grid row holding enough units;
                    ' separate rows of the same product are not added together. The loop stops at
                    ' the first unmet code.
                    For i = 0 To UBound(buyingsplt)
                        BuyingProductFound = False
                        Dim BuyQty As Long = 0
                        For j = 0 To UBound(gettingsplt)
                            ' When a code is both bought and given, one row must hold both
                            ' quantities, so buy 2 get 1 of the same product needs 3 units.
                            If buyingsplt(i) = gettingsplt(j) Then
                                BuyQty = CLng(rs.Fields("Buying_Qty").Value) + CLng(rs.Fields("Getting_Qty").Value)
                            End If
                        Next
                        If BuyQty = 0 Then
                            BuyQty = rs.Fields("Buying_Qty").Value
                        End If
                        For x As Integer = 1 To grdSales.Rows.Count - 1
                            If (grdSales(x, 0) = buyingsplt(i)) And (BuyQty <= CLng(grdSales(x, 5))) Then
                                BuyingProductFound = True
                            End If
                        Next
                        If BuyingProductFound = False Then
                            Exit For
                        End If
                    Next
                    Dim GettingProductFound As Boolean = False
                    ' Every getting code likewise needs one row holding at least the getting
                    ' quantity, stopping at the first that fails.
                    For g = 0 To UBound(gettingsplt)
                        GettingProductFound = False
                        For h = 1 To grdSales.Rows.Count - 1
                            If (grdSales(h, 0) = gettingsplt(g)) And (CLng(rs.Fields("Getting_Qty").Value) <= CLng(grdSales(h, 5))) Then
                                GettingProductFound = True
                            End If
                        Next
                        If GettingProductFound = False Then
                            Exit For
                        End If
                    Next
                    ' Qualifying promotions are kept in "~" lists, and OkDisc holds the highest
                    ' discount so far. A promotion with a higher discount goes first and supplies
                    ' the name; any other is appended. Discounts of 10, 5, 20 and 15 end as 20,
                    ' 10, 5, 15, so only the first entry is sure to be the best.
                    If GettingProductFound = True And BuyingProductFound = True Then
                        If PromotionalDetailIds = "" Then
                            PromotionalDetailIds = rs.Fields("Promotion_DetailID").Value
                            PromotionNam = getStringValue(rs.Fields("Promotion_Name").Value, True)

                            BuyingCentralProductCode = rs.Fields("Buying_CentralProductCode").Value
                            BuyingProductCodeQty = rs.Fields("Buying_Qty").Value
                            FreeCentralProductCode = rs.Fields("Getting_CentralProductCode").Value
                            FreeCentralProductQty = rs.Fields("Getting_Qty").Value
                            Discount_Percentage = rs.Fields("Discount_Percentage").Value
                            OkDisc = CStr(rs.Fields("Discount_Percentage").Value)
                        Else
                            If rs.Fields("Discount_Percentage").Value <= OkDisc Then
                                PromotionalDetailIds = PromotionalDetailIds & "~" & rs.Fields("Promotion_DetailID").Value

                                BuyingCentralProductCode = BuyingCentralProductCode & "~" & rs.Fields("Buying_CentralProductCode").Value
                                BuyingProductCodeQty = BuyingProductCodeQty & "~" & rs.Fields("Buying_Qty").Value
                                FreeCentralProductCode = FreeCentralProductCode & "~" & rs.Fields("Getting_CentralProductCode").Value
                                FreeCentralProductQty = FreeCentralProductQty & "~" & rs.Fields("Getting_Qty").Value
                                Discount_Percentage = Discount_Percentage & "~" & rs.Fields("Discount_Percentage").Value
                            Else
                                PromotionalDetailIds = rs.Fields("Promotion_DetailID").Value & "~" & PromotionalDetailIds

                                BuyingCentralProductCode = rs.Fields("Buying_CentralProductCode").Value & "~" & BuyingCentralProductCode
                                BuyingProductCodeQty = rs.Fields("Buying_Qty").Value & "~" & BuyingProductCodeQty
                                FreeCentralProductCode = rs.Fields("Getting_CentralProductCode").Value & "~" & FreeCentralProductCode
                                FreeCentralProductQty = rs.Fields("Getting_Qty").Value & "~" & FreeCentralProductQty
                                Discount_Percentage = rs.Fields("Discount_Percentage").Value & "~" & Discount_Percentage
                                OkDisc = rs.Fields("Discount_Percentage").Value
                                PromotionNam = getStringValue(rs.Fields("Promotion_Name").Value, True)
                            End If
                        End If
                    End If
                    rs.MoveNext()
                End While
            End If
            rs.Close()
            rs = Nothing
            If PromotionalDetailIds <> "" Then
                UpdateFreeProductPromotion(PromotionalDetailIds, PromotionNam)

            End If
        Catch ex As Exception
            ' Errors are only logged here; no message is shown.
            CaptureFailedLog(Err.Description, "CheckForFreeProductPromotionNew-" & Me.Name)
        End Try

    End Sub

    'Multi Promotions-22-09-2014
    Private Sub UpdateFreeProductPromotion(ByVal PromotionalDetailIds As String, Optional ByVal promotionname As String = "")
        ' Re-reads each detail in list order, so the best discount is applied first, and passes
        ' the same promotion name for every entry. Each id is placed unquoted in the query, so the
        ' list must hold the numeric ids built by CheckForFreeProductPromotionNew.
        Dim splt As Object
        splt = Split(PromotionalDetailIds, "~")
        For i = 0 To UBound(splt)

            Dim rs As New Recordset
            rs = FetchRs("Select * from Promotions_Detail where Promotion_DetailId=" & splt(i))

            If Not rs.EOF Then
                UpdateGridForFreeProductPromotion(rs.Fields("Buying_CentralProductCode").Value, rs.Fields("Getting_CentralProductCode").Value, rs.Fields("Buying_Qty").Value, rs.Fields("Getting_Qty").Value, rs.Fields("Discount_Percentage").Value, promotionname)
            End If
            rs.Close()
            rs = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Applies a percentage price-reduction promotion to one row when the promoted unit price beats
    ''' the row's current unit price, covering units added since the promotion was last applied.
    ''' </summary>
    Private Sub CheckForPriceReductionPromotion1(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Try
            'Sp_GetFreeProductsPromotion
            Dim rs As New Recordset
            Dim OldDisAmount1 As Decimal
            Dim OldDisSubTotal As Decimal
            rs = FetchRs("Sp_GetFreeProductsPromotion '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & "")
            If Not rs.EOF Then
                ' The current unit price is the line total over the quantity. For example, a total
                ' of 50 over 5 units is 10, and a price of 10 at 20% gives 8, which is lower, so
                ' the promotion applies.
                OldDisSubTotal = grdSales(RowNumber, 9) / (grdSales(RowNumber, 5))
                OldDisAmount1 = (rs.Fields("ProductPrice").Value * rs.Fields("Discount_Percentage").Value / 100)
                If rs.Fields("ProductPrice").Value - OldDisAmount1 < OldDisSubTotal Then
                    ' Column 11 holds the quantity already given this promotion; the promotion is
                    ' extended to the quantity added since then.
                    If getDecimalValue(grdSales(RowNumber, 5)) - getDecimalValue(grdSales(RowNumber, 11)) > 0 Then
                        Dim qty As Decimal = getDecimalValue(grdSales(RowNumber, 5)) - getDecimalValue(grdSales(RowNumber, 11))
                        OldDisAmount1 = (getDecimalValue(grdSales(RowNumber, 11)) + qty) * (rs.Fields("ProductPrice").Value * rs.Fields("Discount_Percentage").Value / 100)
                        ' The list price goes into column 6, the discount entry in column 8 is
                        ' cleared, and the line total is rebuilt from the promotion.
                        grdSales(RowNumber, 6) = rs.Fields("ProductPrice").Value
                        grdSales(RowNumber, 7) = OldDisAmount1 & " @ Promotions - " & getStringValue(rs.Fields("Promotion_name").Value, True)
                        grdSales(RowNumber, 8) = ""
                        ' For example, a price of 10 at 20% with a quantity of 5 and 2 already
                        ' promoted gives a discount of 10 on all 5 units and a line total of 40.
                        grdSales(RowNumber, 9) = (grdSales(RowNumber, 5) * grdSales(RowNumber, 6)) - OldDisAmount1
                        ' Column 11 now equals the full quantity, so a repeat call with no new
                        ' units changes nothing; column 26 keeps a copy.
                        grdSales(RowNumber, 11) = getDecimalValue(grdSales(RowNumber, 11)) + qty
                        grdSales(RowNumber, 26) = grdSales(RowNumber, 11)
                    End If
                End If
            End If
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            ' Errors here are shown in a message box but not logged.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
End Class
