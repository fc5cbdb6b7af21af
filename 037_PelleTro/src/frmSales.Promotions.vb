' Applies three kinds of promotional pricing to rows of the sales grid grdSales, reading promotion
' data through FetchRs calls to stored procedures and tables. Family grouping pools the quantities
' of related products not already under a promotion, reprices each of those rows at the tier for
' the pooled total, and UpdateRowAfterFamilyPricing writes the saving text and line total. The
' free-product check tests each multi-product promotion for a product against the grid, orders the
' qualifying ones by discount and hands their IDs to UpdateFreeProductPromotion, which loads each
' detail row and passes it to UpdateGridForFreeProductPromotion. The price-reduction check
' replaces a row's pricing only when the promotion beats its current unit price. All of them read
' the grid as column 0 product code, 5 quantity, 6 unit price, 7 promotion text, 8 discount and 9
' line total, and several build query text in the form-level str field.
Imports PelleTro.modTeldeNia
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices

Partial Public Class frmSales
    Inherits Form

#Region "NEW PROMOTIONS IN 3.0 categories"


    ''' <summary>
    ''' Family pricing for one product. Errors end the routine with a message box, and rows already
    ''' processed keep their changes.
    ''' </summary>
    Private Sub CheckForFamilyGroup(ByVal RowNumber As Integer, _
                           ByVal CentralProductCode As String, _
                          ByVal Quantity As Integer, ByVal Discount As String)



        Try

            Dim rsFamily As New Recordset

            rsFamily = FetchRs("Sp_GetFamilyGroupItems '" & Replace(CentralProductCode, "'", "''") & "'")

            If Not rsFamily.EOF Then


                Dim i As Integer

                ' strRows collects matched grid row indices joined by "¬", and familyqty collects
                ' the sum of their column 5 quantities. For example, rows 2 and 4 with quantities
                ' 3 and 2 give "2¬4" and 5.
                Dim strRows As String = ""
                Dim familyqty As Integer


                Do While Not rsFamily.EOF

                    'THESE PRODUCTS ARE PART OF FAMILY GROUPING

                    For i = 1 To Me.grdSales.Rows.Count - 1

                        ' Rows whose promotion text contains "@ Promotions" were priced by
                        ' CheckForPriceReductionPromotion1 and stay out of the pool. Row 0 is
                        ' skipped because scanning starts at 1.
                        If (Me.grdSales(i, 0) = rsFamily.Fields(0).Value _
                        And InStr(Me.grdSales(i, 7), "@ Promotions") = 0) Then

                            If strRows = "" Then
                                strRows = i
                                familyqty = Me.grdSales(i, 5)
                            Else
                                strRows = strRows & "¬" & i
                                familyqty = familyqty + Me.grdSales(i, 5)
                            End If

                        End If


                    Next

                    rsFamily.MoveNext()
                Loop

                rsFamily.Close()

                ' If no grid row matched a family item, nothing in the grid changes.
                If strRows <> "" Then

                    Dim RowArray1 As Object = Split(strRows, "¬")


                    For I = 0 To UBound(RowArray1)

                        ' The pooled quantity is passed to the stored procedure so the
                        ' ProductPrice it returns is the price for that tier. This recordset stays
                        ' open until UpdateRowAfterFamilyPricing has read that price.
                        str = "Sp_GetProductDetails_ProductCode '" & Replace(CStr(Me.grdSales(RowArray1(I), 0)), "'", "''") & "'," & familyqty & ",''"
                        rsFamily = FetchRs(str)
                        ' FillGridAddFromRow rewrites the row from the query, so the row's own
                        ' quantity is saved first and put back afterwards. This keeps the pooled
                        ' total out of column 5.
                        Dim ExistingQ As Integer = Me.grdSales(RowArray1(I), 5)
                        FillGridAddFromRow(str, RowArray1(I), grdSales, True, "")
                        Me.grdSales(RowArray1(I), 5) = ExistingQ

                        Dim rsFamily2 As New Recordset

                        ' A second lookup at quantity 1 gives the base price written to column 6,
                        ' which the saving is measured against. The row is also tagged "@Family
                        ' Grouping" so UpdateRowAfterFamilyPricing applies the price. If this
                        ' lookup returns nothing, columns 6 and 7 keep what FillGridAddFromRow
                        ' wrote.
                        str = "Sp_GetProductDetails_ProductCode '" & Replace(CStr(Me.grdSales(RowArray1(I), 0)), "'", "''") & "', 1 ,''"

                        rsFamily2 = FetchRs(str)

                        If Not rsFamily2.EOF Then

                            Me.grdSales(RowArray1(I), 6) = rsFamily2.Fields("ProductPrice").Value
                            Me.grdSales(RowArray1(I), 7) = "@Family Grouping"


                        End If
                        rsFamily2.Close()
                        rsFamily2 = Nothing

                        UpdateRowAfterFamilyPricing(RowArray1(I), Me.grdSales(RowArray1(I), 5), Me.grdSales(RowArray1(I), 8), rsFamily.Fields("ProductPrice").Value)
                        rsFamily.Close()


                    Next

                End If

            End If

            rsFamily = Nothing
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try

    End Sub

    ''' <summary>
    ''' Writes family pricing into one row. It sets quantity and discount, then puts the saving
    ''' against column 6 into column 7 and FamilyPrice times quantity into column 9.
    ''' </summary>
    Private Sub UpdateRowAfterFamilyPricing(ByVal RowNum As Integer, _
                                       ByVal Quantity As Integer, _
                                       ByVal Discount As String, _
                                       ByVal FamilyPrice As Decimal)

        Try

            Me.grdSales(RowNum, 5) = Quantity
            Me.grdSales(RowNum, 8) = Discount

            ' When a discount is present, the comparison below changes nothing, so the family
            ' price is always applied.
            If Me.grdSales(RowNum, 8) <> "" Then


                If Me.grdSales(RowNum, 9) / Me.grdSales(RowNum, 5) <= FamilyPrice Then
                End If

            Else

                ' Without a discount, a row whose current unit price (line total over quantity) is
                ' already at or below the family price is left unchanged, unless it is tagged
                ' "@Family Grouping".
                If Me.grdSales(RowNum, 9) / Me.grdSales(RowNum, 5) <= FamilyPrice Then
                    If InStr(Me.grdSales(RowNum, 7), "@Family Grouping") <= 0 Then
                        Exit Sub
                    End If
                End If
            End If

            ' For example, quantity 3, unit price 10 and family price 8 set column 7 to "6 @Family
            ' Grouping " and column 9 to 24.
            Me.grdSales(RowNum, 7) = (Quantity * (Me.grdSales(RowNum, 6) - FamilyPrice)) & " @Family Grouping "
            Me.grdSales(RowNum, 9) = FamilyPrice * Quantity

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)


        End Try
    End Sub

    ''' <summary>
    ''' Finds the multi-product promotions for this product that the grid satisfies and applies them
    ''' in descending order of discount.
    ''' </summary>
    Private Sub CheckForFreeProductPromotionNew(ByVal RowNumber As Integer, _
                                            ByVal CentralProductCode As String, _
                                           ByVal Quantity As Integer, ByVal Discount As String)
        Dim rs As New Recordset
        Try
            str = "Sp_GetFreeProducts_Multi_Promotion '" & Replace(CentralProductCode, "'", "''") & "'"
            rs = FetchRs(str)
            Dim BuyingArray
            Dim GettingArray
            Dim j As Integer, i As Integer, k As Integer
            Dim PromotionalDetailIds As String = ""
            Dim BuyingCentralProductCode As String = ""
            Dim BuyingQty As String = ""
            Dim GettingCentralProductCode As String = ""
            Dim GettingQty As String = ""
            Dim Discount_Percentage As String = ""
            Dim highestDiscount As Decimal
            Dim rowNum1 As Long
            Dim BuyQty As Long

            ' With no promotions for the product, the recordset is closed and the routine returns
            ' at once.
            If rs.EOF Then
                rs.Close()
                rs = Nothing
                Exit Sub
            End If


            Dim BuyingProductFound As Boolean
            Dim GettingProductFound As Boolean

            If Not rs.EOF Then

                Do While Not rs.EOF

                    ' Each promotion row lists its buying and getting product codes separated by
                    ' "¬".
                    BuyingArray = Split(rs.Fields("Buying_CentralProductCode").Value, "¬")
                    GettingArray = Split(rs.Fields("Getting_CentralProductCode").Value, "¬")

                    '-----------------------PART 1 -- CHECK IF BUYING ITEMS IN INVOICE--------------------
                    For j = 0 To UBound(BuyingArray)

                        BuyingProductFound = False
                        BuyQty = 0

                        ' When a bought product also appears among the getting codes, its row must
                        ' hold both quantities. For example, buy 2 get 1 of the same code needs 3
                        ' on one row.
                        For k = 0 To UBound(GettingArray)
                            If BuyingArray(j) = GettingArray(k) Then
                                BuyQty = CLng(rs.Fields("Buying_Qty").Value) + CLng(rs.Fields("Getting_Qty").Value)
                            End If
                        Next

                        If BuyQty = 0 Then
                            BuyQty = CLng(rs.Fields("Buying_Qty").Value)
                        End If

                        ' A code counts as present only when a single grid row with that code
                        ' reaches the required quantity. Quantities on separate rows with the same
                        ' code are not added together.
                        For i = 1 To Me.grdSales.Rows.Count - 1

                            If (Me.grdSales(i, 0) = BuyingArray(j) _
                          And BuyQty <= CLng(Me.grdSales(i, 5))) Then

                                'THESE PRODUCTS ARE PART OF ADMIN EXISTING PROMOTION
                                BuyingProductFound = True

                            End If

                        Next
                        ' Stops at the first buying code not found, which leaves BuyingProductFound False for this
                        ' promotion.
                        If BuyingProductFound = False Then
                            Exit For
                        End If
                    Next

                    '-------------------PART 2 -- CHECK FOR GETTING ITEMS IN INVOICE--------------------
                    'THE MAXIMUM DISCOUNT Is FOUND HERE
                    For j = 0 To UBound(GettingArray)

                        ' Each getting code must likewise appear on one row with at least
                        ' Getting_Qty. The check stops at the first code that is missing.
                        GettingProductFound = False

                        For i = 1 To Me.grdSales.Rows.Count - 1

                            If (Me.grdSales(i, 0) = GettingArray(j) _
                          And CLng(rs.Fields("Getting_Qty").Value) <= CLng(Me.grdSales(i, 5))) Then

                                'THESE PRODUCTS ARE PART OF ADMIN EXISTING PROMOTION
                                GettingProductFound = True

                            End If

                        Next
                        If GettingProductFound = False Then
                            Exit For
                        End If
                    Next

                    If GettingProductFound = True And BuyingProductFound = True Then

                        ' Qualifying promotions are kept in "~"-joined lists with the highest
                        ' discount first. A promotion at or below the current highest is appended,
                        ' and a higher one is prepended and becomes the new highest. For example,
                        ' discounts arriving as 10, 5, 20 give the order 20~10~5.
                        If PromotionalDetailIds = "" Then

                            PromotionalDetailIds = rs.Fields("Promotion_DetailID").Value
                            BuyingCentralProductCode = rs.Fields("Buying_CentralProductCode").Value
                            BuyingQty = rs.Fields("Buying_Qty").Value
                            GettingCentralProductCode = rs.Fields("Getting_CentralProductCode").Value
                            GettingQty = rs.Fields("Getting_Qty").Value
                            Discount_Percentage = rs.Fields("Discount_Percentage").Value
                            highestDiscount = CDec(CStr(rs.Fields("Discount_Percentage").Value))


                        ElseIf rs.Fields("Discount_Percentage").Value <= highestDiscount Then

                            PromotionalDetailIds = PromotionalDetailIds & "~" & CStr(rs.Fields("Promotion_DetailID").Value)
                            BuyingCentralProductCode = BuyingCentralProductCode & "~" & rs.Fields("Buying_CentralProductCode").Value
                            BuyingQty = BuyingQty & "~" & CStr(rs.Fields("Buying_Qty").Value)
                            GettingCentralProductCode = GettingCentralProductCode & "~" & rs.Fields("Getting_CentralProductCode").Value
                            GettingQty = GettingQty & "~" & CStr(rs.Fields("Getting_Qty").Value)
                            Discount_Percentage = Discount_Percentage & "~" & CStr(rs.Fields("Discount_Percentage").Value)

                        Else

                            PromotionalDetailIds = CStr(rs.Fields("Promotion_DetailID").Value) & "~" & PromotionalDetailIds
                            BuyingCentralProductCode = rs.Fields("Buying_CentralProductCode").Value & "~" & BuyingCentralProductCode
                            BuyingQty = CStr(rs.Fields("Buying_Qty").Value) & "~" & BuyingQty
                            GettingCentralProductCode = rs.Fields("Getting_CentralProductCode").Value & "~" & GettingCentralProductCode
                            GettingQty = CStr(rs.Fields("Getting_Qty").Value) & "~" & GettingQty
                            Discount_Percentage = CStr(rs.Fields("Discount_Percentage").Value) & "~" & Discount_Percentage
                            highestDiscount = rs.Fields("Discount_Percentage").Value

                        End If


                    End If

                    rs.MoveNext()

                Loop

                rs.Close()

                rs = Nothing

                ' Only the ID list is passed on, and the detail fields are read again from
                ' Promotions_Detail.
                If PromotionalDetailIds <> "" Then
                    UpdateFreeProductPromotion(PromotionalDetailIds)

                End If

            End If
        Catch ex As Exception
            ' On failure the recordset is closed here if still open. Exceptions from
            ' UpdateFreeProductPromotion, which has no handler of its own, also arrive here.
            If rs IsNot Nothing AndAlso rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Applies each promotion detail ID from the "~"-joined list in the order given, so the highest
    ''' discount is applied first.
    ''' </summary>
    Private Sub UpdateFreeProductPromotion(ByVal PromotionalDetailIds As String)

        Dim PromotionalDetailIdArray As Object = Split(PromotionalDetailIds, "~")

        Dim i As Integer

        For i = 0 To UBound(PromotionalDetailIdArray)


            Dim rs As New Recordset

            ' The ID is placed into the query as an unquoted number. An ID with no matching row is
            ' skipped.
            rs = FetchRs("Select * from Promotions_Detail where Promotion_DetailId=" & PromotionalDetailIdArray(i))


            If (Not rs.EOF) Then

                ' Code to update grid with free product
                'BuyingCentralProductCode,GettingCentralProductCode,BuyingQty,GettingQty,Discount_Percentage
                UpdateGridForFreeProductPromotion(rs.Fields("Buying_CentralProductCode").Value, _
                                                  rs.Fields("Getting_CentralProductCode").Value, _
                                                  rs.Fields("Buying_Qty").Value, _
                                                  rs.Fields("Getting_Qty").Value, _
                                                  rs.Fields("Discount_Percentage").Value)

            End If

            rs.Close()
            rs = Nothing

        Next


    End Sub

    ''' <summary>
    ''' Applies a percentage promotion found for this product and quantity to one row, but only when
    ''' it lowers the row's unit price.
    ''' </summary>
    Private Sub CheckForPriceReductionPromotion1(ByVal RowNumber As Integer, _
                                       ByVal CentralProductCode As String, _
                                      ByVal Quantity As Integer, ByVal Discount As String)

        Try

            Dim rs As New Recordset
            rs = FetchRs("Sp_GetFreeProductsPromotion '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & "")

            If Not rs.EOF Then

                Dim DiscountValue As Decimal
                ' The current unit price comes from line total over quantity, so any discount
                ' already on the row counts in the comparison.
                Dim UnitPrice As Decimal = Me.grdSales(RowNumber, 9) / Me.grdSales(RowNumber, 5)

                ' This is the discount per unit, taken from the promotion's list price and
                ' percentage.
                DiscountValue = (rs.Fields("ProductPrice").Value * rs.Fields("Discount_Percentage").Value) / 100


                ' For example, price 20 at 10% gives 18. Against a current unit price of 19 the
                ' promotion applies, and at quantity 3 column 7 becomes "6 @ Promotions" and
                ' column 9 becomes 54.
                If rs.Fields("ProductPrice").Value - DiscountValue < UnitPrice Then

                    DiscountValue = Me.grdSales(RowNumber, 5) * ((rs.Fields("ProductPrice").Value * rs.Fields("Discount_Percentage").Value) / 100)

                    Me.grdSales(RowNumber, 6) = rs.Fields("ProductPrice").Value
                    Me.grdSales(RowNumber, 7) = DiscountValue & " @ Promotions"
                    ' Column 8 is cleared, and the "@ Promotions" text keeps CheckForFamilyGroup
                    ' from pooling this row.
                    Me.grdSales(RowNumber, 8) = ""
                    Me.grdSales(RowNumber, 9) = (Me.grdSales(RowNumber, 5) * Me.grdSales(RowNumber, 6)) - DiscountValue


                End If

            End If

            ' The recordset is closed whether or not the promotion was applied.
            rs.Close()


            rs = Nothing
        Catch ex As Exception

            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try

    End Sub
#End Region


End Class
