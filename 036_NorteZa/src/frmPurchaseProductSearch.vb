''' <summary>
''' Lets the user filter the products in View_OrderItems and return the chosen central product codes
''' to the caller. The filters are barcode, code, name, description, supplier, a four-level category
''' chain and a subcategory. The caller sets SelectedSupplier before the form loads. Picking a
''' category level stores that level's ID in a form field and fills the next level's combo, and
''' cmdSearch_Click turns those IDs and the text boxes into WHERE clauses for the grid. Select and
''' Select All add quoted codes to SearchStr, and the caller reads it once the form has closed.
''' </summary>
Public Class frmPurchaseProductSearch
    ''' <summary>
    ''' Shown in lblSupplier and copied into cmbSupplierList on load, so it needs a value before the
    ''' form is shown.
    ''' </summary>
    Public SelectedSupplier As String
    ''' <summary>
    ''' Nothing here clears this. Each selection is appended after a comma, so rows with codes A1
    ''' and B2 give 'A1','B2'.
    ''' </summary>
    Public SearchStr As String
    ''' <summary>
    ''' Category IDs for the names picked at each level. The SelectedIndexChanged handlers set them,
    ''' and cmdSearch_Click writes them into the query instead of the names.
    ''' </summary>
    Dim LCATEGORYID1, LCATEGORYID2, LCATEGORYID3, LCATEGORYID4 As Decimal
    ''' <summary>
    ''' SQL text that cmdSearch_Click builds one clause at a time before handing it to FillGrid.
    ''' </summary>
    Dim str As String
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Empties the lower category levels so that no stale child names remain. It then loads the
    ''' non-deleted level-1 names, which start the cascade.
    ''' </summary>
    Private Sub FillDefaults()
        Me.cmbCategoryLevel2.Items.Clear()
        Me.cmbCategoryLevel3.Items.Clear()
        Me.cmbCategoryLevel4.Items.Clear()
        FillCombo(Me.cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N'")
        Me.lblSupplier.Text = SelectedSupplier
        Me.txtCentralProductCode.Focus()
    End Sub
    Private Sub frmPurchaseProductSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        ' The grid is reset before any combo is filled, so the form opens with no stale rows.
        Call IntializeGrids()
        Call FillDefaults()
        ' The items are built as code-hyphen-name. cmdSearch_Click relies on this format when it
        ' splits the text on the hyphen.
        Call FillCombo(Me.cmbSupplierList, "Select distinct(supplier_code + '-' + Supplier_Name) from Supplier_Details where Is_Deleted='N'")
        Me.cmbSupplierList.Text = SelectedSupplier
    End Sub
    Private Sub IntializeGrids()
        ' Cutting the grid to two rows keeps row 0, which every loop here skips as non-data, and
        ' one blank row. The selection code ignores that blank row because its column 0 is empty.
        grdProductsList.Rows.Count = 2
    End Sub

    ''' <summary>
    ''' Only the text boxes directly inside GroupBox1 are blanked. The combos and the subcategory
    ''' and level-1/2 IDs are reset one by one so that the next search drops those filters.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim ctrl As Control
        For Each ctrl In GroupBox1.Controls
            If TypeOf (ctrl) Is TextBox Then ctrl.Text = ""
        Next
        Me.cmbCategoryLevel1.SelectedIndex = -1
        Me.cmbCategoryLevel2.SelectedIndex = -1
        Me.cmbCategoryLevel3.SelectedIndex = -1
        Me.cmbCategoryLevel4.SelectedIndex = -1
        Me.cmbSubCategory.SelectedIndex = -1
        Lsubcategoryid = 0
        LCATEGORYID1 = Nothing
        LCATEGORYID2 = Nothing
        Call IntializeGrids()
    End Sub

    ''' <summary>
    ''' Changing level 1 makes every deeper choice invalid. The lower combos are cleared and ID2 and
    ''' the subcategory ID are reset before the new ID1 is looked up.
    ''' </summary>
    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel1.SelectedIndexChanged
        Me.cmbCategoryLevel2.Items.Clear()
        Me.cmbCategoryLevel3.Items.Clear()
        Me.cmbCategoryLevel4.Items.Clear()
        LCATEGORYID2 = Nothing
        Lsubcategoryid = 0
        If cmbCategoryLevel1.Text <> "" Then
            Dim rsData As New ADODB.Recordset
            rsData = FetchRs("sELECT CATEGORY_ID1 FROM Product_Categories_Level1 where is_deleted='n' and Category_Name1='" & FixQuotes(Me.cmbCategoryLevel1.Text) & "'")
            ' If no matching row is found, LCATEGORYID1 keeps its earlier value, and the
            ' subcategory query below uses that value.
            If rsData.EOF = False Then
                LCATEGORYID1 = rsData.Fields(0).Value
            End If
            rsData.Close()
            ' Level 2 is filled by level-1 name through the view, while the subcategory combo is
            ' filtered by the numeric ID1 just fetched.
            FillCombo(Me.cmbCategoryLevel2, "Select Category_Name2 from ViewCategories12 where Category_Name1='" & FixQuotes(Me.cmbCategoryLevel1.Text) & "' order by Category_Name2")
            FillCombo(Me.cmbSubCategory, "Select Category_Name2 from subcategories where is_deleted='N' and Category_id1=" & LCATEGORYID1 & " order by Category_Name2")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern one level down: it clears levels 3 and 4, stores ID2, and loads level-3 names.
    ''' </summary>
    Private Sub cmbCategoryLevel2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel2.SelectedIndexChanged
        Me.cmbCategoryLevel3.Items.Clear()
        Me.cmbCategoryLevel4.Items.Clear()
        If cmbCategoryLevel2.Text <> "" Then
            Dim rsData As New ADODB.Recordset
            rsData = FetchRs("sELECT CATEGORY_ID2 FROM Product_Categories_Level2 where  Category_Name2='" & FixQuotes(Me.cmbCategoryLevel2.Text) & "'")
            If rsData.EOF = False Then
                LCATEGORYID2 = rsData.Fields(0).Value
            End If
            rsData.Close()
            ' Both parent names go into the filter, so a level-2 name that exists under several
            ' level-1 parents shows only its own children.
            FillCombo(Me.cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & FixQuotes(Me.cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(Me.cmbCategoryLevel1.Text) & "' order by Category_Name3")
        End If
    End Sub

    ''' <summary>
    ''' Stores ID3 and loads level-4 names, filtered by all three parent names for the same reason
    ''' as level 3.
    ''' </summary>
    Private Sub cmbCategoryLevel3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.cmbCategoryLevel4.Items.Clear()
        If cmbCategoryLevel3.Text <> "" Then
            Dim rsData As New ADODB.Recordset
            rsData = FetchRs("sELECT CATEGORY_ID3 FROM Product_Categories_Level3 where  Category_Name3='" & FixQuotes(Me.cmbCategoryLevel3.Text) & "'")
            If rsData.EOF = False Then
                LCATEGORYID3 = rsData.Fields(0).Value
            End If
            rsData.Close()
            FillCombo(Me.cmbCategoryLevel4, "Select Category_Name4 from ViewCategories1234 where Category_Name3='" & FixQuotes(Me.cmbCategoryLevel3.Text) & "'  and Category_Name2='" & FixQuotes(Me.cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(Me.cmbCategoryLevel1.Text) & "' order by Category_Name4")
        End If
    End Sub
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Call IntializeGrids()
        ' "where 1=1" lets every optional filter below be appended as " and ..." with no special
        ' case for the first one. SrNo starts blank and RemoveDuplicateRows fills it in.
        str = "SELECT DISTINCT Central_Product_Code,'' as SrNo,Central_Product_Code as Code,  Product_Description,Supplier_Product_Code,Supplier_Description, ReOrder_Level,Stock_Max_Level,AvailableStock FROM View_OrderItems where 1=1 "
        Dim tempstr As Object
        Dim rsData As New ADODB.Recordset
        ' A barcode maps to one central code through Product_Supplier_BarCodes, and the match
        ' becomes an exact-code filter.
        If Trim(txtBarCode.Text) <> "" Then
            rsData = FetchRs("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(txtBarCode.Text) & "' and is_Deleted='N'")
            ' When no match is found and the Add0infrontofBarcode setting is "Yes", a code shorter
            ' than 13 characters loses its first character and is tried again. For example,
            ' "0123456" is retried as "123456". The text box keeps the shortened value.
            If rsData.EOF And Add0infrontofBarcode = "Yes" And Len(txtBarCode.Text) < 13 Then
                txtBarCode.Text = txtBarCode.Text.Substring(1)
                rsData.Close()
                rsData = FetchRs("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(txtBarCode.Text) & "' and is_Deleted='N'")
            End If
            If rsData.EOF = False Then
                str = str & " and Central_Product_Code = '" & FixQuotes(rsData.Fields(0).Value) & "' "
            Else
                rsData.Close()
                Exit Sub
            End If
            rsData.Close()
        End If
        ' Code, name and description are substring matches wrapped in % wildcards, combined with
        ' AND.
        If Me.txtCentralProductCode.Text <> "" Then
            str = str & " and Central_Product_Code like '%" & FixQuotes(Me.txtCentralProductCode.Text) & "%' "
        End If
        If Me.txtProductName.Text <> "" Then
            str = str & " and Product_Name like '%" & FixQuotes(Me.txtProductName.Text) & "%' "
        End If
        If Me.txtDescription.Text <> "" Then
            str = str & " and Product_Description like '%" & FixQuotes(Me.txtDescription.Text) & "%' "
        End If
        ' Zero means no subcategory was chosen, so this filter is added only after cmbSubCategory
        ' has stored a positive ID.
        If Lsubcategoryid > 0 Then
            str = str & " and central_product_code in  (Select central_product_code from product_master where subcategoryid=" & Lsubcategoryid & ")"
        End If
        If Me.cmbSupplierList.Text <> "" Then
            ' Only the text before the first hyphen is used. For example, "S01-Name" filters on
            ' Supplier_Code 'S01'.
            tempstr = Split(Me.cmbSupplierList.Text, "-")
            str = str & " and  Supplier_Code='" & FixQuotes(Trim(tempstr(0))) & "'"
        End If
        ' Each level is added only while its combo shows text. The ID used is whatever the
        ' matching SelectedIndexChanged handler stored last.
        If Me.cmbCategoryLevel1.Text <> "" Then
            str = str & " and  Category_id1=" & LCATEGORYID1 & ""
        End If
        If Me.cmbCategoryLevel2.Text <> "" Then
            str = str & " and  Category_id2=" & LCATEGORYID2 & ""
        End If
        If Me.cmbCategoryLevel3.Text <> "" Then
            str = str & " and  Category_id3=" & LCATEGORYID3 & ""
        End If
        If Me.cmbCategoryLevel4.Text <> "" Then
            str = str & " and  Category_id4=" & LCATEGORYID4 & ""
        End If
        Call IntializeGrids()
        str = str & " Order by Central_Product_Code "
        FillGrid(str, grdProductsList, True, False)
        ' The query can return one code more than once, and RemoveDuplicateRows collapses those
        ' rows and numbers the rest.
        Call RemoveDuplicateRows()
    End Sub
    ''' <summary>
    ''' Compares column 2 (Code) across row pairs and records matching row indexes in a
    ''' "¬~"-separated string. The recorded rows are then removed and the SrNo column is renumbered.
    ''' </summary>
    Private Sub RemoveDuplicateRows()
        Dim RetVal As String
        Dim arrRet As Object
        Dim i, j, totrows As Integer
        totrows = grdProductsList.Rows.Count - 1
        For i = 1 To totrows
            For j = 1 To grdProductsList.Rows.Count - 1
                If i <> j Then
                    If grdProductsList.Item(i, 2) = grdProductsList.Item(j, 2) Then
                        i = j
                        If RetVal = "" Then
                            RetVal = j
                        Else
                            RetVal = RetVal & "¬~" & j
                        End If
                    End If
                End If
            Next
        Next
        Dim counter As Integer
        ' Each removal shifts the later rows up by one, so the number of rows already removed is
        ' subtracted. For example, recorded rows 3 and 5 become removals at 3 and then 5 - 1 = 4.
        If RetVal <> "" Then
            arrRet = Split(RetVal, "¬~")
            For i = 0 To UBound(arrRet)
                grdProductsList.RemoveItem(arrRet(i) - counter)
                counter = counter + 1
            Next
        End If
        ' Fills column 1 (SrNo) with 1, 2, 3… in the grid's final order.
        For i = 1 To grdProductsList.Rows.Count - 1
            grdProductsList.Item(i, 1) = i
        Next
    End Sub

    ''' <summary>
    ''' Adds the quoted column-0 code of each highlighted row with a non-empty code to SearchStr,
    ''' then closes the form so the caller can read it.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim rowno As Integer
        For rowno = 1 To grdProductsList.Rows.Count - 1
            If grdProductsList.Rows(rowno).Selected = True And Len(grdProductsList.Item(rowno, 0)) > 0 Then
                If SearchStr = "" Then
                    SearchStr = "'" & grdProductsList.Item(rowno, 0) & "'"
                Else
                    SearchStr = SearchStr & ",'" & grdProductsList.Item(rowno, 0) & "'"
                End If
            End If
        Next
        Me.Close()
    End Sub
    ''' <summary>
    ''' Same as cmdSelect_Click, except that every row with a code is taken, highlighted or not.
    ''' </summary>
    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        Dim rowno As Integer
        For rowno = 1 To grdProductsList.Rows.Count - 1
            If Len(grdProductsList.Item(rowno, 0)) > 0 Then
                If SearchStr = "" Then
                    SearchStr = "'" & grdProductsList.Item(rowno, 0) & "'"
                Else
                    SearchStr = SearchStr & ",'" & grdProductsList.Item(rowno, 0) & "'"
                End If
            End If
        Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Character code 13 is Enter, so pressing Enter in a filter field runs the same search as the
    ''' button.
    ''' </summary>
    Private Sub cmbCategoryLevel1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel1.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbCategoryLevel2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel2.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbCategoryLevel3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbCategoryLevel4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub txtCentralProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentralProductCode.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub txtProductName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductName.KeyPress
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbUnitOfSale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Only stores ID4, since level 4 has no child combo to fill.
    ''' </summary>
    Private Sub cmbCategoryLevel4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cmbCategoryLevel4.Text <> "" Then
            Dim rsData As New ADODB.Recordset
            rsData = FetchRs("sELECT CATEGORY_ID4 FROM Product_Categories_Level4 where  Category_Name4='" & FixQuotes(Me.cmbCategoryLevel4.Text) & "'")
            If rsData.EOF = False Then
                LCATEGORYID4 = rsData.Fields(0).Value
            End If
            rsData.Close()
        End If
    End Sub
    ''' <summary>
    ''' Subcategory ID for the search filter, where 0 means none. cmdClear_Click and a level-1
    ''' change reset it.
    ''' </summary>
    Dim Lsubcategoryid As Integer
    Private Sub cmbSubCategory_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSubCategory.SelectedIndexChanged
        If cmbSubCategory.Text <> "" Then
            Dim rsData As New ADODB.Recordset
            ' The subcategory's ID is read from the CATEGORY_ID2 column of subcategories, matched
            ' by the selected name.
            rsData = FetchRs("sELECT CATEGORY_ID2 FROM subcategories where  is_deleted='n' AND Category_Name2='" & FixQuotes(Me.cmbSubCategory.Text) & "'")
            If rsData.EOF = False Then
                Lsubcategoryid = rsData.Fields(0).Value
            End If
            rsData.Close()
        End If
    End Sub

    Private Sub txtBarCode_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarCode.KeyPress
        ' Enter in the barcode box runs the search with the search button as sender, so a scanner
        ' that ends its input with Enter triggers a lookup.
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me.cmdSearch, e)
    End Sub
End Class
