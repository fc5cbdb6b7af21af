Imports Microsoft.VisualBasic
Imports System
Imports ADODB
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports BarcodePrintApp
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Management

''' <summary>
''' Lets the user find products by code, barcode, name, description, unit, VAT, supplier and a
''' category chain, list them in a grid, and then change their selling prices in bulk or one row at
''' a time. Load fills the filter combos, and cmdSearch_Click turns the filled-in filters into one
''' query in the shared str field and loads the grid with it. cmdUpdatePrice_Click walks the grid
''' rows, applies either a typed manual price or a percentage or value change, and then reruns the
''' search so the grid shows the new prices. The branch combo decides whether branch-level or
''' general price lists are read and written. cmdSelectAll_Click instead gathers the listed codes
''' into SearchStr and closes the form.
''' </summary>
Public Class frmMultiPriceUpdate
    ''' <summary>
    ''' Quoted, comma-separated list of product codes built by cmdSelectAll_Click, for example
    ''' 'A1','B2'; it is added to, not reset, so any earlier value stays at the front.
    ''' </summary>
    Public SearchStr As String
    Public FromMultiBranch As Boolean = False
    ''' <summary>
    ''' Query text built step by step by cmdSearch_Click; it is rebuilt from scratch on each search.
    ''' </summary>
    Dim str As String
    Public SelectSingleValue As Boolean
    ''' <summary>
    ''' Chooses the Where clause in cmdSearch_Click: empty for no restriction, Clothing or IncSize
    ''' for rows with a main product code, and Retail or Products_Main for rows without one.
    ''' </summary>
    Public CallingForm As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub IntializeGrids()
        ' Dropping to the header row first clears every old data row, so the next step leaves
        ' exactly one blank row rather than keeping the old first row's data.
        grdProductsList.Rows.Count = 1
        grdProductsList.Rows.Count = 2
        ' For wholesale pricing, column 7, which the search fills with the VAT percentage, and its
        ' label take the configured tax wording.
        If PriceType = "Wholesale" Then
            Label14.Text = TAXTerminology
            grdProductsList.Cols(7).Caption = TAXTerminology
        End If
    End Sub

    ''' <summary>
    ''' Colours are applied first, then the grid is reset, then the combos are filled; the product
    ''' code box gets the focus both before and after the combos are filled.
    ''' </summary>
    Private Sub frmProductSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call prcSetColours(Me)
        txtCentralProductCode.Select()
        Call IntializeGrids()
        FillDefaults()
    End Sub
    Private Sub FillDefaults()
        ' The lower category levels depend on level 1, so they start empty until a level 1 choice
        ' fills them.
        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N'")
        FillCombo(cmbUnitOfSale, "Select Distinct(UnitOfProduct) from ViewProductsSummaryQuery Order by UnitOfProduct")
        FillCombo(cmbSupplierName, "Select distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N'")
        FillCombo(cmbVat, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")
        ' If the branch query fails, the exception is swallowed and the form still loads with
        ' whatever the branch combo holds.
        Try
            FillCombo(Me.cmbBranch, "Select BranchCode + '-' + BranchName from Branches_List   Order by BranchCode")
        Catch ex As Exception
        End Try
        ' With a single branch listed there is nothing to choose, so the selector and its caption
        ' are hidden; the combo's text still drives the branch path in search and update.
        If cmbBranch.Items.Count = 1 Then
            Me.cmbBranch.Visible = False
            Me.lblBranchCaption.Visible = False
        End If
        txtCentralProductCode.Focus()
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim ctrl As Control
        ' Only TextBoxes directly inside GroupBox1 are blanked; the branch combo is not reset, so
        ' the branch choice survives a Clear.
        For Each ctrl In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
        Next
        cmbVat.SelectedIndex = -1
        cmbCategoryLevel1.SelectedIndex = -1
        cmbCategoryLevel2.SelectedIndex = -1
        cmbCategoryLevel3.SelectedIndex = -1
        cmbCategoryLevel4.SelectedIndex = -1
        cmbSupplierName.SelectedIndex = -1
        cmbUnitOfSale.SelectedIndex = -1
        cmbSubCategory.SelectedIndex = -1
        IntializeGrids()
    End Sub

    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel1.SelectedIndexChanged
        ' A new level 1 invalidates every level below it, so those levels are emptied before
        ' anything is refilled.
        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        ' When the text is cleared, the lower levels stay empty and no query runs.
        If cmbCategoryLevel1.Text = "" Then Exit Sub
        FillCombo(cmbCategoryLevel2, "Select Category_Name2 from ViewCategories12 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name2")
        FillCombo(cmbSubCategory, "SELECT  SubCategories.Category_Name2 FROM Product_Categories_Level1 INNER JOIN " & _
                 "SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=1 and SubCategories.Is_Deleted='N' order by Category_Name2")

    End Sub

    Private Sub cmbCategoryLevel2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel2.SelectedIndexChanged
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        If cmbCategoryLevel2.Text = "" Then Exit Sub
        ' Both parent names are used, so a level 2 name is matched only under the chosen level 1.
        FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")
    End Sub

    Private Sub cmbCategoryLevel3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmbCategoryLevel4.Items.Clear()
        ' The level 4 list is narrowed by all three parent names in the same way as the level 3
        ' list.
        If cmbCategoryLevel3.Text = "" Then Exit Sub
        FillCombo(cmbCategoryLevel4, "Select Category_Name4 from ViewCategories1234 where Category_Name3='" & FixQuotes(cmbCategoryLevel3.Text) & "'  and Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name4")
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Call IntializeGrids()
        If Me.cmbBranch.Text <> "" Then
            ' Branch text has the form code-name, as built in FillDefaults, so element 0 is the
            ' branch code, for example "01-Main" gives "01".
            Dim BranchArr() As Object = Split(Me.cmbBranch.Text, "-")
            ' The select order matches the grid columns the rest of the form reads: 0 product
            ' code, 7 VAT, 8 the current single-item price from the branch list, 9 a manual price
            ' starting at 0, and 10 a selection flag starting at 1 (true). The Top 1 subquery
            ' keeps one non-deleted price per product for a quantity of one.
            str = "SELECT DISTINCT Central_Product_Code,'' as SrNo,Central_Product_Code as Code,Product_Description, Category_Name1,Category_Name2,'' as SupplierProductCode,Vat_Percentage,(Select Top 1 Price from Product_qty_pricelist_Branch where br_code='" & Trim(BranchArr(0)) & "' and Is_Deleted='N' and Number_Of_Items=1 and Centralproductcode in (Select Central_Product_code from Product_Master where Product_Master.Central_Product_code=ViewProductsSummaryQuery.Central_Product_code)) as Price,0,1 " & " FROM ViewProductsSummaryQuery  "

        Else
            str = "SELECT DISTINCT Central_Product_Code,'' as SrNo,Central_Product_Code as Code,Product_Description, Category_Name1,Category_Name2,'' as SupplierProductCode,Vat_Percentage,(Select Top 1 Price from Product_qty_pricelist where Is_Deleted='N' and Number_Of_Items=1 and Centralproductcode in (Select Central_Product_code from Product_Master where Product_Master.Central_Product_code=ViewProductsSummaryQuery.Central_Product_code)) as Price,0,1 " & " FROM ViewProductsSummaryQuery  "
        End If

        If CallingForm = "" Then
            ' Where 1=1 lets every later filter start with and, whether or not any other filter is
            ' set.
            str = str & " Where 1=1"
        End If
        If CallingForm = "Clothing" Or CallingForm = "IncSize" Then
            str = str & " Where MainProductCode<>''"
        End If
        If CallingForm = "Retail" Or CallingForm = "Products_Main" Then
            str = str & " Where (MainProductCode is Null or MainProductCode='') "
        End If
        Dim rsTemp As New ADODB.Recordset
        If Trim(txtBarCode.Text) <> "" Then
            ' A barcode resolves to one central product code through the supplier barcode table,
            ' and that exact code becomes a filter.
            rsTemp = FetchRs("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(txtBarCode.Text) & "' and is_Deleted='N'")
            If Not rsTemp.EOF Then
                str = str & " and Central_Product_Code = '" & FixQuotes(rsTemp.Fields(0).Value) & "' "
            Else
                ' The grid was already reset above, so an unknown barcode leaves it empty and no
                ' product query runs.
                MsgBox("Barcode doesn't exist", MsgBoxStyle.Information, AppTitle)
                rsTemp.Close()
                Exit Sub
            End If
            rsTemp.Close()
        End If
        ' Code, name and description use contains-matching with % on both sides, so "12" finds
        ' "A120"; the other filters need an exact match.
        If txtCentralProductCode.Text <> "" Then str = str & " and Central_Product_Code like '%" & FixQuotes(txtCentralProductCode.Text) & "%' "
        If txtProductName.Text <> "" Then str = str & " and Product_Name like '%" & FixQuotes(txtProductName.Text) & "%' "
        If txtDescription.Text <> "" Then str = str & " and Product_Description like '%" & FixQuotes(txtDescription.Text) & "%' "
        If cmbUnitOfSale.Text <> "" Then str = str & " and UnitOfProduct= '" & FixQuotes(cmbUnitOfSale.Text) & "' "
        ' The VAT value is added as a bare number, without quotes, to match a numeric column.
        If cmbVat.Text <> "" Then str = str & " and Vat_Percentage =" & cmbVat.Text
        If cmbSupplierName.Text <> "" Then str = str & " and  SupplierName='" & FixQuotes(cmbSupplierName.Text) & "'"
        If cmbCategoryLevel1.Text <> "" Then str = str & " and  Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "'"
        If cmbCategoryLevel2.Text <> "" Then str = str & " and  Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "'"
        If cmbCategoryLevel3.Text <> "" Then str = str & " and  Category_Name3='" & FixQuotes(cmbCategoryLevel3.Text) & "'"
        If cmbCategoryLevel4.Text <> "" Then str = str & " and  Category_Name4='" & FixQuotes(cmbCategoryLevel4.Text) & "'"
        If cmbSubCategory.Text <> "" Then str = str & " and  subcategoryname = '" & FixQuotes(cmbSubCategory.Text) & "'"

        Call IntializeGrids()
        str = str & " Order by Central_Product_Code "
        FillGrid(str, grdProductsList, True, False)

        ' A row count of 1 means only the header row is left; when rows were loaded, the editable
        ' manual price column is tinted to set it apart.
        If grdProductsList.Rows.Count - 1 > 0 Then
            grdProductsList.Cols(9).StyleNew.BackColor = Color.Ivory
        End If

    End Sub

    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        Dim lngRow As Integer
        ' Row 0 is the header; rows whose code cell is empty, such as the blank row left by
        ' IntializeGrids, are skipped.
        For lngRow = 1 To grdProductsList.Rows.Count - 1
            If Len(grdProductsList(lngRow, 0)) > 0 Then
                If SearchStr = "" Then
                    SearchStr = "'" & grdProductsList(lngRow, 0) & "'"
                Else
                    SearchStr = SearchStr & ",'" & grdProductsList(lngRow, 0) & "'"
                End If
            End If
        Next
        Me.Close()
    End Sub

    Private Sub cmbCategoryLevel1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel1.KeyPress
        ' Asc of the pressed key compared with Keys.Enter (13) makes Enter in any filter control
        ' run the search; the same check repeats in the handlers below.
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbCategoryLevel2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbCategoryLevel3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbCategoryLevel4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub txtCentralProductCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentralProductCode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress, txtBarCode.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub txtProductName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductName.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbSupplierName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSupplierName.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub cmbUnitOfSale_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbUnitOfSale.KeyPress, cmbSubCategory.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then Call cmdSearch_Click(Me, e)
    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub grdProductsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdProductsList.Click

    End Sub

    Private Sub frmProductSearch_MaximizedBoundsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximizedBoundsChanged

    End Sub

    Private Sub cmdUpdatePrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePrice.Click
        ' A grid with only its header row has nothing to update.
        If grdProductsList.Rows.Count = 1 Then Exit Sub
        Dim SpecificProductRowForPriceFound As Boolean = False
        ' This first pass checks every row, ticked or not, before anything is written. A manual
        ' price equal to the current price stops the whole update. For example, 10.5 in both
        ' column 8 and column 9 names that product and writes nothing.
        For i As Integer = 1 To grdProductsList.Rows.Count - 1
            If Val(grdProductsList(i, 9)) > 0 Then
                If grdProductsList(i, 8) = grdProductsList(i, 9) Then
                    MsgBox("Manual Price Can not Be Same As Actual Price. Found At Product Code  " & grdProductsList(i, 0) & "")
                    Exit Sub
                Else
                    SpecificProductRowForPriceFound = True
                End If
            End If
        Next
        ' With no adjustment amount and no manual price anywhere, there is nothing to apply, so
        ' the method returns silently.
        If getDecimalValue(txtVal.Text) = 0 Then
            If Not SpecificProductRowForPriceFound Then
                Exit Sub
            End If
        End If
        Try
            ' The form is disabled while the rows are written so that the grid cannot change
            ' mid-loop; both the success and failure paths enable it again.
            Me.Enabled = False
            For i As Integer = 1 To grdProductsList.Rows.Count - 1

                ' Only rows whose column 10 flag is still true are written.
                If grdProductsList(i, 10) = True Then
                    'Update Price
                    If getStringValue(grdProductsList(i, 0), True) <> "" Then
                        If Me.cmbBranch.Text <> "" Then
                            Dim BranchArr() As Object = Split(Me.cmbBranch.Text, "-")
                            If Val(grdProductsList(i, 9)) > 0 Then
                                ' A manual price replaces the branch's single-item price shown in column 8.
                                ParamExecute("Update Product_Qty_PriceList_Branch set Price=@p0,ModifiedBy=@p1,ModifiedDateTime=getdate() where CentralProductCode=@p2 and Br_Code=@p3 and Number_Of_Items=1 and Is_Deleted='N'", CDec(grdProductsList(i, 9)), gUserID, getStringValue(grdProductsList(i, 0), True), Trim(BranchArr(0)))
                            Else
                                ' Without a manual price, the branch stored procedure gets the
                                ' product code, Increase or Decrease, Perc or Val, the amount from
                                ' txtVal, the user and the branch code. This call is made for each
                                ' ticked row, even when the amount is 0.
                                ExcuteQry_SqlConn_Scalar("UpdateSalesPrice_Batch_ByBranch '" & getStringValue(grdProductsList(i, 0), True) & "','" & IIf(rdIncrease.Checked, "Increase", "Decrease") & "','" & IIf(rdPercentage.Checked, "Perc", "Val") & "'," & getDecimalValue(txtVal.Text) & ",'" & gUserID & "','" & Trim(BranchArr(0)) & "'")
                            End If
                        Else
                            ' ManualPrice stays empty, so on the manual path the procedure's
                            ' second argument is an empty string, and the manual value travels in
                            ' the amount position with Perc and a final Y.
                            Dim ManualPrice As String = ""
                            If Val(grdProductsList(i, 9)) > 0 Then
                                ExcuteQry_SqlConn_Scalar("UpdateSalesPrice_Batch '" & getStringValue(grdProductsList(i, 0), True) & "','" & ManualPrice & "','Perc'," & CDec(grdProductsList(i, 9)) & ",'" & gUserID & "','Y'")
                            Else
                                ' On the non-branch path, a row without a manual price is adjusted
                                ' only when txtVal is positive; the adjustment call ends with N
                                ' instead of Y.
                                If Val(txtVal.Text) > 0 Then
                                    ExcuteQry_SqlConn_Scalar("UpdateSalesPrice_Batch '" & getStringValue(grdProductsList(i, 0), True) & "','" & IIf(rdIncrease.Checked, "Increase", "Decrease") & "','" & IIf(rdPercentage.Checked, "Perc", "Val") & "'," & getDecimalValue(txtVal.Text) & ",'" & gUserID & "','N'")
                                End If

                            End If

                        End If

                    End If
                End If
            Next
            MsgBox("Prices updated successfully", MsgBoxStyle.Information, AppTitle)
            ' Rerunning the search reloads column 8 with the stored prices and resets column 9 to
            ' 0, so the manual entries are cleared from view.
            cmdSearch_Click(Me, e)
            Me.Enabled = True
        Catch ex As Exception
            Me.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    Private Sub grdProductsList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdProductsList.AfterEdit
        ' Only the manual price column reacts to edits: a positive value turns the cell red, and
        ' zero or less turns it black.
        If e.Col = 9 Then
            If Val(grdProductsList(e.Row, e.Col)) > 0 Then
                Dim cellstyl As C1.Win.C1FlexGrid.CellStyle
                cellstyl = grdProductsList.Styles.Add("Cellcolor")
                cellstyl.ForeColor = Color.Red
                grdProductsList.SetCellStyle(e.Row, 9, cellstyl)
                ' The value is reformatted with at least two integer digits and four decimals, so
                ' 5.5 is shown as 05.5000.
                grdProductsList(e.Row, e.Col) = Format(grdProductsList(e.Row, e.Col), "00.0000")
            Else
                Dim cellstyl As C1.Win.C1FlexGrid.CellStyle
                cellstyl = grdProductsList.Styles.Add("Cellcolor1")
                cellstyl.ForeColor = Color.Black
                grdProductsList.SetCellStyle(e.Row, 9, cellstyl)
                grdProductsList(e.Row, e.Col) = Format(grdProductsList(e.Row, e.Col), "00.0000")

            End If

        End If
    End Sub

    Private Sub grdProductsList_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles grdProductsList.AfterSelChange

    End Sub

End Class
