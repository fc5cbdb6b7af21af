' Writes the supplier-code grid and the quantity-price grid of the product form to the database,
' tying each row to the product code in txtCentralProductCode. SaveProductCodes walks
' grdSupplierCodes. It inserts rows that have no id and updates rows that have an id and are
' flagged "M", after checking the supplier bar code against other supplier codes and against the
' central codes of other products. SaveQtyPrices makes the same insert-or-update split for
' grdProductPricing, without any validation. Both methods write through the shared Conn and stamp
' rows with gUserID, gBranchCode and the current time.
Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless a bar code check fails. On failure it shows a message, moves the grid
    ''' cursor to column 2 of that row and stops, so rows above it are already written and rows
    ''' below it are not.
    ''' </summary>
    Private Function SaveProductCodes() As Boolean
        Dim lngRow As Integer
        ' Reused for every query and write in the loop. Each Open is matched by a Close before the
        ' next Open, including on the early exits, because ADODB will not open a recordset that is
        ' already open.
        Dim Rsttemp As New ADODB.Recordset
        Dim rstUOP As New ADODB.Recordset
        SaveProductCodes = True

        ' Row 0 is never processed. Column 0 holds the existing Product_Supplier_Id, column 2 the
        ' supplier bar code and column 14 a row flag.
        For lngRow = 1 To (grdSupplierCodes.Rows.Count - 1)
            ''BarCode Validations 
            If (Len(grdSupplierCodes.Item(lngRow, 3)) > 0 Or _
                Len(grdSupplierCodes.Item(lngRow, 2)) > 0) And _
                Len(Trim(grdSupplierCodes.Item(lngRow, 0))) = 0 Then
                ' The duplicate checks run only when a bar code is entered, so a new row with only
                ' column 3 filled skips them and is inserted directly.
                If Len(grdSupplierCodes.Item(lngRow, 2)) > 0 Then
                    ' Any existing supplier row with this code blocks the insert, whichever
                    ' product owns it. The message names the owning product's central code.
                    Rsttemp.Open("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(grdSupplierCodes.Item(lngRow, 2)) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Rsttemp.EOF = False Then
                        MsgBox("Please enter a different supplier Bar Code as it exists already for " & (Rsttemp.Fields(0).Value) & "")
                        grdSupplierCodes.Row = lngRow
                        grdSupplierCodes.Col = 2
                        SaveProductCodes = False
                        Rsttemp.Close()
                        Exit For
                    End If
                    Rsttemp.Close()


                    ' A bar code equal to another product's central code is rejected. A code equal
                    ' to this product's own central code passes, because the second condition
                    ' excludes it.
                    Rsttemp.Open("Select Central_Product_Code from Product_Master where Central_Product_Code='" & FixQuotes(grdSupplierCodes.Item(lngRow, 2)) & "' and Central_Product_Code<>'" & FixQuotes(txtCentralProductCode.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Rsttemp.EOF = False Then
                        MsgBox("Please enter a different Supplier Bar Code as it exists as a Central Product Code for different Product", vbInformation, AppTitle)
                        grdSupplierCodes.Row = lngRow
                        grdSupplierCodes.Col = 2
                        SaveProductCodes = False
                        Rsttemp.Close()
                        Exit For
                    End If
                    Rsttemp.Close()

                End If


                Rsttemp.Open("Select * from Product_Supplier_BarCodes", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' On insert, the created and modified fields get the same user and time.
                Rsttemp.AddNew()
                Rsttemp.Fields("CreatedBy").Value = gUserID
                Rsttemp.Fields("CreatedDateTime").Value = Now
                Rsttemp.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                ' A missing grid value is written as an empty string rather than as Nothing.
                Rsttemp.Fields("Supplier_Product_Code").Value = IIf(grdSupplierCodes.Item(lngRow, 2) Is Nothing, "", grdSupplierCodes.Item(lngRow, 2))
                Rsttemp.Fields("Supplier_Code").Value = grdSupplierCodes.Item(lngRow, 4)
                Rsttemp.Fields("Supplier_Description").Value = grdSupplierCodes.Item(lngRow, 5)
                Rsttemp.Fields("Purchase_Price").Value = grdSupplierCodes.Item(lngRow, 6)
                Rsttemp.Fields("Vat_Percentage").Value = grdSupplierCodes.Item(lngRow, 7)
                Rsttemp.Fields("LeadTime").Value = grdSupplierCodes.Item(lngRow, 8)
                ' The unit name in column 9 is turned into its Unit_Id, looking only at units not
                ' marked deleted. If no such unit exists, Unit_Of_Purchase is left unset.
                If grdSupplierCodes.Item(lngRow, 9) <> "" Then
                    rstUOP.Open("Select Unit_Id from Unit_Of_Measure where Unit_Name='" + FixQuotes(grdSupplierCodes.Item(lngRow, 9)) + "' and Is_Deleted='N'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rstUOP.EOF = False Then
                        Rsttemp.Fields("Unit_Of_Purchase").Value = rstUOP.Fields(0).Value
                    End If
                    rstUOP.Close()
                End If
                Rsttemp.Fields("Unit_Of_Sale_Equivalent").Value = grdSupplierCodes.Item(lngRow, 10)
                ' The mapping is inverted: a ticked column 11 stores "N" and an unticked one
                ' stores "Y".
                Rsttemp.Fields("Availabilty_Indicator").Value = IIf(grdSupplierCodes.Item(lngRow, 11) = True, "N", "Y")
                Rsttemp.Fields("Suppliers_Catalogue_PageNumber").Value = grdSupplierCodes.Item(lngRow, 12)
                Rsttemp.Fields("Recommended_RetailPrice").Value = grdSupplierCodes.Item(lngRow, 13)
                Rsttemp.Fields("ModifiedBy").Value = gUserID
                Rsttemp.Fields("ModifiedDateTime").Value = Now
                Rsttemp.Fields("Br_Code").Value = gBranchCode
                ' An empty column 16 stores 0 instead of an empty value. For example, "" gives 0
                ' and "4.5" is passed through.
                Rsttemp.Fields("supplierCostPrice").Value = IIf(Len(grdSupplierCodes.Item(lngRow, 16)) = 0, 0, grdSupplierCodes.Item(lngRow, 16))
                Rsttemp.Update()
                Rsttemp.Close()
            ElseIf Len(Trim(grdSupplierCodes.Item(lngRow, 0))) > 0 And (grdSupplierCodes.Item(lngRow, 14) = "M") Then
                If Len(grdSupplierCodes.Item(lngRow, 2)) > 0 Then
                    ' Unlike the insert check, this one excludes the row's own
                    ' Product_Supplier_Id. Saving a row with its unchanged bar code therefore does
                    ' not flag the row as its own duplicate.
                    Rsttemp.Open("Select CentralProductCode from Product_Supplier_BarCodes where Product_Supplier_Id<>'" & FixQuotes(grdSupplierCodes.Item(lngRow, 0)) & "' and Supplier_Product_Code='" & FixQuotes(grdSupplierCodes.Item(lngRow, 2)) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Rsttemp.EOF = False Then
                        MsgBox("Please enter a different supplier as it exists already for " & (Rsttemp.Fields(0).Value) & "", MsgBoxStyle.Information, AppTitle)
                        grdSupplierCodes.Row = lngRow
                        grdSupplierCodes.Col = 2
                        Rsttemp.Close()
                        SaveProductCodes = False
                        Exit For
                    End If
                    Rsttemp.Close()
                End If


                ' This check runs even when column 2 is empty. The product being edited is
                ' excluded, so a code may equal this product's own central code.
                Rsttemp.Open("Select Central_Product_Code from Product_Master where Central_Product_Code='" & FixQuotes(grdSupplierCodes.Item(lngRow, 2)) & "' and Central_Product_Code<>'" & FixQuotes(txtCentralProductCode.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Rsttemp.EOF = False Then
                    MsgBox("Please enter a different Supplier Bar Code as it exists as a Central Product Code for different Product", MsgBoxStyle.Information, AppTitle)
                    grdSupplierCodes.Row = lngRow
                    grdSupplierCodes.Col = 2
                    SaveProductCodes = False
                    Rsttemp.Close()
                    Exit For
                End If
                Rsttemp.Close()


                ' Val turns the id text into a number, so "27" gives 27 and the filter compares
                ' against the numeric key.
                Rsttemp.Open("Select * from Product_Supplier_BarCodes Where Product_Supplier_Id=" & Val(grdSupplierCodes.Item(lngRow, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Rsttemp.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                Rsttemp.Fields("Supplier_Product_Code").Value = grdSupplierCodes.Item(lngRow, 2)
                Rsttemp.Fields("Supplier_Code").Value = grdSupplierCodes.Item(lngRow, 4)
                Rsttemp.Fields("Supplier_Description").Value = grdSupplierCodes.Item(lngRow, 5)
                Rsttemp.Fields("Purchase_Price").Value = grdSupplierCodes.Item(lngRow, 6)
                Rsttemp.Fields("Vat_Percentage").Value = grdSupplierCodes.Item(lngRow, 7)
                Rsttemp.Fields("LeadTime").Value = grdSupplierCodes.Item(lngRow, 8)
                ' The DBNull test comes first so the string comparison is never made on a database
                ' null. In either case, an empty or unmatched unit keeps the stored
                ' Unit_Of_Purchase.
                If IsDBNull(grdSupplierCodes.Item(lngRow, 9)) = False Then
                    If grdSupplierCodes.Item(lngRow, 9) <> "" Then
                        rstUOP.Open("Select Unit_Id from Unit_Of_Measure where Unit_Name='" + FixQuotes(grdSupplierCodes.Item(lngRow, 9)) + "' and Is_Deleted='N'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If rstUOP.EOF = False Then
                            Rsttemp.Fields("Unit_Of_Purchase").Value = rstUOP.Fields(0).Value
                        End If
                        rstUOP.Close()
                    End If
                End If
                Rsttemp.Fields("Unit_Of_Sale_Equivalent").Value = grdSupplierCodes.Item(lngRow, 10)
                Rsttemp.Fields("Availabilty_Indicator").Value = IIf(grdSupplierCodes.Item(lngRow, 11) = True, "N", "Y")
                Rsttemp.Fields("Suppliers_Catalogue_PageNumber").Value = grdSupplierCodes.Item(lngRow, 12)
                Rsttemp.Fields("Recommended_RetailPrice").Value = grdSupplierCodes.Item(lngRow, 13)
                Rsttemp.Fields("supplierCostPrice").Value = IIf(Len(grdSupplierCodes.Item(lngRow, 16)) = 0, 0, grdSupplierCodes.Item(lngRow, 16))
                ' Only the modified fields are stamped here, so CreatedBy and CreatedDateTime keep
                ' their original values.
                Rsttemp.Fields("ModifiedBy").Value = gUserID
                Rsttemp.Fields("ModifiedDateTime").Value = Now
                Rsttemp.Fields("Br_Code").Value = gBranchCode
                Rsttemp.Update()
                Rsttemp.Close()
            End If
        Next
    End Function


    ''' <summary>
    ''' Returns True in every path, and no row is validated. Column 0 holds the existing
    ''' Product_Qty_Id, column 2 the item count and column 3 the price.
    ''' </summary>
    Private Function SaveQtyPrices() As Boolean

        Dim lngRow As Integer
        Dim Rsttemp As New ADODB.Recordset
        SaveQtyPrices = True

        For lngRow = 1 To grdProductPricing.Rows.Count - 1
            ' A row with a count and no id is inserted. A row with an id is updated whatever its
            ' count, and a row with neither is skipped.
            If Len(grdProductPricing.Item(lngRow, 2)) > 0 And Len(grdProductPricing.Item(lngRow, 0)) = 0 Then
                Rsttemp.Open("Select * from Product_Qty_PriceList", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Rsttemp.AddNew()
                Rsttemp.Fields("CreatedBy").Value = gUserID
                Rsttemp.Fields("CreatedDateTime").Value = Now
                Rsttemp.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                Rsttemp.Fields("Number_Of_Items").Value = grdProductPricing.Item(lngRow, 2)
                ' The price is written as text with three decimals, so 12.5 becomes "12.500".
                Rsttemp.Fields("Price").Value = Format(grdProductPricing.Item(lngRow, 3), "0.000")
                Rsttemp.Fields("ModifiedBy").Value = gUserID
                Rsttemp.Fields("ModifiedDateTime").Value = Now
                Rsttemp.Fields("Br_Code").Value = gBranchCode
                Rsttemp.Update()
                Rsttemp.Close()
            ElseIf Len(grdProductPricing.Item(lngRow, 0)) > 0 Then
                ' Every row with an id is rewritten, since there is no change flag as in
                ' SaveProductCodes. Unchanged rows therefore still get a new ModifiedDateTime.
                Rsttemp.Open("Select * from Product_Qty_PriceList where Product_Qty_Id=" & Val(grdProductPricing.Item(lngRow, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                Rsttemp.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                Rsttemp.Fields("Number_Of_Items").Value = grdProductPricing.Item(lngRow, 2)
                Rsttemp.Fields("Price").Value = Format(grdProductPricing.Item(lngRow, 3), "0.000")
                Rsttemp.Fields("ModifiedBy").Value = gUserID
                Rsttemp.Fields("ModifiedDateTime").Value = Now
                Rsttemp.Fields("Br_Code").Value = gBranchCode
                Rsttemp.Update()
                Rsttemp.Close()
            End If
        Next lngRow
    End Function
End Class
