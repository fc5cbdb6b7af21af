' Applies promotions and customer discounts to rows of the sales grid grdSales and handles a few
' form events. The free-product search reads candidate promotions from a stored procedure, checks
' that the grid already holds the required buy and get quantities, and passes the matching detail
' IDs, highest discount first, to UpdateFreeProductPromotion, which reloads each one for
' UpdateGridForFreeProductPromotion. The price-reduction methods and UpdateRowAfterDiscount share
' one column layout: 0 product code, 5 quantity, 6 unit price, 7 reduction text of the form
' "amount @ reason", 9 line total. A row is rewritten only when the discounted unit price beats
' the current one, which is line total divided by quantity.
#Region "Imports"

Imports C1.Win.C1FlexGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

#Region "Global Variable"

#End Region

#Region "Add Promotion"

    ''' <summary>
    ''' Codes in a promotion arrive as "¬"-separated buy and get lists. A promotion qualifies only
    ''' when every buy code and every get code has a grid row with enough quantity. For example, buy
    ''' 2 get 1 of the same item needs one row holding at least 3.
    ''' </summary>
    Private Sub CheckForFreeProductPromotionNew(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)

        Dim RS As ADODB.Recordset
        Dim Split_str As Object
        Dim Split_strGetting As Object
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        Dim PromotionalDetailID As String
        Dim BuyingCentralProductCode As String
        Dim GettingCentralProductCode As String
        Dim BuyingQuantity As String
        Dim GettingQuantity As String
        Dim DiscountValues As String
        Dim DiscountPercentage As Decimal
        Dim rowFound As Long
        Dim BuyQty As Long
        Dim BuyingProductFound As Boolean
        Dim GettingProductFound As Boolean

        ' Any error in the search shows a message, and no free-product promotion is applied.
        Try
            ' Single quotes in the code are doubled so the value stays inside the quoted procedure
            ' argument.
            str = "Sp_GetFreeProducts_Multi_Promotion '" & Replace(CentralProductCode, "'", "''") & "'"
            RS = New ADODB.Recordset
            RS = FetchRs(str)
            ' No candidate promotions means nothing is applied.
            If RS.EOF = True Then
                RS.Close()
                Exit Sub
            End If
            If RS.EOF = False Then
                Do While (RS.EOF <> True)
                    Split_str = Split(RS.Fields("Buying_CentralProductCode").Value, "¬")
                    Split_strGetting = Split(RS.Fields("Getting_CentralProductCode").Value, "¬")
                    For i = 0 To UBound(Split_str)
                        BuyingProductFound = False
                        BuyQty = 0
                        ' A buy code that is also a get code must cover both quantities. Otherwise
                        ' BuyQty stays 0 and falls back to Buying_Qty alone.
                        For j = 0 To UBound(Split_strGetting)
                            If (Split_str(i) = Split_strGetting(j)) Then
                                BuyQty = CLng(RS.Fields("Buying_Qty").Value) + CLng(RS.Fields("Getting_Qty").Value)
                            End If
                        Next
                        If BuyQty = 0 Then
                            BuyQty = RS.Fields("Buying_Qty").Value
                        End If

                        ' Rows start at 1, skipping the header row. Any single row with the code
                        ' in column 0 and a column 5 quantity of at least BuyQty is enough.
                        For m = 1 To (grdSales.Rows.Count - 1)
                            If (grdSales.Item(m, 0) = Split_str(i) And BuyQty <= CLng(grdSales.Item(m, 5))) Then
                                BuyingProductFound = True
                            End If
                        Next
                        ' Leaving at the first missing code keeps the flag False, so it ends True
                        ' only when every buy code matched.
                        If BuyingProductFound = False Then
                            Exit For
                        End If
                    Next
                    ' Each get code is checked the same way, always against the promotion's single
                    ' Getting_Qty.
                    For j = 0 To UBound(Split_strGetting)
                        GettingProductFound = False
                        For m = 1 To (grdSales.Rows.Count - 1)
                            If (grdSales.Item(m, 0) = Split_strGetting(j) And CLng(RS.Fields("Getting_Qty").Value) <= CLng(grdSales.Item(m, 5))) Then
                                GettingProductFound = True
                            End If
                        Next
                        If GettingProductFound = False Then
                            Exit For
                        End If
                    Next

                    ' The ID list is kept with the highest discount at the front. For example,
                    ' qualifying rows with discounts 10, 20 and 5 give "B~A~C": 20 beats 10 and is
                    ' put in front, and 5 is lower and goes to the back.
                    If (GettingProductFound = True And BuyingProductFound = True) Then
                        ' PromotionalDetailID starts as Nothing, which VB compares equal to "", so
                        ' the first qualifying row seeds every list and the running top discount.
                        If (PromotionalDetailID = "") Then
                            PromotionalDetailID = RS.Fields("Promotion_DetailID").Value
                            BuyingCentralProductCode = RS.Fields("Buying_CentralProductCode").Value
                            BuyingQuantity = RS.Fields("Buying_Qty").Value
                            GettingCentralProductCode = RS.Fields("Getting_CentralProductCode").Value
                            GettingQuantity = RS.Fields("Getting_Qty").Value
                            DiscountValues = RS.Fields("Discount_Percentage").Value
                            DiscountPercentage = CStr(RS.Fields("Discount_Percentage").Value)
                        ElseIf RS.Fields("Discount_Percentage").Value < DiscountPercentage Then
                            PromotionalDetailID = PromotionalDetailID & "~" & CStr(RS.Fields("Promotion_DetailID").Value)
                            BuyingCentralProductCode = BuyingCentralProductCode & "~" & RS.Fields("Buying_CentralProductCode").Value
                            BuyingQuantity = BuyingQuantity & "~" & CStr(RS.Fields("Buying_Qty").Value)
                            GettingCentralProductCode = GettingCentralProductCode & "~" & RS.Fields("Getting_CentralProductCode").Value
                            GettingQuantity = GettingQuantity & "~" & CStr(RS.Fields("Getting_Qty").Value)
                            DiscountValues = DiscountValues & "~" & CStr(RS.Fields("Discount_Percentage").Value)
                        Else

                            ' An equal or higher discount is put in front and becomes the new
                            ' running top discount.
                            PromotionalDetailID = CType(RS.Fields("Promotion_DetailID").Value, String) + "~" + PromotionalDetailID
                            BuyingCentralProductCode = CType(RS.Fields("Buying_CentralProductCode").Value & "~" & BuyingCentralProductCode, String)

                            BuyingQuantity = CStr(RS.Fields("Buying_Qty").Value) & "~" & BuyingQuantity

                            GettingCentralProductCode = CType(RS.Fields("Getting_CentralProductCode").Value & "~" & GettingCentralProductCode, String)

                            GettingQuantity = CStr(RS.Fields("Getting_Qty").Value) & "~" & GettingQuantity

                            DiscountValues = CStr(RS.Fields("Discount_Percentage").Value) & "~" & DiscountValues
                            DiscountPercentage = RS.Fields("Discount_Percentage").Value
                        End If


                    End If

                    RS.MoveNext()
                Loop
            End If
            RS.Close()


            ' Grid changes happen only when at least one promotion qualified.
            If PromotionalDetailID <> "" Then
                UpdateFreeProductPromotion(PromotionalDetailID)

            End If

        Catch ex As Exception
            ' The recordset is closed if an error left it open before the message is shown.
            If RS IsNot Nothing AndAlso RS.State = ADODB.ObjectStateEnum.adStateOpen Then RS.Close()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' IDs are handled in list order, so the promotion with the highest discount reaches the grid
    ''' first. Each ID is placed unquoted into the query as a number. An ID with no detail row is
    ''' skipped.
    ''' </summary>
    Private Sub UpdateFreeProductPromotion(ByVal PromotionalDetailIds As String)
        Dim mySplitPromoId
        mySplitPromoId = Split(PromotionalDetailIds, "~")
        Dim i As Integer
        For i = 0 To UBound(mySplitPromoId)
            Dim RS As New ADODB.Recordset
            RS = FetchRs("Select * from Promotions_Detail where Promotion_DetailId=" & mySplitPromoId(i))
            If RS.EOF = False Then
                UpdateGridForFreeProductPromotion(RS.Fields("Buying_CentralProductCode").Value, RS.Fields("Getting_CentralProductCode").Value, RS.Fields("Buying_Qty").Value, RS.Fields("Getting_Qty").Value, RS.Fields("Discount_Percentage").Value)
            End If
            RS.Close()

        Next


    End Sub

    ''' <summary>
    ''' Applies a procedure-supplied percentage off the list price to the whole line. For example,
    ''' price 2.00 at 25% gives 0.50 off each unit. With 3 units and a current total of 6.00, the
    ''' unit price of 1.50 beats 2.00, so column 7 gets "£1.5 @ Promotions" and the total becomes
    ''' 6.00 - 1.50 = 4.50.
    ''' </summary>
    Private Sub CheckForPriceReductionPromotion1(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Try

            Dim RS As New ADODB.Recordset
            Dim DividedPrice As Decimal
            Dim ReductionPrice As Decimal
            RS = FetchRs("Sp_GetFreeProductsPromotion '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & "")
            If RS.EOF = False Then
                ' This is the current effective unit price. A zero quantity raises an error that
                ' the Catch reports.
                DividedPrice = (grdSales.Item(RowNumber, 9) / grdSales.Item(RowNumber, 5))
                ReductionPrice = ((RS.Fields("ProductPrice").Value * RS.Fields("Discount_Percentage").Value) / 100)
                ' The row is changed only when the promotion makes each unit cheaper than it is
                ' now.
                If (RS.Fields("ProductPrice").Value - ReductionPrice) < DividedPrice Then
                    ReductionPrice = grdSales.Item(RowNumber, 5) * ((RS.Fields("ProductPrice").Value * RS.Fields("Discount_Percentage").Value) / 100)
                    grdSales.Item(RowNumber, 6) = RS.Fields("ProductPrice").Value
                    ' CStr leaves the amount unformatted. UpdateRowAfterDiscount later reads the
                    ' text before "@" back as the amount already taken off.
                    grdSales.Item(RowNumber, 7) = "£" & CStr(ReductionPrice) & " @ Promotions"
                    grdSales.Item(RowNumber, 8) = ""
                    grdSales.Item(RowNumber, 9) = (grdSales.Item(RowNumber, 5) * grdSales.Item(RowNumber, 6)) - (ReductionPrice)
                End If
            End If
            RS.Close()
        Catch expp As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Takes the customer type from TypeOfCustomer. It first tests for a quantity price list entry,
    ''' then asks the procedure for prices with a 'T' or 'F' flag that matches that test.
    ''' </summary>
    Private Sub CheckForCustomerTypePriceReduction(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Dim RS As New ADODB.Recordset
        Try

            Dim DividedPrice As Decimal
            Dim ReductionPrice As Decimal
            Dim DiscountPercentage As Decimal
            Dim ProductHasCustomerPriceList As Boolean = False
            ' A row counts only when its Number_Of_Items threshold is at or below the quantity
            ' being sold.
            RS = FetchRs("Select CentralProductCode from CustomerType_Product_Qty_PriceList where CentralProductCode='" & Replace(CentralProductCode, "'", "''") & "' and Number_Of_Items<=" & Quantity & " and CustomerType= (Select Customer_TypeID from Customer_Types where Customer_Type='" & Replace(TypeOfCustomer, "'", "''") & "')")
            If Not RS.EOF Then
                ProductHasCustomerPriceList = True
            End If
            RS.Close()

            If ProductHasCustomerPriceList = True Then

                RS = FetchRs("Sp_GetPriceReductionForCustomers '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & ",'" & Replace(TypeOfCustomer, "'", "''") & "','T'")
            Else
                RS = FetchRs("Sp_GetPriceReductionForCustomers '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & ",'" & Replace(TypeOfCustomer, "'", "''") & "','F'")
            End If


            If RS.EOF = False Then
                DividedPrice = (grdSales.Item(RowNumber, 9) / grdSales.Item(RowNumber, 5))

                ' Without a price list entry, the flat customer discount is used. With one, the
                ' larger of the two is used; for example, 5% and a flat 8% give 8%.
                If ProductHasCustomerPriceList = False Then
                    DiscountPercentage = RS.Fields("CustomerFlatDisc").Value
                Else

                    DiscountPercentage = IIf(RS.Fields("Discount_Percentage").Value > RS.Fields("CustomerFlatDisc").Value, RS.Fields("Discount_Percentage").Value, RS.Fields("CustomerFlatDisc").Value)

                End If

                ' For code "9999", the row's own column 6 price is the base, and it is kept in
                ' column 6 below.
                If grdSales.Item(RowNumber, 0) = "9999" Then
                    ReductionPrice = ((grdSales.Item(RowNumber, 6) * DiscountPercentage) / 100)
                Else
                    ReductionPrice = ((RS.Fields("ProductPrice").Value * DiscountPercentage) / 100)
                End If

                ' The comparison uses ProductPrice even for a "9999" row. The per-unit reduction
                ' is then scaled by quantity, for example 0.80 × 2 = 1.60 off a 20.00 line.
                If (RS.Fields("ProductPrice").Value - ReductionPrice) < DividedPrice Then
                    ReductionPrice = ReductionPrice * grdSales.Item(RowNumber, 5)

                    grdSales.Item(RowNumber, 6) = IIf(grdSales.Item(RowNumber, 0) = "9999", grdSales.Item(RowNumber, 6), RS.Fields("ProductPrice").Value)
                    grdSales.Item(RowNumber, 7) = "£" & Format(ReductionPrice, "0.00") & " @ Customer Reduction"


                    grdSales.Item(RowNumber, 8) = ""
                    grdSales.Item(RowNumber, 9) = (grdSales.Item(RowNumber, 5) * grdSales.Item(RowNumber, 6)) - (ReductionPrice)

                End If
            End If
            RS.Close()

        Catch expp As Exception
            If RS IsNot Nothing AndAlso RS.State = ADODB.ObjectStateEnum.adStateOpen Then RS.Close()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try

    End Sub


    ''' <summary>
    ''' Recomputes the line total after a manual discount, keeping any earlier reduction from column
    ''' 7. For example, with price 5, quantity 4 and no column 7 text, "V" with 1 gives 16 and "P"
    ''' with 10 gives 18.
    ''' </summary>
    Private Sub UpdateRowAfterDiscount(ByVal DiscValue As Decimal, ByVal DiscType As Char, ByVal SelectedRow As Integer, ByVal SelectedCol As Integer)

        Dim NewPrice As Decimal


        ''Check if price has in discount then recalculate the disocunted amount
        If grdSales.Item(SelectedRow, 7) <> "" Then
            ' The text before "@" in column 7 is taken as the amount already deducted from the
            ' line.
            NewPrice = (grdSales.Item(SelectedRow, 6) * grdSales.Item(SelectedRow, 5)) - Trim(Mid(grdSales.Item(SelectedRow, 7), 1, InStr(grdSales.Item(SelectedRow, 7), "@", CompareMethod.Text) - 1))
        Else

            NewPrice = grdSales.Item(SelectedRow, 6) * grdSales.Item(SelectedRow, 5)

        End If


        ' A value discount is per unit, so it is multiplied by the quantity.
        If DiscType = "V" Then 'Value
            grdSales.Item(SelectedRow, 9) = NewPrice - (grdSales.Item(SelectedRow, 5) * DiscValue)

        ElseIf DiscType = "P" Then 'Percentage

            ' The unit price here already includes the earlier reduction, so the percentage
            ' applies to the reduced price.
            Dim ThisprodPrice As Decimal = (NewPrice / grdSales.Item(SelectedRow, 5))

            grdSales.Item(SelectedRow, 9) = NewPrice - (grdSales.Item(SelectedRow, 5) * ((ThisprodPrice * DiscValue) / 100))

        End If
        ' Totals are refreshed for any DiscType, even one that left column 9 untouched.
        FillTotals(False)
    End Sub


    Private Sub lblOverallDiscount_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds two text lines for the current row and the net total, and passes them to
    ''' LineDisplayText.
    ''' </summary>
    Private Sub LineDisplay(ByVal RowNumber As Integer)
        Dim LineText1 As String
        Dim LineText2 As String

        If grdSales.Rows.Count > 1 Then
            ' The last row's column 3 decides whether anything is sent, but the values shown come
            ' from RowNumber.
            If Len(grdSales.Item(grdSales.Rows.Count - 1, 3)) > 0 Then
                LineText1 = CStr(grdSales.Item(RowNumber, 5)) & "*" & CStr(grdSales.Item(RowNumber, 3)) & Chr(156) & Format(grdSales.Item(RowNumber, 9), "0.00")
                LineText2 = "Total " & Chr(156) & lblNettAmounttoPay.Text
                LineDisplayText(LineText1, LineText2)
            End If
        Else
            ' With only the header row, Appinfo(11) is sent alone.
            LineDisplayText(Appinfo(11), "")
        End If
    End Sub

    ''' <summary>
    ''' Entering or activating the form puts input focus back on the product code box.
    ''' </summary>
    Private Sub frmSales_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        txtProductCode.Select()
    End Sub

    Private Sub frmSales_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtProductCode.Focus()
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Every tick shows the current date and time.
        lblTime.Text = Date.Now

    End Sub

    ''' <summary>
    ''' Me.Close runs first and raises Closing, which clears NewSalesScreen. The main menu items are
    ''' then made visible again, and any booking screen is closed before openForm is called.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Dim iCount As Integer
        Me.Close()
        For iCount = 0 To NewMainScreen.Menu.MenuItems.Count - 1
            NewMainScreen.Menu.MenuItems(iCount).Visible = True
        Next
        If Not NewBookingScreen Is Nothing Then
            NewBookingScreen.Close()
        End If

        openForm(Me, "BookingScreen")
    End Sub

    ''' <summary>
    ''' Clears the shared sales-screen reference, matching the Is Nothing test this file uses for
    ''' NewBookingScreen.
    ''' </summary>
    Private Sub frmSales_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewSalesScreen = Nothing
    End Sub

    Private Sub LineDisplayText(ByVal Line1 As String, ByVal Line2 As String)



    End Sub

End Class
