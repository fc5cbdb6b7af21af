' Sets up and loads the product-with-sizes form. On load it checks for a branch code, resets the
' size grid, reads the shop-floor location and fills the grid drop-downs and the supplier list. In
' Add mode it then clears the entry fields; in Modify mode it calls FillRecord. FillRecord reads
' the product through the shared rsProduct recordset, turns the category, subcategory and unit IDs
' into names with separate lookups, picks the matching supplier, recalculates the margin and fills
' the size grid. The margin helpers convert between VAT-inclusive cost, selling price and margin,
' and getMaxProductCode works out the next numeric suffix for a size code.
Imports ADODB

Partial Public Class frmProducts_sizes
    Inherits System.Windows.Forms.Form

    Private Sub frmProducts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a defined branch code, loading stops here, so the grid, the combos and
        ' ShopLocation are left untouched.
        If GetBranchCodeDefined() = False Then Exit Sub
        Dim rsloc As DataTable
        Call IntialiseGrid()

        'Retrieves the default shop Location
        rsloc = LoadDataTable("Select Location_Code from Locations_Master where Is_Deleted='N' and ShopFloor='Y'")

        If rsloc.Rows.Count = 0 Then
            MsgBox("Please enter your default shop Location", MsgBoxStyle.Critical, AppTitle)
            Me.Close()
        Else
            ' If several locations are flagged as shop floor, the first row the query returns
            ' becomes ShopLocation.
            ShopLocation = rsloc.Rows(0)(0)
        End If
        rsloc.Dispose()
        TabProducts.Left = 0

        ' The SubCategoryID column must exist on Product_Master before FillRecord's query reads it
        ' in a subquery.
        CheckandAddDatabaseColumn("Product_Master", "SubCategoryID", "Integer")

        ' Grid columns 2, 3 and 4 match the size, colour and fitting columns of the FillGrid query
        ' (after the code and srno columns), and each gets the reason list for its own link type.
        grdProductSizesList.Cols(2).ComboList = FetchColumnValue("Select Reason from General_ReasonList where TableLinkedTo='Products Sizes List' order by Reason", True)

        grdProductSizesList.Cols(3).ComboList = FetchColumnValue("Select Reason from General_ReasonList where TableLinkedTo='Products Colors List' order by Reason", True)

        grdProductSizesList.Cols(4).ComboList = FetchColumnValue("Select Reason from General_ReasonList where TableLinkedTo='Products Fittings List' order by Reason", True)
        ' Supplier entries take the form "code-name". FillRecord splits them on "-" and compares
        ' the first part with the product's supplier code.
        FillCombo(cmbSupplier, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")

        ' A new product has no stock or back orders yet, so those buttons are disabled.
        If Mode = "Add" Then
            intialiseAdd()
            cmdUpdateStock.Enabled = False
            cmbVatPercentage.SelectedIndex = 0
            cmdBackOrders.Enabled = False
        ElseIf Mode = "Modify" Then

            ' Modify fills the same three combos as intialiseAdd but does not clear the level 2 to
            ' 4 combos. FillRecord later overwrites the VAT selection set here.
            FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
            FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")
            FillCombo1(cmbVatPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")
            cmbVatPercentage.SelectedIndex = 0
            FillRecord()

            ' The product code is locked in Modify, because FillRecord loads everything by
            ' SelectedProductCode.
            txtCentralProductCode.Enabled = False

        End If

    End Sub

    Private Sub IntialiseGrid()

        ' Cutting the grid to one row and then raising the count to two keeps only the first row
        ' and adds one empty row after it.
        grdProductSizesList.Rows.Count = 1
        grdProductSizesList.Rows.Count = 2

    End Sub

    Private Sub intialiseAdd()
        ' Only TextBoxes that sit directly in GroupBox1 are cleared; nested containers are not
        ' searched.
        For Each ctl As Control In GroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Text = ""
            End If
        Next

        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
        FillCombo1(cmbUnitOfSale, "Select Distinct(Unit_Name) from Unit_Of_Measure where Is_Deleted='N'")
        FillCombo1(cmbVatPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")
        txtCentralProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Works out the margin from the selling price and the VAT-inclusive cost. Example: cost 10
    ''' with VAT 20 gives costincVat 12; a selling price of 15 gives (15-12)/15*100 = 20.00.
    ''' </summary>
    Private Sub Updatemargins1(ByVal CostPrice As Decimal)
        'Margin =100-Cost Price/Selling Price *100
        'Selling Price=100*Cost Price/(100-Margin)

        If Len(Trim(txtSellingPrice.Text)) = 0 Then txtSellingPrice.Text = 0
        If Len(Trim(txtCostPrice.Text)) = 0 Then txtCostPrice.Text = 0

        Dim costincVat As Decimal
        costincVat = CDbl(txtCostPrice.Text) + (CDec(cmbVatPercentage.Text) * CDec(txtCostPrice.Text)) / 100
        ' The margin is only updated when both the selling price and the passed cost are positive,
        ' so the division by the selling price never uses zero.
        If (txtSellingPrice.Text > 0 And CostPrice > 0) Then

            txtMargin.Text = Format(((txtSellingPrice.Text - costincVat) / (txtSellingPrice.Text)) * 100, "0.00")

        End If
    End Sub
    ''' <summary>
    ''' The reverse of Updatemargins1: selling price = 100*costincVat/(100-margin). Example: cost
    ''' 10, VAT 20 and margin 20 give 1200/80 = 15.00.
    ''' </summary>
    Private Sub Updatemargins(ByVal CostPrice As Decimal)
        'Margin =100-Cost Price/Selling Price *100
        'Selling Price=100*Cost Price/(100-Margin)

        If Len(Trim(txtSellingPrice.Text)) = 0 Then txtSellingPrice.Text = 0
        If Len(Trim(txtCostPrice.Text)) = 0 Then txtCostPrice.Text = 0

        Dim costincVat As Decimal
        costincVat = CDbl(txtCostPrice.Text) + (CDec(cmbVatPercentage.Text) * CDec(txtCostPrice.Text)) / 100
        ' Requiring the margin to be below 100 keeps the divisor (100-margin) positive.
        If (Len(txtMargin.Text) > 0 And CostPrice > 0) And getDecimalValue(txtMargin.Text) < 100 Then

            txtSellingPrice.Text = Format((100 * costincVat) / (100 - txtMargin.Text), "0.00")

        End If
    End Sub

    Private Sub FillRecord()
        Try
            ' rsProduct is shared and may still be open from an earlier load. State 1 means open,
            ' so it is closed before being reopened.
            If rsProduct.State = 1 Then rsProduct.Close()
            Dim SQL As String
            Dim i As Integer

            ' SubCategoryID and NonStockableItem come from subqueries on Product_Master; Top 1
            ' picks a single row when several rows share the central code.
            SQL = "SELECT *,(select Top 1 SubCategoryID from Product_Master where Product_Master.Central_Product_Code=View_ProductSizes_Details.Central_Product_Code) as SubCategoryID,(select Top 1 NonStockableItem from Product_Master where Product_Master.Central_Product_Code=View_ProductSizes_Details.Central_Product_Code) as NonStockableItem from View_ProductSizes_Details "

            rsProduct.Open(SQL & " where MainProductCode='" & FixQuotes(SelectedProductCode) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' Only the first returned row fills the header fields.
            If Not rsProduct.EOF Then
                txtCentralProductCode.Text = rsProduct.Fields("MainProductCode").Value
                txtProductName.Text = rsProduct.Fields("Product_Name").Value
                txtDescription.Text = rsProduct.Fields("MainProductDescription").Value

                Dim rsCategory As New Recordset

                Dim strCategory As String
                ' The category ID is added to the query without quotes, so it must be numeric.
                strCategory = "Select Category_Name1 from Product_Categories_Level1 where Is_Deleted='N' and Category_ID1=" & rsProduct.Fields("Category_Id1").Value & ""
                rsCategory.Open(strCategory, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Not rsCategory.EOF Then
                    cmbCategoryLevel1.Text = rsCategory.Fields("Category_Name1").Value
                    cmbCategoryLevel1.Tag = cmbCategoryLevel1.Tag & rsCategory.Fields("Category_Name1").Value
                    ' The level 2 and subcategory lists are filled from the level 1 name just set.
                    FillCombo(cmbCategoryLevel2, "Select Category_Name2 from ViewCategories12 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1 order by Category_Name2")
                    FillCombo(cmbSubCategory, "SELECT Category_Name2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1 and SubCategories.Is_Deleted='N' order by Category_Name2")
                End If
                rsCategory.Close()

                ' The level 2 name lookup is skipped when the product has no level 2 ID.
                If Not IsDBNull(rsProduct.Fields("Category_ID2").Value) Then
                    strCategory = "Select Category_Name2 from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2=" & rsProduct.Fields("Category_Id2").Value & ""
                    rsCategory.Open(strCategory, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If Not rsCategory.EOF Then
                        cmbCategoryLevel2.Text = rsCategory.Fields("Category_Name2").Value
                    End If
                    rsCategory.Close()
                End If

                'get subcategory
                If Not IsDBNull(rsProduct.Fields("SubCategoryID").Value) Then
                    strCategory = "Select Category_Name2 from SubCategories where SubCategories.Is_Deleted='N' and Category_ID2=" & rsProduct.Fields("SubCategoryID").Value
                    rsCategory.Open(strCategory, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If Not rsCategory.EOF Then
                        cmbSubCategory.Text = rsCategory.Fields("Category_Name2").Value
                        cmbSubCategory.Tag = cmbSubCategory.Tag & rsCategory.Fields("Category_Name2").Value
                        ' The level 3 list is filled only when the subcategory name is found, and
                        ' it is filtered by the level 1 and level 2 names.
                        FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")

                    End If

                    rsCategory.Close()
                End If

                strCategory = "Select Unit_Name from Unit_Of_Measure where Is_Deleted='N' and Unit_Id=" & FixQuotes(rsProduct.Fields("UnitOfSale").Value) & "" & ""
                rsCategory.Open(strCategory, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Not rsCategory.EOF Then
                    cmbUnitOfSale.Text = rsCategory.Fields("Unit_Name").Value
                End If
                rsCategory.Close()

                ' A null VAT rate or cost price is shown as "0.00".
                cmbVatPercentage.Text = IIf(IsDBNull(rsProduct.Fields("Vat_Percentage").Value), "0.00", rsProduct.Fields("Vat_Percentage").Value)
                txtCostPrice.Text = IIf(IsDBNull(rsProduct.Fields("Cost_Price").Value), "0.00", Format(rsProduct.Fields("Cost_Price").Value, "0.00"))
                txtSellingPrice.Text = rsProduct.Fields("Price").Value
                chkNonStockableItem1.Checked = IIf(Trim(getStringValue(rsProduct.Fields("NonStockableItem").Value, True)) = "Y", True, False)
                ' Finds the supplier entry whose code part, trimmed, equals the product's supplier
                ' code and selects it; with no match the selection stays as it was.
                For i = 0 To cmbSupplier.Items.Count - 1
                    Dim stritem
                    stritem = Split(cmbSupplier.Items(i), "-")
                    If Trim(stritem(0)) = Trim(rsProduct.Fields("Supplier_Code").Value) Then
                        cmbSupplier.SelectedIndex = i
                        Exit For
                    End If
                Next

            End If
            ' rsProduct is closed before the margin and grid steps, which do not use it.
            rsProduct.Close()

            ' The margin is recomputed from the loaded prices; the cost text is converted to
            ' Decimal for the parameter.
            Updatemargins1(txtCostPrice.Text)

            ' srno is a blank placeholder. Null size, colour and fitting values become empty
            ' strings, only sizes not marked deleted are listed, and each row's Backorder comes
            ' from Product_Master by its central code.
            FillGrid("SELECT  Central_Product_Code,'' as srno,isnull(ProductSize,''),isnull(ProductColor,''),isnull(Fitting,''),ReOrder_Level,Stock_Max_Level,Physical_Qty,Supplier_Product_Code,PopUpNotes,Catalogue_PageNumber,Catalogue_Description,(Select Backorder_qty from Product_Master where Product_Master.Central_Product_Code=View_ProductSizes_Details.Central_Product_Code) as Backorder from View_ProductSizes_Details where Is_Deleted='N' and MainProductCode='" & FixQuotes(SelectedProductCode) & "'", grdProductSizesList, True, False)
            ' An empty row is added after the loaded sizes, and the grid is then passed to
            ' Fill_GridIndex.
            grdProductSizesList.Rows.Add()
            Fill_GridIndex(grdProductSizesList)

        Catch ex As Exception
            ' Any failure shows the error text, and the fields keep whatever was filled before the
            ' error.
            MsgBox("Error in Filling the Product Details " & Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub
    Private Sub UpdateImage(ByVal ProductCode As String, ByVal Imagepath As String)

    End Sub

    Private Sub frmProducts_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form is activated, focus goes back to the product code box.
        txtCentralProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Splits each central code of the main product on "-" and reads the last part as an integer,
    ''' then returns the largest plus one. Example: codes ending in "-0001" and "-0003" give 4. With
    ''' no codes the result is 1.
    ''' </summary>
    Private Function getMaxProductCode(ByVal MainCode As String) As Integer
        Dim varcode As Object
        'Sample Code Entry sno/XX/XX/XX/XXXX-XXXX-XXXX[SIZE] 
        Dim rs As New Recordset
        rs = FetchRs("Select Central_Product_Code from Product_Master where MainProductCode='" & FixQuotes(MainCode) & "'")

        Dim maxcode As Integer
        If Not rs.EOF Then
            Do While Not rs.EOF

                varcode = Split(rs.Fields(0).Value, "-")
                Dim lastIndex As Short = UBound(varcode)
                If maxcode < CInt(varcode(lastIndex)) Then maxcode = CInt(varcode(lastIndex)) 'Find max Value
                rs.MoveNext()
            Loop

        End If


        getMaxProductCode = maxcode + 1
        rs.Close()
        rs = Nothing

    End Function

End Class
