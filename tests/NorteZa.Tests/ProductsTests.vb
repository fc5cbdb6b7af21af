Imports System.Linq
Imports System.Reflection
Imports NorteZa
Imports Xunit

''' <summary>
''' Jobs through the back office's product, category, supplier, unit, promotion and general list screens,
''' opened from its menus after the seeded user 1001 signs in, against the SQL Server stand-in (the test host's
''' database). Each test works on its own category 900 and names and codes of its own run.
''' </summary>
Public Class ProductsTests
    Implements IClassFixture(Of SqlStandInFixture), IDisposable

    Private Shared ReadOnly Run As String = (DateTime.Now.Ticks \ 1000 Mod 1000000).ToString("000000")
    Private Const Category As String = "Test Category 8"

    Public Sub New()
        SignIn()
        ExcuteQry_SqlConn_Scalar("Delete from Product_Categories_Level1 where Category_Id1=900")
        ExcuteQry_SqlConn_Scalar("Insert into Product_Categories_Level1 (Category_Id1,Category_Name1,IsProduct,Is_Deleted) values (900,'" & Category & "',1,'N')")
    End Sub

    ''' <summary>Each test ends with the back office closed and nobody signed in, as the next one expects.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SignOut()
    End Sub


    Private Shared Function Count(ByVal tableAndWhere As String) As Integer
        Return CInt(LoadDataTable("Select count(*) from " & tableAndWhere).Rows(0)(0))
    End Function

    Private Shared Sub Press(ByVal frm As Form, ByVal button As String)
        CType(Ctl(frm, button), Button).PerformClick()
    End Sub

    ''' <summary>Runs the form's handler of grid's event for cell (row, col), as an edit or double-click there would.</summary>
    Private Shared Sub Edited(ByVal frm As Form, ByVal grid As String, ByVal row As Integer, ByVal col As Integer, Optional ByVal handler As String = "_AfterEdit")
        Dim g As Object = Ctl(frm, grid)
        Dim args As Object = EventArgs.Empty
        If handler = "_AfterEdit" Then
            args = Activator.CreateInstance(g.GetType().Assembly.GetType("C1.Win.C1FlexGrid.RowColEventArgs"), row, col)
        Else
            g.Select(row, col)
        End If
        frm.GetType().GetMethod(grid & handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {g, args})
    End Sub

    Private Shared Function Cell(ByVal frm As Form, ByVal grid As String, ByVal row As Integer, ByVal col As Integer) As Object
        Dim g As Object = Ctl(frm, grid)
        Return g(row, col)
    End Function

    Private Shared Sub SelectRow(ByVal frm As Form, ByVal grid As String, ByVal row As Integer)
        Dim g As Object = Ctl(frm, grid)
        g.Select(row, 2)
    End Sub

    ''' <summary>The first grid row whose cell in col holds value, or -1.</summary>
    Private Shared Function RowOf(ByVal frm As Form, ByVal grid As String, ByVal col As Integer, ByVal value As String) As Integer
        Dim g As Object = Ctl(frm, grid)
        For r As Integer = 1 To g.Rows.Count - 1
            If CStr(g(r, col)) = value Then Return r
        Next
        Return -1
    End Function

    ''' <summary>Fills the product screen (frmProducts or frmProducts_MultiCurrency) with one bar code and a unit price.</summary>
    Private Shared Sub FillProduct(ByVal dlg As Form, ByVal code As String, ByVal barcode As String, ByVal cost As String, ByVal price As Decimal)
        Ctl(dlg, "txtCentralProductCode").Text = code
        Ctl(dlg, "txtProductName").Text = "Cola"
        Ctl(dlg, "txtDescription").Text = "Cola 330ml"
        Ctl(dlg, "cmbCategoryLevel1").Text = Category
        Ctl(dlg, "cmbUnitOfSale").Text = "Each"
        Ctl(dlg, "cmbVatPercentage").Text = "20"
        Ctl(dlg, "txtCostPrice").Text = cost
        Dim codes As Object = Ctl(dlg, "grdSupplierCodes")
        codes(1, 2) = barcode
        Edited(dlg, "grdSupplierCodes", 1, 2)
        Dim prices As Object = Ctl(dlg, "grdProductPricing")
        prices(1, 2) = 1
        prices(1, 3) = price
        Edited(dlg, "grdProductPricing", 1, 3)
    End Sub

    <Fact>
    Public Sub CategoryAndBrandAreAdded()
        NewMainScreen.mnuProductCategory1.PerformClick()
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewProductCastegoriesLevel1List, "btnAdd"), Sub(dlg)
                Ctl(dlg, "txtCategoryName").Text = "Cat" & Run
                CType(Ctl(dlg, "chkProductBased"), CheckBox).Checked = True
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.True(RowOf(NewProductCastegoriesLevel1List, "grdCategoriesList1", 2, "Cat" & Run) > 0)

        NewMainScreen.mnuProductCategory2.PerformClick()
        Dim brands As Form = NewProductCastegoriesLevel2List
        seen = AnsweringYes(Sub() Press(brands, "btnAdd"), Sub(dlg)
                Ctl(dlg, "cmbCategoryLevel1").Text = "Cat" & Run
                Ctl(dlg, "txtCategoryName").Text = "Brand" & Run
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.True(RowOf(brands, "grdCategoriesList2", 2, "Brand" & Run) > 0)
        Assert.Equal("Cat" & Run, Cell(brands, "grdCategoriesList2", RowOf(brands, "grdCategoriesList2", 2, "Brand" & Run), 4))
    End Sub

    <Fact>
    Public Sub CategoryNameWithAnApostropheIsStoredAsTyped()
        NewMainScreen.mnuProductCategory1.PerformClick()
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewProductCastegoriesLevel1List, "btnAdd"), Sub(dlg)
                Ctl(dlg, "txtCategoryName").Text = "Kid's " & Run
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.Equal(1, Count("Product_Categories_Level1 where Category_Name1='Kid''s " & Run & "'"))
    End Sub

    <Fact>
    Public Sub SupplierIsAdded()
        NewMainScreen.mnuSuppliers.PerformClick()
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewSuppliersList, "btnAdd"), Sub(dlg)
                Ctl(dlg, "txtSupplierCode").Text = "S" & Run
                Ctl(dlg, "txtSupplierName").Text = "Supplier" & Run
                Ctl(dlg, "txtSupplierAddress").Text = "1 Mill Road"
                Ctl(dlg, "txtTown").Text = "Leeds"
                Ctl(dlg, "txtCounty").Text = "Yorkshire"
                Ctl(dlg, "txtPostCode").Text = "LS1 1AA"
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.True(RowOf(NewSuppliersList, "grdSuppliersList", 0, "S" & Run) > 0)
    End Sub

    <Fact>
    Public Sub UnitOfMeasureIsAdded()
        NewMainScreen.mnuUnitOfMeasure.PerformClick()
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewUnitOfMeasureList, "btnAdd"), Sub(dlg)
                Ctl(dlg, "txtUnitName").Text = "Crate" & Run
                Ctl(dlg, "txtDescription").Text = "Crate of 24"
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.True(RowOf(NewUnitOfMeasureList, "grdUnitOfMeasureList", 2, "Crate" & Run) > 0)
    End Sub

    <Fact>
    Public Sub ProductIsAddedFoundEditedAndDeleted()
        NewMainScreen.mnuProducts.PerformClick()
        Dim list As Form = NewProductsList
        Dim margin As Object = Nothing
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(list, "btnAdd"), Sub(dlg)
                FillProduct(dlg, "T" & Run, "5099" & Run, "0.50", 1D)
                margin = Cell(dlg, "grdProductPricing", 1, 5)
                Press(dlg, "Button2")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        ' The margin is on the cost with VAT: (1.00 - 0.60) / 1.00.
        Assert.Equal(40D, CDec(margin))
        Assert.Equal(1, Count("Product_Supplier_BarCodes where CentralProductCode='T" & Run & "' and Supplier_Product_Code='5099" & Run & "' and Is_Deleted='N'"))
        Assert.Equal(1, Count("Product_Qty_PriceList where CentralProductCode='T" & Run & "' and Number_Of_Items=1 and Price=1"))

        SelectRow(list, "grdProductsList", RowOf(list, "grdProductsList", 0, "T" & Run))
        seen = AnsweringYes(Sub() Press(list, "btnModify"), Sub(dlg)
                Ctl(dlg, "txtProductName").Text = "Cola Zero"
                Press(dlg, "Button2")
            End Sub)
        Assert.Equal(New String() {RecordUpdated}, seen.ToArray())
        Assert.Equal("Cola Zero", Cell(list, "grdProductsList", RowOf(list, "grdProductsList", 0, "T" & Run), 3))

        SelectRow(list, "grdProductsList", RowOf(list, "grdProductsList", 0, "T" & Run))
        seen = AnsweringYes(Sub() Press(list, "btnDelete"))
        Assert.Equal(New String() {DeleteRecordText, RecordDeleted}, seen.ToArray())
        Assert.Equal(-1, RowOf(list, "grdProductsList", 0, "T" & Run))
        NewMainScreen.mnuDeletedProducts.PerformClick()
        Dim deleted As Form = NewMainScreen.MdiChildren.OfType(Of frmProductsList_Deleted).Last()
        Assert.True(RowOf(deleted, "grdProductsList", 0, "T" & Run) > 0)
    End Sub

    <Fact>
    Public Sub ProductWithNoNameShowsTheFormsWarning()
        NewMainScreen.mnuProducts.PerformClick()
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewProductsList, "btnAdd"), Sub(dlg)
                Ctl(dlg, "txtCentralProductCode").Text = "U" & Run
                Press(dlg, "Button2")
            End Sub)
        Assert.Equal(New String() {"Product Name cannot be Empty "}, seen.ToArray())
        Assert.Equal(0, Count("Product_Master where Central_Product_Code='U" & Run & "'"))
    End Sub

    <Fact>
    Public Sub MultiCurrencyProductIsSaved()
        NewMainScreen.mnuProducts.PerformClick()
        gMultiCurrency = True
        Try
            Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewProductsList, "btnAdd"), Sub(dlg)
                Assert.IsType(Of frmProducts_MultiCurrency)(dlg)
                FillProduct(dlg, "M" & Run, "5098" & Run, "1.20", 2.5D)
                Press(dlg, "Button2")
            End Sub)
            Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Finally
            gMultiCurrency = False
        End Try
        Assert.Equal(1, Count("Product_Master where Central_Product_Code='M" & Run & "' and Category_Id1=900 and Cost_Price=1.2 and Is_Deleted='N'"))
        Assert.Equal(1, Count("Product_Supplier_BarCodes where CentralProductCode='M" & Run & "' and Supplier_Product_Code='5098" & Run & "'"))
        Assert.Equal(1, Count("Product_Qty_PriceList where CentralProductCode='M" & Run & "' and Number_Of_Items=1 and Price=2.5"))
    End Sub

    <Fact>
    Public Sub MultiCurrencyMarginOf100KeepsThePrice()
        NewMainScreen.mnuProducts.PerformClick()
        gMultiCurrency = True
        Dim price As Object = Nothing
        Try
            Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewProductsList, "btnAdd"), Sub(dlg)
                FillProduct(dlg, "H" & Run, "5096" & Run, "1.20", 2.5D)
                Dim prices As Object = Ctl(dlg, "grdProductPricing")
                prices(1, 5) = 100
                Edited(dlg, "grdProductPricing", 1, 5)
                price = Cell(dlg, "grdProductPricing", 1, 3)
                Press(dlg, "Button2")
            End Sub)
            Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Finally
            gMultiCurrency = False
        End Try
        ' No price sells at a margin of 100 or more, so the price typed in stays.
        Assert.Equal(2.5D, CDec(price))
        Assert.Equal(1, Count("Product_Qty_PriceList where CentralProductCode='H" & Run & "' and Number_Of_Items=1 and Price=2.5"))
    End Sub

    <Fact>
    Public Sub MultiCurrencyProductWhoseBarcodeIsItsCodeIsModified()
        NewMainScreen.mnuProducts.PerformClick()
        Dim list As Form = NewProductsList
        gMultiCurrency = True
        Try
            Dim seen As List(Of String) = AnsweringYes(Sub() Press(list, "btnAdd"), Sub(dlg)
                FillProduct(dlg, "B" & Run, "B" & Run, "1.20", 2.5D)
                Press(dlg, "Button2")
            End Sub)
            Assert.Equal(New String() {RecordAdded}, seen.ToArray())

            SelectRow(list, "grdProductsList", RowOf(list, "grdProductsList", 0, "B" & Run))
            ' The screen's load reads the branch settings again, which turn multi-currency off.
            gMultiCurrency = True
            seen = AnsweringYes(Sub() Press(list, "btnModify"), Sub(dlg)
                Dim codes As Object = Ctl(dlg, "grdSupplierCodes")
                codes(1, 5) = "Cola can"
                Edited(dlg, "grdSupplierCodes", 1, 5)
                Press(dlg, "Button2")
            End Sub)
            Assert.Equal(New String() {RecordUpdated}, seen.ToArray())
        Finally
            gMultiCurrency = False
        End Try
        Assert.Equal(1, Count("Product_Supplier_BarCodes where CentralProductCode='B" & Run & "' and Supplier_Product_Code='B" & Run & "' and Supplier_Description='Cola can'"))
    End Sub

    <Fact>
    Public Sub SizedProductIsSavedOneProductASize()
        ExcuteQry_SqlConn_Scalar("Insert into Supplier_Details (Supplier_Code,Supplier_Name,Is_Deleted) values ('Z" & Run & "','Sizes" & Run & "','N')")
        NewMainScreen.mnuClotingProducts.PerformClick()
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewClothingProductsList, "btnAdd"), Sub(dlg)
                Ctl(dlg, "txtCentralProductCode").Text = "C" & Run
                Ctl(dlg, "txtProductName").Text = "T-Shirt"
                Ctl(dlg, "txtDescription").Text = "Cotton T-Shirt"
                Ctl(dlg, "cmbCategoryLevel1").Text = Category
                Ctl(dlg, "cmbUnitOfSale").Text = "Each"
                Dim supplier As ComboBox = Ctl(dlg, "cmbSupplier")
                supplier.SelectedIndex = supplier.FindStringExact("Z" & Run & "-Sizes" & Run)
                Ctl(dlg, "txtCostPrice").Text = "5"
                Ctl(dlg, "txtSellingPrice").Text = "12"
                Dim sizes As Object = Ctl(dlg, "grdProductSizesList")
                sizes(1, 2) = "M"
                sizes(1, 3) = "Red"
                sizes(1, 8) = "5097" & Run
                Edited(dlg, "grdProductSizesList", 1, 2)
                sizes(2, 2) = "L"
                Edited(dlg, "grdProductSizesList", 2, 2)
                Press(dlg, "Button2")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.Equal(2, Count("Product_Master where MainProductCode='C" & Run & "' and Supplier_Code='Z" & Run & "' and Is_Deleted='N'"))
        Assert.Equal(2, Count("Product_Qty_PriceList where CentralProductCode like 'C" & Run & "-%' and Price=12"))
        Assert.Equal(1, Count("Product_Supplier_BarCodes where CentralProductCode='C" & Run & "-1' and Supplier_Product_Code='5097" & Run & "'"))
        Assert.True(RowOf(NewClothingProductsList, "grdProductsList", 0, "C" & Run) > 0)
    End Sub

    ''' <summary>A product of category 900 with a price for each quantity given (quantity, price, quantity, price ...).</summary>
    Private Shared Sub PricedProduct(ByVal code As String, ByVal ParamArray qtyPrice() As Integer)
        ExcuteQry_SqlConn_Scalar("Insert into Product_Master (Central_Product_Code,Product_Name,Product_Description,Category_ID1,Is_Deleted) values ('" & code & "','Juice','Juice 1l',900,'N')")
        For i As Integer = 0 To qtyPrice.Length - 1 Step 2
            ExcuteQry_SqlConn_Scalar("Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted) values ('" & code & "'," & qtyPrice(i) & "," & qtyPrice(i + 1) & ",'N')")
        Next
    End Sub

    <Fact>
    Public Sub PromotionIsSavedAndListed()
        ExcuteQry_SqlConn_Scalar("Insert into Product_Master (Central_Product_Code,Product_Name,Product_Description,Category_ID1,Is_Deleted) values ('R" & Run & "','Juice','Juice 1l',900,'N')")
        ' A price the product had once, deleted, before its price now.
        ExcuteQry_SqlConn_Scalar("Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted) values ('R" & Run & "',1,5,'Y')")
        ExcuteQry_SqlConn_Scalar("Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted) values ('R" & Run & "',1,2,'N')")
        PricedProduct("S" & Run, 1, 4)
        NewMainScreen.mnuPromotions.PerformClick()
        Dim list As Form = NewPromotionsList
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(list, "btnAddDiscount"), Sub(dlg)
                If TypeOf dlg Is frmProductSearch Then
                    CType(dlg, frmProductSearch).SearchStr = "'R" & Run & "'"
                    Exit Sub
                End If
                Ctl(dlg, "txtPromotionName").Text = "Juice offer " & Run
                ' Picking the product adds its price column and a quantity / discount pair.
                Edited(dlg, "grdPromotionGrid", 1, 2, "_DoubleClick")
                Dim grid As Object = Ctl(dlg, "grdPromotionGrid")
                grid(1, 4) = 1
                grid(1, 5) = 10
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.Equal(1, Count("viewpromotions where Promotion_Name='Juice offer " & Run & "' and Buying_CentralProductCode='R" & Run & "' and Discount_Percentage=10"))
        Assert.True(RowOf(list, "grdPromotionsList", 2, "Juice offer " & Run) > 0)

        ' A product added to the offer shows its saved line again, 10% off the price now; made free (100% off, price 0),
        ' the line is saved in place of the 10% one.
        SelectRow(list, "grdPromotionsList", RowOf(list, "grdPromotionsList", 2, "Juice offer " & Run))
        seen = AnsweringYes(Sub() Press(list, "btnModify"), Sub(dlg)
                If TypeOf dlg Is frmProductSearch Then
                    CType(dlg, frmProductSearch).SearchStr = "'S" & Run & "'"
                    Exit Sub
                End If
                Edited(dlg, "grdPromotionGrid", 2, 2, "_DoubleClick")
                Dim grid As Object = Ctl(dlg, "grdPromotionGrid")
                Assert.Equal(1.8D, CDec(grid(1, 4)))
                grid(1, 4) = 0
                grid(1, 5) = 100
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordUpdated}, seen.ToArray())
        Assert.Equal(1, Count("viewpromotions where Promotion_Name='Juice offer " & Run & "' and Buying_CentralProductCode='R" & Run & "' and Discount_Percentage=100"))
        Assert.Equal(0, Count("viewpromotions where Promotion_Name='Juice offer " & Run & "' and Discount_Percentage=10"))
    End Sub

    <Fact>
    Public Sub PromotionOfProductsFromTwoSearchesIsSaved()
        ' A sells singly and by 6, B singly and by 12: B's 12 comes in after A's 6, among the columns of both.
        PricedProduct("PA" & Run, 1, 2, 6, 10)
        PricedProduct("PB" & Run, 1, 3, 12, 30)
        NewMainScreen.mnuPromotions.PerformClick()
        Dim searches As New Queue(Of String)(New String() {"'PA" & Run & "'", "'PB" & Run & "'"})
        Dim seen As List(Of String) = AnsweringYes(Sub() Press(NewPromotionsList, "btnAddDiscount"), Sub(dlg)
                If TypeOf dlg Is frmProductSearch Then
                    CType(dlg, frmProductSearch).SearchStr = searches.Dequeue()
                    Exit Sub
                End If
                Ctl(dlg, "txtPromotionName").Text = "Juice pair " & Run
                Edited(dlg, "grdPromotionGrid", 1, 2, "_DoubleClick")
                Edited(dlg, "grdPromotionGrid", 2, 2, "_DoubleClick")
                ' The prices @ 1, 6 and 12, then a promotion price and its discount for each.
                Dim grid As Object = Ctl(dlg, "grdPromotionGrid")
                Assert.Equal(30, CInt(grid(2, 5)))
                grid(1, 8) = 9
                grid(1, 9) = 10
                grid(2, 10) = 0
                grid(2, 11) = 100
                Press(dlg, "cmdSave")
            End Sub)
        Assert.Equal(New String() {RecordAdded}, seen.ToArray())
        Assert.Equal(1, Count("viewpromotions where Promotion_Name='Juice pair " & Run & "' and Buying_CentralProductCode='PA" & Run & "' and Buying_Qty=6 and Discount_Percentage=10"))
        Assert.Equal(1, Count("viewpromotions where Promotion_Name='Juice pair " & Run & "' and Buying_CentralProductCode='PB" & Run & "' and Buying_Qty=12 and Discount_Percentage=100"))
        Assert.Equal(2, Count("viewpromotions where Promotion_Name='Juice pair " & Run & "'"))
    End Sub

    <Fact>
    Public Sub MultiPriceUpdateSetsTheManualPriceOfABranch()
        ExcuteQry_SqlConn_Scalar("Insert into Product_Master (Central_Product_Code,Product_Name,Product_Description,Category_ID1,Is_Deleted) values ('W" & Run & "','Water','Water 1l',900,'N')")
        ExcuteQry_SqlConn_Scalar("Insert into Product_Qty_PriceList_Branch (CentralProductCode,Br_Code,Number_Of_Items,Price,Is_Deleted) values ('W" & Run & "','B" & Run & "',1,2,'N')")
        ExcuteQry_SqlConn_Scalar("Insert into Branches_List (BranchCode,BranchName) values ('B" & Run & "','Harbour')")
        Dim frm As New frmMultiPriceUpdate
        Try
            frm.Show()
            Ctl(frm, "cmbBranch").Text = "B" & Run & "-Harbour"
            Ctl(frm, "txtCentralProductCode").Text = "W" & Run
            Press(frm, "cmdSearch")
            Dim grid As Object = Ctl(frm, "grdProductsList")
            grid(1, 9) = "02.5000"
            Assert.Equal(New String() {"Prices updated successfully"}, AnsweringYes(Sub() Press(frm, "cmdUpdatePrice")).ToArray())
            Assert.Equal(1, Count("Product_Qty_PriceList_Branch where CentralProductCode='W" & Run & "' and Price=2.5"))
            ' With no manual price, the branch's price goes up by the percentage keyed.
            Ctl(frm, "txtVal").Text = "10"
            AnsweringYes(Sub() Press(frm, "cmdUpdatePrice"))
        Finally
            frm.Close()
            ExcuteQry_SqlConn_Scalar("Delete from Branches_List where BranchCode='B" & Run & "'")
        End Try
        Assert.Equal(1, Count("Product_Qty_PriceList_Branch where CentralProductCode='W" & Run & "' and Price=2.75"))
    End Sub

    <Fact>
    Public Sub MultiPriceUpdateLowersThePriceByAValue()
        ExcuteQry_SqlConn_Scalar("Insert into Product_Master (Central_Product_Code,Product_Name,Product_Description,Category_ID1,Is_Deleted) values ('V" & Run & "','Milk','Milk 1l',900,'N')")
        ExcuteQry_SqlConn_Scalar("Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted) values ('V" & Run & "',1,2,'N')")
        Dim frm As New frmMultiPriceUpdate
        Try
            frm.Show()
            Ctl(frm, "txtCentralProductCode").Text = "V" & Run
            Press(frm, "cmdSearch")
            CType(Ctl(frm, "rdDecrease"), RadioButton).Checked = True
            CType(Ctl(frm, "rdValue"), RadioButton).Checked = True
            Ctl(frm, "txtVal").Text = "0.5"
            Assert.Equal(New String() {"Prices updated successfully"}, AnsweringYes(Sub() Press(frm, "cmdUpdatePrice")).ToArray())
        Finally
            frm.Close()
        End Try
        Assert.Equal(1, Count("Product_Qty_PriceList where CentralProductCode='V" & Run & "' and Price=1.5"))
    End Sub

    <Fact>
    Public Sub GeneralListsAddAndDeleteAnEntry()
        For Each menu As MenuItem In New MenuItem() {NewMainScreen.mnuProductSize, NewMainScreen.mnuProductColors, NewMainScreen.mnuProductFittingsList, NewMainScreen.mnu_DiscountReasonLists}
            menu.PerformClick()
            Dim frm As frmGeneralReasonList = NewMainScreen.MdiChildren.OfType(Of frmGeneralReasonList).Last()
            Ctl(frm, "txtReason").Text = "Entry" & Run
            Press(frm, "btnAdd")
            Dim where As String = "General_ReasonList where TableLinkedTo='" & frm.TableLinked & "' and Reason='Entry" & Run & "'"
            Assert.Equal(1, Count(where))
            SelectRow(frm, "grdReasonList", RowOf(frm, "grdReasonList", 2, "Entry" & Run))
            Dim seen As List(Of String) = AnsweringYes(Sub() Press(frm, "btnDelete"))
            Assert.Equal(New String() {DeleteRecordText}, seen.ToArray())
            Assert.Equal(0, Count(where))
            Assert.Equal(-1, RowOf(frm, "grdReasonList", 2, "Entry" & Run))
        Next
    End Sub
End Class
