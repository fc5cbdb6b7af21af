''' <summary>
''' Lets a user find products by barcode, name, description, category or central code, list them in
''' grdProductsList, and then pick one or view its stock by location. cmdSearch_Click builds one SQL
''' filter from whichever boxes are filled and hands it to FillGrid. Pressing Enter in most filter
''' boxes runs the same search. Each result row carries a key in column 0 made of the central code,
''' the separator ¬~ and the supplier code. SelectedRow copies that key into searchstr, and
''' cmdShowStock_Click splits it to query stock per location, while a second tab looks up stock by
''' an exact barcode.
''' </summary>
Public Class frmProductSalesSearch
    Inherits frmAlphabetHeader
    ''' <summary>
    ''' Holds the column 0 key of the last chosen row, such as P001¬~12345; declared without a type,
    ''' it is an Object and stays Nothing until a row is selected.
    ''' </summary>
    Public searchstr
    ''' <summary>
    ''' Form-level recordset reused by cmdSearch_Click for the barcode lookup and closed on both of
    ''' that lookup's paths.
    ''' </summary>
    Dim rs As ADODB.Recordset = New ADODB.Recordset

    ''' <summary>
    ''' Empties the filter boxes on load; txtCentralCode is not among them here, although
    ''' cmdClear_Click does empty it.
    ''' </summary>
    Private Sub frmProductSalesSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtProductCode.Text = ""
        txtDescription.Text = ""
        txtProductName.Text = ""
        txtCategory.Text = ""
        txtProductQtyStockLocation.Text = ""

    End Sub
    Private Sub txtProductCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductCode.GotFocus
        ' Each filter box records itself in CtrlDisplayAt, which is not declared in this class,
        ' whenever it takes focus.
        CtrlDisplayAt = txtProductCode
    End Sub
    Private Sub txtDescription_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.GotFocus
        CtrlDisplayAt = txtDescription
    End Sub
    Private Sub txtProductName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductName.GotFocus
        CtrlDisplayAt = txtProductName
    End Sub
    Private Sub txtCategory_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCategory.GotFocus
        CtrlDisplayAt = txtCategory
    End Sub
    Private Sub txtProductQtyStockLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProductQtyStockLocation.GotFocus
        CtrlDisplayAt = txtProductQtyStockLocation
    End Sub
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        ' Resets the grid first, so the early exit below still leaves an empty list rather than
        ' the previous results.
        IntializeProductGrid()
        Dim sql As String
        ' Column 0 joins the central code and supplier code with ¬~, so P001 and 12345 give
        ' P001¬~12345, and a null supplier code gives P001¬~. The nine selected columns line up
        ' with the nine grid columns set by IntializeProductGrid, and the empty SrNo lands in
        ' column 1. The trailing where 1=1 lets every filter below begin with and.
        sql = "SELECT Central_Product_Code + '¬~' + isNull(SupplierProductCode,'')," & _
              "'' as SrNo,Central_Product_Code,SupplierProductCode as Code, Product_Name, Product_Description,Physical_Qty," & _
              "(SELECT Unit_Name FROM Unit_Of_Measure WHERE Unit_Id = UnitOfSale) AS ProductUnitOfSale, " & _
              " Category_Name1 FROM ViewProductsSummaryQuery where 1=1 "
        Dim strsup As String

        If Len(Trim(txtProductCode.Text)) > 0 Then
            ' The barcode text is matched anywhere inside Supplier_Product_Code among rows not
            ' marked deleted, to collect the central codes those barcodes belong to.
            rs = Conn.Execute("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code like '%" & FixQuotes(txtProductCode.Text) & "%' and Is_Deleted='N'")
            If Not rs.EOF Then
                Do While Not rs.EOF
                    ' strsup starts as Nothing, which compares equal to an empty string in VB, so
                    ' the first code gets no leading comma: codes A and B give 'A','B'.
                    If strsup = "" Then
                        strsup = "'" & FixQuotes(Convert.ToString(rs.Fields(0).Value)) & "'"
                    Else
                        strsup = strsup & ",'" & FixQuotes(Convert.ToString(rs.Fields(0).Value)) & "'"
                    End If
                    rs.MoveNext()
                Loop
                sql = sql & " and  Central_Product_Code in (" & strsup & ")"
            Else
                ' No barcode matched, so the search stops here without querying products, and the
                ' grid stays as just reset.
                rs.Close()
                Exit Sub
            End If
            rs.Close()
        End If
        ' Name, description and central code are matched as substrings, and every filled box
        ' narrows the result further because the filters are joined with and.
        If Len(Trim(txtProductName.Text)) > 0 Then
            sql = sql & " and  Product_Name like '%" & FixQuotes(txtProductName.Text) & "%'"
        End If
        If Len(Trim(txtDescription.Text)) > 0 Then
            sql = sql & " and  Product_Description like '%" & FixQuotes(txtDescription.Text) & "%'"
        End If
        If Len(Trim(txtCategory.Text)) > 0 Then
            ' A category matches if the text appears in any of the four category levels, though
            ' only Category_Name1 is shown in the grid.
            sql = sql & " and  (Category_Name1 like '%" & FixQuotes(txtCategory.Text) & "%' or " & _
                  "Category_Name2 like '%" & FixQuotes(txtCategory.Text) & "%' or " & _
                  "Category_Name3 like '%" & FixQuotes(txtCategory.Text) & "%' or " & _
                  "Category_Name4 like '%" & FixQuotes(txtCategory.Text) & "%')"
        End If
        If Len(Trim(txtCentralCode.Text)) > 0 Then
            sql = sql & " and  Central_Product_Code like '%" & FixQuotes(txtCentralCode.Text) & "%'"
        End If
        sql = sql & " Order by Central_Product_Code"
        FillGrid(sql, grdProductsList, True, False)
    End Sub
    ''' <summary>
    ''' Rebuilds the product grid as nine columns with one blank data row; column 0 gets no caption
    ''' or width here and holds the selection key.
    ''' </summary>
    Private Sub IntializeProductGrid()
        Dim i As Int32

        grdProductsList.Clear()
        grdProductsList.Cols.Count = 9
        grdProductsList.Rows.Count = 2

        grdProductsList.Cols(1).Caption = "Sr.No."
        grdProductsList.Cols(1).Width = 50
        grdProductsList.Cols(1).AllowEditing = False
        grdProductsList.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        ' Numbers the rows from Rows.Fixed up to the last row; with only two rows this writes at
        ' most one serial number before FillGrid runs.
        For i = grdProductsList.Rows.Fixed To grdProductsList.Rows.Count - 1
            grdProductsList(i, 1) = i
        Next
        grdProductsList.Cols(2).Caption = "Product Code"
        grdProductsList.Cols(2).Width = 100
        grdProductsList.Cols(2).AllowEditing = False
        grdProductsList.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdProductsList.Cols(3).Caption = "Bar Code"
        grdProductsList.Cols(3).Width = 100
        grdProductsList.Cols(3).AllowEditing = False
        grdProductsList.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdProductsList.Cols(4).Caption = "Name"
        grdProductsList.Cols(4).Width = 175
        grdProductsList.Cols(4).AllowEditing = False
        grdProductsList.Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdProductsList.Cols(5).Caption = "Description"
        grdProductsList.Cols(5).Width = 230
        grdProductsList.Cols(5).AllowEditing = False
        grdProductsList.Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdProductsList.Cols(6).Caption = "Available Stock"
        ' Physical quantity is fetched but hidden by zero width and Visible False; stock is shown
        ' per location on the other tab instead.
        grdProductsList.Cols(6).Width = 0
        grdProductsList.Cols(6).Visible = False
        grdProductsList.Cols(6).AllowEditing = False
        grdProductsList.Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdProductsList.Cols(7).Caption = "Unit Of Sale"
        grdProductsList.Cols(7).Width = 70
        grdProductsList.Cols(7).AllowEditing = False
        grdProductsList.Cols(7).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdProductsList.Cols(8).Caption = "Main Category"
        grdProductsList.Cols(8).Width = 140
        grdProductsList.Cols(8).AllowEditing = False
        grdProductsList.Cols(8).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
    End Sub
    Private Sub txtCategory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCategory.KeyPress
        ' Character code 13 is Enter, which runs the same search as the button;
        ' txtProductQtyStockLocation has no such handler.
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub
    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub
    Private Sub txtProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductCode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub
    Private Sub txtProductName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub grdProductsList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProductsList.DoubleClick
        SelectedRow()
    End Sub
    Private Sub SelectedRow()
        Dim i As Integer
        ' Starts at row 1 to skip the header row. If several rows are selected, the last one wins,
        ' and with none selected searchstr keeps its earlier value.
        For i = 1 To grdProductsList.Rows.Count - 1
            If grdProductsList.Selection.ContainsRow(i) Then
                searchstr = grdProductsList(i, 0)
            End If
        Next
    End Sub
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' searchstr is set before Close so it holds the choice once the form has closed.
        SelectedRow()
        Me.Close()
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtProductCode.Text = ""
        txtDescription.Text = ""
        txtProductName.Text = ""
        txtCategory.Text = ""
        txtCentralCode.Text = ""
        IntializeProductGrid()
        txtProductCode.Focus()
    End Sub
    Private Sub cmdShowStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowStock.Click
        Dim temp() As String
        Dim rsStock As ADODB.Recordset = New ADODB.Recordset

        ' Uses RowSel, the row where the selection ends, and keeps only the central code part of
        ' the key: P001¬~12345 splits into P001 and 12345.
        temp = Split(CStr(grdProductsList(grdProductsList.RowSel, 0)), "¬~")
        ' Checks Product_StockList for the code before querying locations, so a product without
        ' stock records gets a message instead of an empty grid.
        rsStock = FetchRs("Select CentralProductCode from Product_StockList where CentralProductCode='" & FixQuotes(temp(0)) & "'")
        If Not rsStock.EOF Then
            TabSearch.SelectedTab = tabStockSearch
            ' Two rows leaves the header and one blank row before FillGrid runs.
            grdProductLocations.Rows.Count = 2
            FillGrid("Select '','' as srno,Central_Product_Code,Product_Description,Location_Code," & _
                     "Quantity from View_LocationsStock " & _
                     "where Central_Product_Code='" & FixQuotes(temp(0)) & "'", grdProductLocations, True, False)
        Else
            MsgBox("Product quantity is not available", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End If
        ' Closed on both branches, whether or not stock was found.
        rsStock.Close()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        txtProductQtyStockLocation.Text = ""
        ' Setting the count to one drops every data row, and setting it back to two restores a
        ' single blank row.
        grdProductLocations.Rows.Count = 1
        grdProductLocations.Rows.Count = 2
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        grdProductLocations.Rows.Count = 1
        grdProductLocations.Rows.Count = 2
        If Not (txtProductQtyStockLocation.Text = "") Then
            Dim Rs1 As ADODB.Recordset = New ADODB.Recordset
            ' Uses an exact barcode match, not like; TOP 1 picks a single central code if the
            ' barcode belongs to several products. When nothing matches, the grid stays blank and
            ' no message is shown.
            Rs1 = FetchRs("Select TOP 1 CentralProductCode from Product_Supplier_BarCodes WHERE IS_Deleted='N' and Supplier_Product_Code='" & FixQuotes(txtProductQtyStockLocation.Text) & "'")
            If Not Rs1.EOF Then
                FillGrid("Select '','' as srno,Central_Product_Code,Product_Description,Location_Code," & _
                         "Quantity from View_LocationsStock " & _
                         "where Central_Product_Code='" & FixQuotes(Convert.ToString(Rs1.Fields(0).Value)) & "'", grdProductLocations, True, False)
            End If
            Rs1.Close()
        End If
    End Sub
    Private Sub txtCentralCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentralCode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub
    Private Sub txtCentralCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCentralCode.GotFocus
        CtrlDisplayAt = txtCentralCode
    End Sub
    Private Sub frmProductSalesSearch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Returns focus to the barcode box every time the form becomes active, not only when it is
        ' first shown.
        txtProductCode.Focus()
    End Sub

End Class
