' Lets the user edit a sales line's quantity (column 5) or discount (column 8) through number-pad
' dialogs, add products picked in a search dialog, and reset the form for a new order. Row 0 is
' treated as a header: loops start at 1, and a row count of 1 means there are no sales lines.
' Edits build a SQL string in the shared str field and pass it to FillGridAddFromRow. AddRow then
' writes the shared Quantity into the row held in the shared RowNum field, so both must be set
' first. RefreshGrid renumbers the lines, recomputes line totals, reapplies promotions and
' re-parses each line's stored discount text.
Imports System.io
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Private Sub grdSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSales.Click
        Try
            ' With only the header row there is no sales line to edit.
            If grdSales.Rows.Count = 1 Then Exit Sub

            Dim intRow As Integer = grdSales.Row
            Dim intCol As Integer = grdSales.Col

            ' Only the quantity and discount columns respond to a click; any other cell leaves the
            ' row untouched.
            If intCol = 8 Or intCol = 5 Then

                If intCol = 5 Then
                    ' Quantity cannot be changed on service lines.
                    If IsAService(grdSales.Row) = True Then
                        Exit Sub
                    End If
                    Using frm As New frmNumPad
                    frm.DisplayDiscountType = False
                    frm.CallingForm = "Quantity of the Product"
                    frm.ShowDialog()
                    If intCol = 5 Then
                        If frm.ClickedClose = True Then
                            Exit Sub
                        Else
                            ' Entering a quantity of zero is ignored, so the row keeps its old
                            ' quantity.
                            If frm.EnteredDiscount = 0 Then Exit Sub
                            grdSales(intRow, intCol) = frm.EnteredDiscount
                            ' AddRow reads these shared fields after the grid is refilled.
                            Quantity = frm.EnteredDiscount
                            RowNum = intRow
                            ' The code 9999 marks a product with no master data, so its
                            ' description and price are echoed back from the grid instead of being
                            ' looked up.
                            If Not (grdSales(intRow, 0) = "9999") Then
                                ' The price subquery takes the tier with the largest
                                ' Number_Of_Items not above the entered quantity. For example,
                                ' with tiers at 1, 6 and 12 and a quantity of 8, the 6-item price
                                ' is used.
                                str = "Select top 1 Central_Product_Code ,'' as SrNo,SupplierProductCode,Product_Description,UnitOfProduct,'' as qty, " _
                                            & "(Select Price from Product_Qty_PriceList where CentralProductCode=Central_Product_Code and Number_Of_Items=" _
                                            & "(select max(Number_Of_Items) from Product_Qty_PriceList where " _
                                            & "CentralProductCode=Central_Product_Code and Number_Of_Items<=" & grdSales(intRow, intCol) & " and Is_Deleted='N')" _
                                            & " and Is_Deleted='N') " _
                                            & " from ViewProductsSummaryQuery where  Central_Product_Code in ('" & QuoteSql(grdSales(intRow, 0)) & "') "

                            Else
                                'This is to add a product for which the product information has not been pulled in the system
                                str = "Select '9999','','9999','" & QuoteSql(grdSales(intRow, 3)) & "','Each'," & Quantity & "," & grdSales(intRow, 6) & ""
                            End If

                            If Not (IsDBNull(grdSales(intRow, 2))) Then
                                If Len(Trim(grdSales(intRow, 2))) > 0 Then
                                    str = str

                                End If
                            End If
                            ' Passes True, the same flag the search path passes when the product
                            ' already sits in a row, so the clicked row is rebuilt rather than a
                            ' new one added.
                            FillGridAddFromRow(str, grdSales.Row, grdSales, True, False)
                            AddRow()
                        End If
                    End If
                    End Using
                ElseIf intCol = 8 Then

                    Using frm As New frmNumPadWithDiscount

                    ' Column 12 holds the discount reason, which prefills the dialog.
                    If grdSales(intRow, 12) <> "" Then
                        frm.DiscountReason = grdSales(intRow, 12)
                    End If
                    ' Discounts are stored as text such as "£ 5" or "10 %". The symbol is stripped
                    ' so the dialog shows only the number.
                    If Not grdSales(intRow, 8) = "" Then
                        If InStr(grdSales(intRow, 8), "£") <> 0 Then
                            frm.EnteredDiscount = Replace(grdSales(intRow, 8), "£", "")
                        ElseIf InStr(grdSales(intRow, 8), "%") <> 0 Then
                            frm.EnteredDiscount = Replace(grdSales(intRow, 8), "%", "")
                        End If
                    End If
                    ' When column 7 holds text, the unit price is taken from line total over
                    ' quantity (for example 18.00 / 3 = 6.00); otherwise the list price in column
                    ' 6 is used.
                    If Len(grdSales(intRow, 7)) > 0 Then
                        frm.SalesUnitPrice = grdSales(intRow, 9) / grdSales(intRow, 5)
                    Else
                        frm.SalesUnitPrice = grdSales(intRow, 6)
                    End If

                    frm.DisplayDiscountType = True
                    frm.CallingForm = "Discount Against Product"
                    frm.ShowDialog()

                    If frm.ClickedClose = True Then
                        Exit Sub
                    Else
                        ' Writes the text format that RefreshGrid parses later, and passes V for
                        ' an amount or P for a percentage. If the type has neither symbol, the
                        ' cell is unchanged but the reason below is still overwritten.
                        If InStr(frm.DiscType, "£") > 0 Then
                            grdSales(intRow, intCol) = "£ " & frm.EnteredDiscount
                            UpdateRowAfterDiscount(frm.EnteredDiscount, "V", grdSales.Row, grdSales.Col)
                        ElseIf InStr(frm.DiscType, "%") > 0 Then
                            grdSales(intRow, intCol) = frm.EnteredDiscount & " %"
                            UpdateRowAfterDiscount(frm.EnteredDiscount, "P", grdSales.Row, grdSales.Col)
                        End If
                        grdSales(intRow, 12) = frm.DiscountReason
                        LineDisplay(intRow)
                    End If
                    End Using
                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception
            ' Any failure in the handler is reported to the user in a message box instead of
            ' propagating.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back into its empty state for the next sale: grid lines, buttons, totals,
    ''' customer type list and customer details.
    ''' </summary>
    Private Sub IntialiseNewOrder()
        LineDisplayText(Appinfo(11), "")
        ' Drops every sales line and keeps only the header row.
        grdSales.Rows.Count = 1
        Dim x As Control
        ' Buttons are re-enabled on the form itself and inside both panels, because each loop only
        ' visits that container's direct children.
        For Each x In Controls
            If TypeOf (x) Is Button Then
                x.Enabled = True
            End If
        Next
        For Each x In Panel2.Controls
            If TypeOf (x) Is Button Then
                x.Enabled = True
            End If
        Next
        For Each x In Panel1.Controls
            If TypeOf (x) Is Button Then
                x.Enabled = True
            End If
        Next
        txtProductCode.Enabled = True
        cmbTypeOfCustomer.Enabled = True

        lblServices_LineDiscountTotal.Text = "0.00"
        lblServices_OverallDiscount.Text = "0.00"
        lblServicesNett.Text = "0.00"
        lblServicesTotal.Text = "0.00"
        lblProducts_LineDiscount.Text = "0.00"
        lblProducts_OverallDiscount.Text = "0.00"
        lblProductsNett.Text = "0.00"
        lblProductsTotal.Text = "0.00"
        lblDeposit.Text = "0.00"
        lblNettAmounttoPay.Text = "0.00"

        AppointmentID = 0

        txtProductCode.Text = ""
        txtQty.Text = 1
        ' The list always starts with None, followed by the customer types that need no
        ' registration.
        cmbTypeOfCustomer.Items.Clear()
        cmbTypeOfCustomer.Items.Add("None")
        FillCombo1(cmbTypeOfCustomer, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N' and RegistrationRequired='N'")
        grdSales.Rows.Count = 1

        cmbTypeOfCustomer.Enabled = True
        cmdCustomer.Enabled = True
        UserEntered_Services_OverallDisc = False
        UserEntered_Products_OverallDisc = False
        lblNumberOfItems.Text = ""
        ' ClearCustomerDetails runs after this and sets the tag to an empty string, so that is the
        ' value left.
        lblAddress.Tag = "0"

        cmbTherapistLinkedToSales.SelectedIndex = -1

        ClearCustomerDetails()
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Resets the appointment-related shared state, marking the appointment as paid and clearing
    ''' its detail ID, status, gratuity and appointment ID.
    ''' </summary>
    Private Sub Intailise_AppointmentDetails()
        gAppointmentPaid = True
        gAppointmentSubDtlID = 0
        gAppointmentSubDtlID_Status = ""
        PreviousGratuity = 0.0
        AppointmentID = 0
    End Sub

    ''' <summary>
    ''' Also clears TypeOfCustomer, which makes RefreshGrid skip customer-type price reductions.
    ''' </summary>
    Private Sub ClearCustomerDetails()
        lblCreditLimitValue.Text = ""
        lblCreditAvailable.Text = ""
        lblCustomerName.Text = ""
        lblCompanyName.Text = ""
        lblAddress.Text = ""
        lblAddress.Tag = ""
        lblTown.Text = ""
        lblPostCode.Text = ""
        TypeOfCustomer = ""
    End Sub

    Private Sub cmdSearchProducts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearchProducts.Click
        Dim frm As New frmProductSalesSearch
        frm.ShowDialog()
        If frm.searchstr <> "" Then
            ' The search result is split on "¬~". The first part is the product code; the second
            ' is an optional value passed as the stored procedure's third argument.
            Dim s: s = Split(frm.searchstr, "¬~")
            CheckPopUpNotes("Product_Master", s(0), "Central_Product_Code", "Product")
            Dim I, rowIndex As Integer
            Dim Appended As Boolean = False
            ' If the product is already on a line, the new quantity starts from that line's
            ' quantity plus the entered amount, and that line is rebuilt instead of a duplicate
            ' being added.
            For I = 1 To grdSales.Rows.Count - 1
                If grdSales(I, 0) = s(0) Then
                    rowIndex = I
                    Appended = True
                    Quantity = grdSales(I, 5) + txtQty.Text
                    Exit For
                End If
            Next
            If Appended = False Then
                Quantity = txtQty.Text
            End If

            Me.Cursor = Cursors.WaitCursor

            If Len(Trim(s(1))) > 0 Then
                str = "Sp_GetProductDetails_ProductCode '" & QuoteSql(s(0)) & "'," & Quantity & ",'" & QuoteSql(s(1)) & "'"
            Else
                str = "Sp_GetProductDetails_ProductCode '" & QuoteSql(s(0)) & "'," & Quantity & ",''"
            End If

            If Appended = True And rowIndex > 0 Then
            Else
                ' A new product goes at index Rows.Count, one past the last row. For example, a
                ' header plus two lines gives a count of 3, so the product goes in row 3.
                rowIndex = IIf(GetEmptyRowNumber() = 0, 1, GetEmptyRowNumber)
            End If
            RowNum = rowIndex
            FillGridAddFromRow(str, rowIndex, grdSales, Appended, False)

            AddRow()

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns the row count, which equals the index the next appended row will receive.
    ''' </summary>
    Private Function GetEmptyRowNumber() As Integer
        Return grdSales.Rows.Count
    End Function

    Private Sub AddRow()
        'Add Row & Reset Position to filter box

        Try
            ' Runs only when the last row has a product code, meaning the preceding fill produced
            ' a line.
            If grdSales.Rows.Count >= 2 And CStr(grdSales(grdSales.Rows.Count - 1, 0)) <> vbNullString Then
                ' The unit price is captured before the cells are rewritten.
                Dim UnitPrice As Decimal = grdSales(RowNum, 6)
                If Len(Trim(txtQty.Text)) > 0 Then
                    grdSales(RowNum, 5) = Quantity
                    grdSales(RowNum, 6) = grdSales(RowNum, 6)
                Else
                    grdSales(RowNum, 5) = 1
                End If
                ' The line total is the unit price times the shared Quantity, for example 4.50 × 3
                ' = 13.50.
                grdSales(RowNum, 9) = UnitPrice * Quantity
                ' Clears the entry boxes ready for the next product.
                txtProductCode.Text = ""
                txtQty.Text = 1
                txtProductCode.Focus()
                ' Line values are recomputed before FillTotals sums them.
                RefreshGrid()
                FillTotals(False)
                grdSales.Row = RowNum
                LineDisplay(RowNum)
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try


    End Sub

    Private Sub RefreshGrid()
        Dim I As Integer
        Dim AmountDisc As Decimal
        Dim DiscType As String
        Dim rs As New ADODB.Recordset
        ' The first pass renumbers lines and recomputes each total as price × quantity. It also
        ' clears column 7 and zeroes column 11 on non-service lines so that promotions start
        ' fresh.
        For I = 1 To grdSales.Rows.Count - 1
            grdSales(I, 1) = I
            grdSales(I, 9) = grdSales(I, 6) * grdSales(I, 5)
            grdSales(I, 7) = ""
            If IsAService(I) = False Then
                grdSales(I, 11) = 0
            End If
        Next
        '*** Check for promotion total price 
        For I = 1 To grdSales.Rows.Count - 1
            ' Unknown products (9999) and codes containing "Service" in any case are skipped for
            ' all price adjustments.
            If grdSales(I, 0) <> "9999" And InStr(grdSales(I, 0), "Service", CompareMethod.Text) = 0 Then
                ' Promotion checks run only when the procedure returns at least one row.
                rs = FetchRs("Sp_CheckPromotionExists '" & QuoteSql(grdSales(I, 0)) & "'")
                If Not rs.EOF Then
                    CheckForFreeProductPromotionNew(I, grdSales(I, 0), grdSales(I, 5), grdSales(I, 8))
                    CheckForPriceReductionPromotion1(I, grdSales(I, 0), grdSales(I, 5), grdSales(I, 8))
                End If
                rs.Close()
                If TypeOfCustomer <> "" Then
                    CheckForCustomerTypePriceReduction(I, grdSales(I, 0), grdSales(I, 5), grdSales(I, 8))
                End If
            End If

            ' The stored discount text is applied again after the totals are recomputed, so the
            ' discount is not lost by the reset above.
            If grdSales(I, 8) <> "" Then
                If InStr(grdSales(I, 8), "£") > 0 Then
                    DiscType = "V"
                    AmountDisc = Replace(grdSales(I, 8), "£", "")
                End If
                If InStr(grdSales(I, 8), "%") > 0 Then
                    DiscType = "P"
                    AmountDisc = Replace(grdSales(I, 8), "%", "")
                End If
                UpdateRowAfterDiscount(AmountDisc, DiscType, I, 8)
            End If
        Next

        txtProductCode.Focus()


    End Sub

    ''' <summary>
    ''' Nothing and DBNull become an empty string. Each single quote is doubled so the value stays
    ''' inside a SQL literal, for example it's becomes it''s.
    ''' </summary>
    Private Function QuoteSql(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

End Class
