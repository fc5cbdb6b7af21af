' Code behind the inventory report menu on the reports form. Picking a report in
' lst_Inventory_Menu first resets every inventory filter control to a default state, then shows
' only the groups and fields that report uses and fills their combo boxes from lookup tables.
' Choosing a category then fills the brand and sub-category lists for it. The clear button empties
' the search fields. GetAvgCostPrice separately reads an average cost for one product from a
' stored procedure.
Imports System.Data.SqlClient
Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    Private Function GetAvgCostPrice(ByVal ProductCode As String, ByVal Quantity As Decimal, ByVal CostPrice As Decimal) As Decimal
        Try

            Open_SqlConnection2()
            Dim cmd As New SqlCommand("sp_GET_AVRPRICE", conn_sql1)
            cmd.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so this allows a very long wait on a slow procedure.
            cmd.CommandTimeout = 60000


            cmd.Parameters.Add(New SqlParameter("@Prod_Code", SqlDbType.VarChar, 20)).Value = ProductCode
            cmd.Parameters.Add(New SqlParameter("@AVGCOSTPRICE", SqlDbType.Money)).Direction = ParameterDirection.Output
            Dim returnvalue As Integer
            ' The count of affected rows is not used; the output parameter is set once
            ' ExecuteNonQuery returns.
            returnvalue = cmd.ExecuteNonQuery()
            Return getDecimalValue((cmd.Parameters("@AVGCOSTPRICE").Value))
        Catch ex As Exception
            MsgBox(ex.Message + " " + ProductCode)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Handles both SelectedValueChanged and SelectedIndexChanged, so one change can run it twice.
    ''' Because it always resets controls to the same defaults before applying a report's layout,
    ''' the second run ends in the same state.
    ''' </summary>
    Private Sub lst_Inventory_Menu_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_Inventory_Menu.SelectedValueChanged, lst_Inventory_Menu.SelectedIndexChanged
        ' When an email log is loaded, the email combo is refilled with past addresses, sorted,
        ' for the selected report name only.
        If dtPreviousemaillog IsNot Nothing Then
            Dim dvpreviousemails As DataView = dtPreviousemaillog.DefaultView
            dvpreviousemails.Sort = "ToEmailAddresss"
            dvpreviousemails.RowFilter = "reportname='" & lst_Inventory_Menu.SelectedItem & "'"
            Dim dtviewemails As DataTable = dvpreviousemails.ToTable
            FillCombo_datatable(cmb_Inventory_Email, dtviewemails)
        End If

        ' Resets everything to a baseline first. Each report below then turns on only what it
        ' needs, so nothing shown for the last report stays visible.
        dtp_Inventory_StockMovement_FromDate.Checked = True
        dtp_Inventory_StockMovement_ToDate.Checked = True
        grp_Inventory_ReorderProductsList.Visible = False
        grp_Inventory_StockMovement.Visible = False
        grp_Inventory_SuggestedOrder.Visible = False
        lbl_Inventory_LocationCode.Visible = False
        cmb_Inventory_LocationCode.Visible = False
        lbl_Inventory_SubCategory.Visible = False
        cmb_Inventory_SubCategory.Visible = False
        cmb_Inventory_StockMovement_TransactionType.Visible = True
        Label61.Visible = True
        chkRefundFaultyList.Visible = True
        grp_Inventory_Expiry.Visible = False
        txt_Inventory_ProductCode.Visible = True
        txt_Inventory_ProductName.Visible = True
        txt_Inventory_ProductDecsription.Visible = True
        cmb_Inventory_Brand.Visible = True
        cmb_Inventory_SupplierName.Visible = True
        chk_Inventory_AvailableProducts.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        Label10.Visible = True
        cmd_Search_Supplier_Products.Visible = True
        ' Default expiry window is now through twelve months ahead. Some cases below override it.
        dt_Inventory_FromExpiry.Value = Date.Now
        dt_Inventory_ToExpiry.Value = Date.Now.AddMonths(12)

        grp_Inventory_SuggestedOrder.SendToBack()

        ' Report names must match the list items exactly. "Re-order Products List" and "Reorder
        ' Products List" are separate cases with different groups.
        Select Case lst_Inventory_Menu.SelectedItem
            Case "Re-order Products List"
                grp_Inventory_SuggestedOrder.BringToFront()
                grp_Inventory_SuggestedOrder.Visible = True
                cmb_Inventory_SuggestedOrder_Suppliers.Items.Clear()
                FillCombo(cmb_Inventory_SuggestedOrder_Suppliers, "Select Distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N' Order by Supplier_Name")
            Case "Reorder Products List", "BackOrder Products List"
                grp_Inventory_ReorderProductsList.Visible = True
                Fill_Inventory_Defaults()
            Case "Stock Valuation", "Export Stock Valuation CSV", "Stock Valuation by Expiry Date"
                grp_Inventory_ReorderProductsList.Visible = True
                lbl_Inventory_SubCategory.Visible = True
                cmb_Inventory_SubCategory.Visible = True
                Fill_Inventory_Defaults()
            Case "Locations Wise Stock List"
                grp_Inventory_ReorderProductsList.Visible = True
                Fill_Inventory_Defaults()
                lbl_Inventory_LocationCode.Visible = True
                cmb_Inventory_LocationCode.Visible = True
            Case "Expiry Products by Date"
                grp_Inventory_Expiry.Visible = True
            Case "Individual Stock List"
                grp_Inventory_Expiry.Visible = True
            ' Uses the filter group but hides the product, brand and supplier fields and their
            ' labels, leaving category and sub-category filters.
            Case "Stock Summary Snapshot"
                grp_Inventory_Expiry.Visible = True
                grp_Inventory_ReorderProductsList.Visible = True
                Fill_Inventory_Defaults()

                txt_Inventory_ProductCode.Visible = False
                txt_Inventory_ProductName.Visible = False
                txt_Inventory_ProductDecsription.Visible = False
                cmb_Inventory_Brand.Visible = False
                cmb_Inventory_SupplierName.Visible = False
                chk_Inventory_AvailableProducts.Visible = False

                Label6.Visible = False
                Label7.Visible = False
                Label8.Visible = False
                Label9.Visible = False
                Label10.Visible = False

                cmd_Search_Supplier_Products.Visible = False
                lbl_Inventory_LocationCode.Visible = False
                lbl_Inventory_SubCategory.Visible = False

            ' Variance reports default to the last seven days, e.g. run on the 10th, the range is
            ' the 3rd to the 10th.
            Case "Stock Take Variance Summary"
                dt_Inventory_FromExpiry.Value = Date.Now.Date.AddDays(-7)
                dt_Inventory_ToExpiry.Value = Date.Now.Date
                grp_Inventory_Expiry.Visible = True

            Case "Stock Take Variance Details"
                dt_Inventory_FromExpiry.Value = Date.Now.Date.AddDays(-7)
                dt_Inventory_ToExpiry.Value = Date.Now.Date
                grp_Inventory_Expiry.Visible = True
        End Select
        ' Runs after the Select Case, so these settings add to or override what it set. The stock
        ' movement group gets its transaction types from distinct values in the stock transactions
        ' view.
        If lst_Inventory_Menu.SelectedItem = "Stock History" Or lst_Inventory_Menu.SelectedItem = "Sales Stock Adjustment" Or lst_Inventory_Menu.SelectedItem = "Stock Adjustment Summary By Reasons" Or lst_Inventory_Menu.SelectedItem = "Product Stock History" Then
            FillCombo(cmb_Inventory_StockMovement_TransactionType, "Select distinct(TransactionType) from View_rpt_StockTransactions Order By TransactionType")
            grp_Inventory_StockMovement.Visible = True
            chk_Inventory_StockMovement_Today.Checked = False
            dtp_Inventory_StockMovement_FromDate.Value = DateAdd(DateInterval.Day, -7, Today.Date)
            dtp_Inventory_StockMovement_ToDate.Value = Today.Date
            ' The refund/faulty option shows only for the two history reports, and only when
            ' CAPTUREITEMFAULTY is "Yes".
            If (lst_Inventory_Menu.SelectedItem = "Stock History" Or lst_Inventory_Menu.SelectedItem = "Product Stock History") And CAPTUREITEMFAULTY = "Yes" Then
                chkRefundFaultyList.Visible = True
            Else
                chkRefundFaultyList.Visible = False
            End If
            If lst_Inventory_Menu.SelectedItem = "Stock Adjustment Summary By Reasons" Then
                cmb_Inventory_StockMovement_TransactionType.Visible = False
                Label61.Visible = False
            End If

        End If


        ' Uses only the date range of the stock movement group. It hides the transaction type, its
        ' label, the refund option and the reorder filter group.
        If lst_Inventory_Menu.SelectedItem = "Product Stock Levels by date" Then
            Label61.Visible = False
            grp_Inventory_ReorderProductsList.Visible = False
            grp_Inventory_StockMovement.Visible = True
            cmb_Inventory_StockMovement_TransactionType.Visible = False
            chkRefundFaultyList.Visible = False
            dtp_Inventory_StockMovement_FromDate.Value = DateAdd(DateInterval.Day, -7, Today.Date)
            dtp_Inventory_StockMovement_ToDate.Value = Today.Date
        End If

    End Sub

    ''' <summary>
    ''' Lists are cleared before each refill so repeated report selections do not add duplicate
    ''' entries. Brand is only cleared here; it is filled when a category is chosen. Locations
    ''' exclude external branches and service locations.
    ''' </summary>
    Private Sub Fill_Inventory_Defaults()
        cmb_Inventory_Category.Items.Clear()
        cmb_Inventory_Brand.Items.Clear()
        cmb_Inventory_SupplierName.Items.Clear()
        cmb_Inventory_LocationCode.Items.Clear()

        FillCombo(cmb_Inventory_Category, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' Order by Category_Name1")
        FillCombo(cmb_Inventory_SupplierName, "Select Distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N' Order by Supplier_Name")
        FillCombo(cmb_Inventory_LocationCode, "Select Distinct(Location_Code) from Locations_Master where Is_Deleted='N' and ExternalBranch=0 and ServiceLocation=0 Order by Location_Code")
    End Sub

    ''' <summary>
    ''' Brand and sub-category both depend on the chosen category. Each query uses the Category_Id1
    ''' of the first non-deleted level-1 row with that name and IsProduct=1. Both lists are cleared
    ''' first so items from the previous category are gone.
    ''' </summary>
    Private Sub cmb_Inventory_Category_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Inventory_Category.SelectedValueChanged
        cmb_Inventory_Brand.Items.Clear()
        ' The category text goes through FixQuotes before it is placed inside the quoted SQL
        ' literal.
        FillCombo(cmb_Inventory_Brand, "Select Distinct(Category_Name2) from Product_Categories_Level2 where Is_Deleted='N' and Category_ID1=(Select Top 1 Category_Id1 from Product_Categories_Level1 where IsProduct=1 and IS_dELETED='N' and Category_Name1='" & FixQuotes((cmb_Inventory_Category.Text)) & "') Order by Category_Name2")

        cmb_Inventory_SubCategory.Items.Clear()
        FillCombo(cmb_Inventory_SubCategory, "Select Distinct(Category_Name2) from SubCategories where Is_Deleted='N' and Category_ID1=(Select Top 1  Category_Id1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_Name1='" & FixQuotes(cmb_Inventory_Category.Text) & "') Order by Category_Name2")

    End Sub

    ''' <summary>
    ''' Stock movement product code, its Tag and transaction type are reset for every report. The
    ''' filter group is cleared only for the listed reports.
    ''' </summary>
    Private Sub cmd_Inventory_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Inventory_Clear.Click
        txt_Inventory_StockMovement_ProductCode.Text = ""
        txt_Inventory_StockMovement_ProductCode.Tag = ""
        cmb_Inventory_StockMovement_TransactionType.SelectedIndex = -1

        Select Case lst_Inventory_Menu.SelectedItem
            Case "Reorder Products List"
                Inventory_ClearSearch(grp_Inventory_ReorderProductsList)
            Case "Stock Valuation", "Export Stock Valuation CSV"
                Inventory_ClearSearch(grp_Inventory_ReorderProductsList)

        End Select
    End Sub
    ''' <summary>
    ''' Walks only the direct children of the group box, so text boxes or combos inside nested
    ''' containers keep their values. Only the Text is blanked; items and other properties are left
    ''' as they are.
    ''' </summary>
    Private Sub Inventory_ClearSearch(ByVal Ctrl_Container As GroupBox)
        For Each ctrl As Control In Ctrl_Container.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
    End Sub


End Class
