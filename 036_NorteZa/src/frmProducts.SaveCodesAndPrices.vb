' Saves the product form's two grids to the database, writing one Product_Supplier_BarCodes row
' per supplier-grid row and one Product_Qty_PriceList row per price-break row. Both methods walk
' their grid from row 1 and use the shared Conn connection, gUserID, gBranchCode and the product
' code currently in txtCentralProductCode. A grid row with an empty id in column 0 is inserted,
' while a row with an id updates the record that id names. Supplier rows are checked for duplicate
' codes before they are written. A failed check stops the loop, but rows saved before it stay
' saved.
Imports ADODB

Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless a supplier bar code clashes. On a clash it shows a message, moves the
    ''' grid cursor to that row's column 2 and returns False without touching later rows. Rows with
    ''' an id whose column 14 is not "M" are skipped.
    ''' </summary>
    Private Function SaveProductCodes() As Boolean
        Dim rstSupplierCode As Recordset = New Recordset
        Dim rsUOM As New ADODB.Recordset
        Dim i As Integer

        ' Set up front so that a loop which finds no clash, or a grid with no data rows, returns
        ' True.
        SaveProductCodes = True

        For i = 1 To grdSupplierCodes.Rows.Count - 1
            ' A new row needs text in column 2 or 3 and a blank id. A row with only column 3
            ' filled is inserted with an empty Supplier_Product_Code, and the duplicate checks
            ' below are skipped.
            If ((Len(grdSupplierCodes(i, 3)) > 0 Or Len(grdSupplierCodes(i, 2)) > 0) And Len(Trim(grdSupplierCodes.Item(i, 0))) = 0) Then

                ' The duplicate checks run only when a bar code was typed, since an empty code
                ' would match other empty codes.
                If Len(grdSupplierCodes(i, 2)) > 0 Then
                    ' First check: the bar code must not already belong to any product's supplier
                    ' rows, this product's included. The message names the product that owns it.
                    rstSupplierCode.Open("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(grdSupplierCodes(i, 2)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rstSupplierCode.EOF Then

                        MsgBox("Please enter a different supplier Bar Code as it exists already for " & rstSupplierCode.Fields(0).Value & "")
                        ' Row and Col put the grid's cursor on the offending bar code cell so the
                        ' user can correct it.
                        grdSupplierCodes.Row = i
                        grdSupplierCodes.Col = 2
                        SaveProductCodes = False
                        rstSupplierCode.Close()
                        Exit For
                    End If
                    rstSupplierCode.Close()

                    ' Second check: the bar code must not equal another product's central code.
                    ' The current product's own code is excluded, so a bar code equal to it
                    ' passes.
                    rstSupplierCode.Open("Select Central_Product_Code from Product_Master where Central_Product_Code='" & FixQuotes(grdSupplierCodes(i, 2)) & "' and Central_Product_Code<>'" & FixQuotes(txtCentralProductCode.Text) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rstSupplierCode.EOF Then

                        MsgBox("Please enter a different Supplier Bar Code as it exists as a Central Product Code for different Product", vbInformation, AppTitle)
                        grdSupplierCodes.Row = i
                        grdSupplierCodes.Col = 2
                        SaveProductCodes = False
                        rstSupplierCode.Close()
                        Exit For
                    End If
                    rstSupplierCode.Close()

                End If

                ' Top 1 opens an updatable recordset with the table's columns, and AddNew then
                ' appends the new record to it.
                rstSupplierCode.Open("Select  Top 1 * from Product_Supplier_BarCodes", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                rstSupplierCode.AddNew()
                rstSupplierCode.Fields("CreatedBy").Value = gUserID
                rstSupplierCode.Fields("CreatedDateTime").Value = Now()
                rstSupplierCode.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                ' An unset cell is stored as an empty string rather than Nothing.
                rstSupplierCode.Fields("Supplier_Product_Code").Value = IIf(grdSupplierCodes(i, 2) Is Nothing, "", grdSupplierCodes(i, 2))
                rstSupplierCode.Fields("Supplier_Code").Value = grdSupplierCodes(i, 4)
                rstSupplierCode.Fields("Supplier_Description").Value = grdSupplierCodes(i, 5)
                rstSupplierCode.Fields("Purchase_Price").Value = grdSupplierCodes(i, 6)
                rstSupplierCode.Fields("Vat_Percentage").Value = grdSupplierCodes(i, 7)
                rstSupplierCode.Fields("LeadTime").Value = grdSupplierCodes(i, 8)
                ' Column 9 holds a unit name, which is turned into Unit_Id through the non-deleted
                ' Unit_Of_Measure rows. If no row matches, Unit_Of_Purchase is left unset.
                If grdSupplierCodes(i, 9) <> "" Then
                    rsUOM.Open("Select Unit_Id from Unit_Of_Measure where Unit_Name='" & FixQuotes(grdSupplierCodes(i, 9)) & "' and Is_Deleted='N'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rsUOM.EOF Then rstSupplierCode.Fields("Unit_Of_Purchase").Value = rsUOM.Fields(0).Value
                    rsUOM.Close()
                End If

                ' Column 10 must convert to Decimal, or CDec throws and the loop stops with the
                ' record half filled.
                rstSupplierCode.Fields("Unit_Of_Sale_Equivalent").Value = CDec(grdSupplierCodes(i, 10))
                ' The ticked flag is stored inverted. True in column 11 gives "N", and anything
                ' else gives "Y".
                rstSupplierCode.Fields("Availabilty_Indicator").Value = IIf(grdSupplierCodes(i, 11) = True, "N", "Y")
                rstSupplierCode.Fields("SupplierCostPrice").Value = getDecimalValue(grdSupplierCodes(i, 12))
                rstSupplierCode.Fields("Recommended_RetailPrice").Value = grdSupplierCodes(i, 13)
                rstSupplierCode.Fields("ModifiedBy").Value = gUserID
                rstSupplierCode.Fields("ModifiedDateTime").Value = Now()
                rstSupplierCode.Fields("Br_Code").Value = gBranchCode
                rstSupplierCode.Fields("NumberOfItems").Value = getDecimalValue(grdSupplierCodes(i, 15))
                rstSupplierCode.Update()
                rstSupplierCode.Close()


            ElseIf Len(Trim(grdSupplierCodes.Item(i, 0))) > 0 And grdSupplierCodes(i, 14) = "M" Then


                ' Modified rows use the same bar code check, but exclude their own record by
                ' Product_Supplier_Id so that saving unchanged data does not clash with itself.
                If Len(grdSupplierCodes(i, 2)) > 0 Then
                    rstSupplierCode.Open("Select CentralProductCode from Product_Supplier_BarCodes where Product_Supplier_Id<>'" & FixQuotes(grdSupplierCodes(i, 0)) & "' and Supplier_Product_Code='" & FixQuotes(grdSupplierCodes(i, 2)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rstSupplierCode.EOF Then
                        MsgBox("Please enter a different supplier as it exists already for " & rstSupplierCode.Fields(0).Value & "", vbInformation, AppTitle)
                        grdSupplierCodes.Row = i
                        grdSupplierCodes.Col = 2
                        rstSupplierCode.Close()
                        SaveProductCodes = False
                        Exit For

                    End If
                    rstSupplierCode.Close()
                End If

                ' This check sits outside the If above, so it runs for every modified row, even
                ' one whose column 2 is empty.
                rstSupplierCode.Open("Select Central_Product_Code from Product_Master where Central_Product_Code='" & FixQuotes(grdSupplierCodes(i, 2)) & "' and Central_Product_Code<>'" & FixQuotes(txtCentralProductCode.Text) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If Not rstSupplierCode.EOF Then

                    MsgBox("Please enter a different Supplier Bar Code as it exists as a Central Product Code for different Product", vbInformation, AppTitle)
                    grdSupplierCodes.Row = i
                    grdSupplierCodes.Col = 2
                    SaveProductCodes = False
                    rstSupplierCode.Close()
                    Exit For
                End If
                rstSupplierCode.Close()

                ' The existing record is edited in place without AddNew, so Update overwrites it.
                ' CreatedBy and CreatedDateTime are not touched here.
                rstSupplierCode.Open("Select * from Product_Supplier_BarCodes Where Product_Supplier_Id='" & FixQuotes(grdSupplierCodes(i, 0)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                rstSupplierCode.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                rstSupplierCode.Fields("Supplier_Product_Code").Value = grdSupplierCodes(i, 2)
                rstSupplierCode.Fields("Supplier_Code").Value = grdSupplierCodes(i, 4)
                rstSupplierCode.Fields("Supplier_Description").Value = grdSupplierCodes(i, 5)
                rstSupplierCode.Fields("Purchase_Price").Value = grdSupplierCodes(i, 6)
                rstSupplierCode.Fields("Vat_Percentage").Value = grdSupplierCodes(i, 7)
                rstSupplierCode.Fields("LeadTime").Value = grdSupplierCodes(i, 8)
                ' Unlike the insert path, this path tests column 9 for DBNull before comparing it
                ' to an empty string.
                If Not IsDBNull(grdSupplierCodes(i, 9)) Then
                    If grdSupplierCodes(i, 9) <> "" Then
                        rsUOM.Open("Select Unit_Id from Unit_Of_Measure where Unit_Name='" & FixQuotes(grdSupplierCodes(i, 9)) & "' and Is_Deleted='N'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        If Not rsUOM.EOF Then rstSupplierCode.Fields("Unit_Of_Purchase").Value = rsUOM.Fields(0).Value
                        rsUOM.Close()
                    End If
                End If

                rstSupplierCode.Fields("Unit_Of_Sale_Equivalent").Value = CDec(grdSupplierCodes(i, 10))
                rstSupplierCode.Fields("Availabilty_Indicator").Value = IIf(grdSupplierCodes(i, 11) = True, "N", "Y")
                rstSupplierCode.Fields("SupplierCostPrice").Value = getDecimalValue(grdSupplierCodes(i, 12))
                rstSupplierCode.Fields("Recommended_RetailPrice").Value = grdSupplierCodes(i, 13)
                rstSupplierCode.Fields("ModifiedBy").Value = gUserID
                rstSupplierCode.Fields("ModifiedDateTime").Value = Now()
                rstSupplierCode.Fields("Br_Code").Value = gBranchCode
                rstSupplierCode.Fields("NumberOfItems").Value = getDecimalValue(grdSupplierCodes(i, 15))
                rstSupplierCode.Update()
                rstSupplierCode.Close()
            End If
        Next

    End Function

    ''' <summary>
    ''' Inserts new price-break rows and rewrites every row that has an id, with no modified marker
    ''' checked. Returns True in every case, because nothing in it sets False.
    ''' </summary>
    Private Function SaveQtyPrices() As Boolean
        Dim i As Integer
        Dim rsQtyPrice As Recordset = New Recordset

        SaveQtyPrices = True

        'save price breaks
        For i = 1 To grdProductPricing.Rows.Count - 1
            ' A new price break needs a quantity in column 2 and no id in column 0. Rows without a
            ' quantity or an id are ignored.
            If Len(grdProductPricing(i, 2)) > 0 And Len(grdProductPricing(i, 0)) = 0 Then

                ' Same Top 1 plus AddNew pattern as the supplier insert.
                rsQtyPrice.Open("Select  Top 1 * from Product_Qty_PriceList", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                rsQtyPrice.AddNew()
                rsQtyPrice.Fields("CreatedBy").Value = gUserID
                rsQtyPrice.Fields("CreatedDateTime").Value = Now()
                rsQtyPrice.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                rsQtyPrice.Fields("Number_Of_Items").Value = grdProductPricing(i, 2)
                ' The price is written as text with four decimals. For example, 2.5 becomes
                ' "2.5000".
                rsQtyPrice.Fields("Price").Value = Format(grdProductPricing(i, 3), "0.0000")
                ' When prices are store-controlled, the new row's Product_Qty_Id comes from
                ' GetMaxID with key "Br_Product_Qty_Id", and ModifiedBy gets a fixed literal
                ' instead of gUserID. Otherwise the id is not set here.
                If PriceControlledbyStore = "Yes" Then
                    Dim iPriceId As Integer = GetMaxID("Br_Product_Qty_Id")
                    rsQtyPrice.Fields("Product_Qty_Id").Value = iPriceId
                    rsQtyPrice.Fields("ModifiedBy").Value = "dordevo"
                Else
                    rsQtyPrice.Fields("ModifiedBy").Value = gUserID
                End If

                rsQtyPrice.Fields("ModifiedDateTime").Value = Now()
                rsQtyPrice.Fields("Br_Code").Value = gBranchCode
                rsQtyPrice.Update()
                rsQtyPrice.Close()

            ElseIf Len(grdProductPricing(i, 0)) > 0 Then

                ' Loads the existing price break by the id in column 0 and overwrites its product
                ' code, quantity, price and audit fields.
                rsQtyPrice.Open("Select * from Product_Qty_PriceList where Product_Qty_Id='" & FixQuotes(grdProductPricing(i, 0)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                rsQtyPrice.Fields("CentralProductCode").Value = txtCentralProductCode.Text
                rsQtyPrice.Fields("Number_Of_Items").Value = grdProductPricing(i, 2)
                rsQtyPrice.Fields("Price").Value = Format(grdProductPricing(i, 3), "0.0000")
                ' The same store-controlled rule for ModifiedBy as on insert. The id itself is
                ' left unchanged.
                If PriceControlledbyStore = "Yes" Then
                    rsQtyPrice.Fields("ModifiedBy").Value = "dordevo"
                Else
                    rsQtyPrice.Fields("ModifiedBy").Value = gUserID
                End If
                rsQtyPrice.Fields("ModifiedDateTime").Value = Now()
                rsQtyPrice.Fields("Br_Code").Value = gBranchCode
                rsQtyPrice.Update()
                rsQtyPrice.Close()
            End If
        Next

    End Function

End Class
