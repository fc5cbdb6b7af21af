' Sets up the customer and sales report tabs of the report form. Picking a report in either menu
' list refills that tab's email combo from the previous-email log, filtered by report name, and
' resets the tab's search controls to a baseline. It then enables, shows and defaults the dates
' for only the controls that report uses. The customer search opens a modal search list and keeps
' the chosen customer on the reference text box. The clear buttons blank the inputs; the customer
' and employee ones then re-run their menu handler so the report's own layout comes back, while
' the key-press handlers pass numeric boxes to onlyNumbers.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports System.ServiceModel
Imports System.ComponentModel
Imports System.Web.HttpUtility

Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

#Region "Event Handlers"


    ''' <summary>
    ''' Runs on both SelectedValueChanged and SelectedIndexChanged, so one selection can run it
    ''' twice, and cmd_Customers_ClearSearch_Click also calls it directly. Each run first sets the
    ''' same baseline and then applies the report's overrides, so repeated runs end in the same
    ''' state.
    ''' </summary>
    Private Sub lst_Customers_Menu_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_Customers_Menu.SelectedValueChanged, lst_Customers_Menu.SelectedIndexChanged
        Dim j As Integer
        ' With no email log loaded, the email combo keeps its current items.
        If Not dtPreviousemaillog Is Nothing Then
            ' DefaultView belongs to dtPreviousemaillog and is shared with the sales handler. Each
            ' handler sets its own Sort and RowFilter before reading, so neither depends on what
            ' the other left there.
            Dim dv As DataView = dtPreviousemaillog.DefaultView
            dv.Sort = "ToEmailAddresss"
            ' Keeps only the log rows whose reportname equals the selected menu text exactly.
            dv.RowFilter = "reportname='" & lst_Customers_Menu.SelectedItem & "'"
            ' ToTable copies the filtered rows in sorted order into a new table, which is what the
            ' combo is filled from.
            Dim dt As DataTable = dv.ToTable()
            FillCombo_datatable(cmb_Customers_Email, dt)
        End If
        ' Baseline for every customer report. The blocks below change only what differs for the
        ' selected report.
        chk_customers_ExporttoCSV.Visible = False
        grp_Customers_CustomerSearch.Visible = True
        txt_Customers_CustomerRef.Enabled = True
        cmd_Customers_CustomerSearch.Enabled = True
        cmb_Customers_TopBottom.Enabled = True
        txt_Customers_NumberOfProducts.Enabled = True
        cmb_Customers_TurnOver_Year.Enabled = False
        dtp_Customers_FromDate.Enabled = True
        dtp_Customers_ToDate.Enabled = True
        grp_CustomersList_DateRange.Visible = False
        CmbTranType.Visible = False
        Label75.Visible = False
        ' These three list reports take no single customer, so the customer search group is
        ' hidden.
        If lst_Customers_Menu.SelectedItem = "Customers List" Or lst_Customers_Menu.SelectedItem = "Customers List By Types" Or lst_Customers_Menu.SelectedItem = "Customer Type Products List" Then
            grp_Customers_CustomerSearch.Visible = False
        End If

        ' Customers List uses its own pair of date pickers, not dtp_Customers_FromDate/ToDate. The
        ' CSV option appears only when the CustomersCSVExport setting is "Yes".
        If lst_Customers_Menu.SelectedItem = "Customers List" Then
            grp_CustomersList_DateRange.Visible = True
            ' DateAdd by one month back keeps the day where it can. From 15 March this gives 15
            ' February, and from 31 March it gives the last day of February.
            dtp_CustomersList_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_CustomersList_ToDate.Value = Today.Date
            If CustomersCSVExport = "Yes" Then
                chk_customers_ExporttoCSV.Visible = True
            Else
                chk_customers_ExporttoCSV.Visible = False
            End If
        End If
        ' Top/Bottom ranks all customers, so the single-customer search is switched off. The
        ' window defaults to one year back from today.
        If lst_Customers_Menu.SelectedItem = "Top/Bottom Customers" Then
            txt_Customers_CustomerRef.Enabled = False
            cmd_Customers_CustomerSearch.Enabled = False
            cmb_Customers_TopBottom.SelectedIndex = 0
            dtp_Customers_FromDate.Value = DateAdd(DateInterval.Year, -1, Today.Date)
            dtp_Customers_ToDate.Value = Today.Date
        End If
        If lst_Customers_Menu.SelectedItem = "Customer Statements" Then
            cmb_Customers_TopBottom.Enabled = False
            txt_Customers_NumberOfProducts.Enabled = False
            dtp_Customers_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_Customers_ToDate.Value = Today.Date
        End If
        If lst_Customers_Menu.SelectedItem = "Customer Delivery Summary" Then
            cmb_Customers_TopBottom.Enabled = False
            txt_Customers_NumberOfProducts.Enabled = False
            dtp_Customers_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_Customers_ToDate.Value = Today.Date
        End If
        ' This report is chosen by year, not by range. The year list is cleared before refilling
        ' so reselecting does not duplicate entries. 2004 to 2099 gives 96 items, and index 0
        ' selects 2004.
        If lst_Customers_Menu.SelectedItem = "Customer Yearly Sales Summary" Then
            txt_Customers_CustomerRef.Enabled = True
            cmd_Customers_CustomerSearch.Enabled = True
            cmb_Customers_TopBottom.Enabled = False
            txt_Customers_NumberOfProducts.Enabled = False
            dtp_Customers_FromDate.Enabled = False
            dtp_Customers_ToDate.Enabled = False
            cmb_Customers_TurnOver_Year.Enabled = True
            cmb_Customers_TurnOver_Year.Items.Clear()
            For j = 2004 To 2099
                cmb_Customers_TurnOver_Year.Items.Add(j)
            Next
            cmb_Customers_TurnOver_Year.SelectedIndex = 0
        End If
        ' The date pickers start disabled and are enabled only when
        ' Activate_Dateon_CustomerOutstandingInvoicesReport is "Yes". Both date pairs still get
        ' last-month defaults either way.
        If lst_Customers_Menu.SelectedItem = "Customer Outstanding Invoices" Or lst_Customers_Menu.SelectedItem = "Customer Outstanding Invoices with Products" Then
            txt_Customers_CustomerRef.Enabled = True
            cmd_Customers_CustomerSearch.Enabled = True
            cmb_Customers_TopBottom.Enabled = False
            txt_Customers_NumberOfProducts.Enabled = False
            cmb_Customers_TurnOver_Year.Enabled = False
            dtp_Customers_FromDate.Enabled = False
            dtp_Customers_ToDate.Enabled = False
            If Activate_Dateon_CustomerOutstandingInvoicesReport = "Yes" Then
                dtp_Customers_FromDate.Enabled = True
                dtp_Customers_ToDate.Enabled = True
            End If
            dtp_CustomersList_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_CustomersList_ToDate.Value = Today.Date
            dtp_Customers_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_Customers_ToDate.Value = Today.Date

            ' The transaction type combo and its label are shown only when THYRGON is "Yes".
            If THYRGON = "Yes" Then
                CmbTranType.Visible = True
                Label75.Visible = True
            Else
                CmbTranType.Visible = False
                Label75.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Tag holds the customer ID stored by the search, so it is cleared together with the display
    ''' text. Checked = True re-ticks the date pickers' check boxes.
    ''' </summary>
    Private Sub cmd_Customers_ClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Customers_ClearSearch.Click
        txt_Customers_CustomerRef.Text = ""
        txt_Customers_CustomerRef.Tag = ""
        txt_Customers_NumberOfProducts.Text = ""
        cmb_Customers_TopBottom.SelectedIndex = 0
        dtp_Customers_FromDate.Checked = True
        dtp_Customers_ToDate.Checked = True


        ' Re-running the menu handler restores the selected report's enabled states and default
        ' dates. The handler does not read sender.
        lst_Customers_Menu_SelectedValueChanged(Me, e)

    End Sub


    Private Sub txt_Customers_NumberOfProducts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Customers_NumberOfProducts.KeyPress
        ' Restricts typed characters through onlyNumbers with both flags False.
        onlyNumbers(txt_Customers_NumberOfProducts, e, False, False)
    End Sub

    ''' <summary>
    ''' Builds two queries for the search list, one passed as ComboQuery and one as SearchQuery.
    ''' Both leave out rows with IS_Deleted='N' not set. With THYRGON "Yes" they read
    ''' Rpt_GetCustomerList, which already has a [Customer Type] column.
    ''' </summary>
    Private Sub cmd_Customers_CustomerSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Customers_CustomerSearch.Click
        Try

            Dim sSQL, ssearch As Object
            If THYRGON = "Yes" Then
                sSQL = "Select CompanyName as [Customer Name],Customer_Address as [Address Line 1],Customer_AddressLine2 as [Address Line 2]," & _
                    "Customer_Town as [Town],Customer_PostCode as [Post Code],Customer_AcNo as [Account No.],[Customer Type] from " & _
                    "Rpt_GetCustomerList where IS_Deleted='N'"

                ssearch = "Select Customer_AcNo,'' AS [Sr.No],Customer_AcNo as [Acc No],CompanyName as [Customer Name],Customer_Address as [Address Line 1]," & _
                    "Customer_AddressLine2 as [Address Line 2]," & _
                   "Customer_Town as [Town],Customer_PostCode as [Post Code],Customer_AcNo as [Account No.],[Customer Type] from Rpt_GetCustomerList where IS_Deleted='N'"
            Else
                ' Without THYRGON, a correlated subquery turns the Customers.Customer_Type ID into
                ' the type name from Customer_Types.
                sSQL = "Select CompanyName as [Customer Name],Customer_Address as [Address Line 1],Customer_AddressLine2 as [Address Line 2]," & _
                    "Customer_Town as [Town],Customer_PostCode as [Post Code],Customer_AcNo as [Account No.],(Select Customer_Type" & _
                    " from Customer_Types where Customer_TypeId=Customers.Customer_Type) as [Customer Type] from " & _
                    "Customers where IS_Deleted='N'"

                ssearch = "Select Customer_AcNo,'' AS [Sr.No],Customer_AcNo as [Acc No],CompanyName as [Customer Name],Customer_Address as [Address Line 1]," & _
                    "Customer_AddressLine2 as [Address Line 2]," & _
                   "Customer_Town as [Town],Customer_PostCode as [Post Code],Customer_AcNo as [Account No.],(Select Customer_Type" & _
                    " from Customer_Types where Customer_TypeId=Customers.Customer_Type) as [Customer Type] from Customers where IS_Deleted='N'"
            End If


            Dim rsTmp As New ADODB.Recordset
            Dim srch As New frmSearchList
            srch.ComboQuery = sSQL
            srch.TableLink1 = "Customers"
            srch.SearchQuery = ssearch
            srch.DisplayColumn = 3
            srch.NewButtonDisplay = False
            srch.NewButtonForm = "Customers"
            srch.WhereExists = True
            srch.ShowDialog()
            ' Len of an empty or Nothing ID is 0, so closing the dialog without a pick leaves the
            ' reference box unchanged. A pick stores the display string in Text and the ID in Tag.
            If Len(srch.SelectedID) > 0 Then
                Me.Cursor = Cursors.WaitCursor
                txt_Customers_CustomerRef.Text = srch.SelectedString
                txt_Customers_CustomerRef.Tag = srch.SelectedID
                Me.Cursor = Cursors.Default
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its results are read.
            srch.Dispose()
        Catch
            ' An error can occur after the wait cursor is set, so the cursor is put back before
            ' the message.
            Me.Cursor = Cursors.Default
            MsgBox("Error in Getting the Customer Details", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The rounding date and shift are set after the employee menu handler runs, so they override
    ''' anything that handler sets on them.
    ''' </summary>
    Private Sub cmd_Employees_ClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Employees_ClearSearch.Click
        cmb_Employees_EmployeeList.Text = ""
        cmb_Employees_Month.Text = ""
        cmb_Employees_Year.Text = ""
        dtp_Employees_FromDate.Checked = True
        dtp_Employees_ToDate.Checked = True
        lst_Employees_Menu_SelectedIndexChanged(Me, e)
        dtp_Employees_RoundingDate.Value = Today.Date
        cmb_Employees_Shift.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Serves both price boxes and uses sender to act on whichever box raised the key. The last
    ''' onlyNumbers argument is True here, unlike the age and number boxes below.
    ''' </summary>
    Private Sub txt_Sales_FromPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Sales_FromPrice.KeyPress, txt_Sales_ToPrice.KeyPress
        Dim s As TextBox
        s = CType(sender, TextBox)
        onlyNumbers(s, e, False, True)
    End Sub


    Private Sub txt_Sales_Customer_FromAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Sales_Customer_FromAge.KeyPress, txt_Sales_Number.KeyPress, txt_Sales_Customer_ToAge.KeyPress
        Dim s As TextBox
        s = CType(sender, TextBox)
        onlyNumbers(s, e, False, False)
    End Sub

    ''' <summary>
    ''' Same email-log refill as the customer handler, then a baseline for every sales report. Most
    ''' later blocks only disable or hide controls for the selected report.
    ''' </summary>
    Private Sub lst_Sales_Menu_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_Sales_Menu.SelectedValueChanged, lst_Sales_Menu.SelectedIndexChanged
        If Not dtPreviousemaillog Is Nothing Then
            Dim dv As DataView = dtPreviousemaillog.DefaultView
            dv.Sort = "ToEmailAddresss"
            dv.RowFilter = "reportname='" & lst_Sales_Menu.SelectedItem & "'"
            Dim dt As DataTable = dv.ToTable()
            FillCombo_datatable(cmb_Sales_Email, dt)
        End If
        DisableGroupControls(grp_Sales_Products_SearchCriteria, True)
        grp_Sales_Customers_SearchCriteria.Enabled = True
        grp_Sales_DateRange_SearchCriteria.Enabled = True
        grp_Sales_Products_SearchCriteria.Enabled = True
        grp_Sales_Services_SearchCriteria.Enabled = False
        grp_Sales_HitParades.Enabled = False
        ChkLst_Sales_TransactionType.Visible = False
        ' The brand list is cleared and refilled from distinct level-2 category names on every
        ' selection. The till list is refilled each time too.
        cmb_Sales_Brand.Items.Clear()
        chk_Sales_OnlyInStock.Visible = False

        chk_Sales_OnlyRefunds.Visible = False
        pnl_Sales_TillNo.Visible = False
        FillCombo1(cmb_Sales_Brand, "Select distinct Category_Name2 from Product_Categories_Level2 where  Is_Deleted='N' Order By Category_Name2 ")
        FillCombo1(cmb_Sales_TillNo, "Select TillNo from Tillsettings  Order By TillNo ")

        ' The suppliers report leaves these groups alone here, because its own block below hides
        ' them. Every other report makes the product, customer and hit-parade groups visible again
        ' and hides the supplier group.
        If lst_Sales_Menu.SelectedItem = "Sales Summary By Suppliers" Then
        Else
            grp_Sales_Products_SearchCriteria.Visible = True
            grp_Sales_Customers_SearchCriteria.Visible = True
            grp_Sales_HitParades.Visible = True
            gpSuppliers.Visible = False

        End If

        ' Both sold-items reports default to the last seven days, for example the 3rd to the 10th,
        ' and show the till selector.
        If lst_Sales_Menu.SelectedItem = "Sold Items Summary List" Or _
         lst_Sales_Menu.SelectedItem = "Sold Items Individual List" Then
            dtp_Sales_FromDate.Value = DateAdd(DateInterval.Day, -7, Today.Date)
            dtp_Sales_ToDate.Value = Today.Date
            pnl_Sales_TillNo.Visible = True
        End If
        If lst_Sales_Menu.SelectedItem = "Sold Items Individual List" Then
            chk_Sales_OnlyRefunds.Visible = True
        End If

        ' This is the only report that enables the hit-parade group.
        If lst_Sales_Menu.SelectedItem = "Product Sales Hit Parades" Then
            grp_Sales_Customers_SearchCriteria.Enabled = True
            grp_Sales_DateRange_SearchCriteria.Enabled = True
            grp_Sales_Products_SearchCriteria.Enabled = True
            grp_Sales_Services_SearchCriteria.Enabled = False
            grp_Sales_HitParades.Enabled = True
            dtp_Sales_FromDate.Value = DateAdd(DateInterval.Day, -7, Today.Date)
            dtp_Sales_ToDate.Value = Today.Date
        End If
        ' These reports filter by date only. The date group stays enabled from the baseline, and
        ' every other criteria group is disabled.
        If lst_Sales_Menu.SelectedItem = "Sales Turn Over By Category" Or _
        lst_Sales_Menu.SelectedItem = "Sales Turn Over By Day and Hour Of Week" Or _
        lst_Sales_Menu.SelectedItem = "Cash Drawer Transactions" Or _
        lst_Sales_Menu.SelectedItem = "Modified Services Log" Or _
        lst_Sales_Menu.SelectedItem = "Transactions Summary" Or _
        lst_Sales_Menu.SelectedItem = "Void Lines Summary" Or _
        lst_Sales_Menu.SelectedItem = "Miscellaneous sales commission" Or _
        lst_Sales_Menu.SelectedItem = "Sales Turn Over By Brand" Or _
         lst_Sales_Menu.SelectedItem = "Sales Turnover by Source" Or _
        lst_Sales_Menu.SelectedItem = "Sales Summary" Or _
         lst_Sales_Menu.SelectedItem = "No Sale Log" Or _
        lst_Sales_Menu.SelectedItem = "Sales Report with CSV" Or _
        lst_Sales_Menu.SelectedItem = "Age Restriction Log" Or _
        lst_Sales_Menu.SelectedItem = "Average Spent Analysis" Then
            grp_Sales_Customers_SearchCriteria.Enabled = False
            grp_Sales_Products_SearchCriteria.Enabled = False
            grp_Sales_Services_SearchCriteria.Enabled = False
            grp_Sales_HitParades.Enabled = False
        End If
        ' Average Spent Analysis is also in the list above, so it gets the date-only layout plus
        ' the till selector.
        If lst_Sales_Menu.SelectedItem = "Average Spent Analysis" Then
            pnl_Sales_TillNo.Visible = True
        End If
        ' These reports also filter by date only. Here the date group is enabled explicitly.
        If lst_Sales_Menu.SelectedItem = "End Of Day Balancing" Or _
        lst_Sales_Menu.SelectedItem = "Sales Turn Over By Sub Category" Or _
        lst_Sales_Menu.SelectedItem = "Sales Discount Summary" Or _
            lst_Sales_Menu.SelectedItem = "Non Selling Items" Or _
            lst_Sales_Menu.SelectedItem = "Accounts Sales Report in CSV" Or _
             lst_Sales_Menu.SelectedItem = "Sales Invoice Summary" Or _
            lst_Sales_Menu.SelectedItem = "Sales VAT Breakdown" Or _
            lst_Sales_Menu.SelectedItem = "Sales Tax Breakdown" Then


            grp_Sales_DateRange_SearchCriteria.Enabled = True
            grp_Sales_Products_SearchCriteria.Enabled = False
            grp_Sales_Services_SearchCriteria.Enabled = False
            grp_Sales_HitParades.Enabled = False
            grp_Sales_Customers_SearchCriteria.Enabled = False
        End If
        If lst_Sales_Menu.SelectedItem = "Non Selling Items" Then
            chk_Sales_OnlyInStock.Visible = True

        End If
        ' Fills the transaction type checklist and then appends an unticked CashBack entry. Any
        ' error while filling is swallowed, so the list keeps whatever items were added before it.
        If lst_Sales_Menu.SelectedItem = "Transactions Summary" Or lst_Sales_Menu.SelectedItem = "Transactions Summary by Till" Or lst_Sales_Menu.SelectedItem = "Export Transactions Summary to CSV" Then


            ChkLst_Sales_TransactionType.Visible = True
            Try
                FillListCheckBox(ChkLst_Sales_TransactionType, "TransactionTypesList")
                ChkLst_Sales_TransactionType.Items.Add("CashBack", False)
            Catch
            End Try

        End If

        ' Reuses the same checklist, filled instead with the distinct petty cash reasons.
        If lst_Sales_Menu.SelectedItem = "Petty Cash Summary by Reason" Then
            grp_Sales_Products_SearchCriteria.Enabled = False
            grp_Sales_Services_SearchCriteria.Enabled = False
            grp_Sales_HitParades.Enabled = False
            ChkLst_Sales_TransactionType.Visible = True
            Try
                grp_Sales_DateRange_SearchCriteria.Enabled = True
                FillListCheckBox(ChkLst_Sales_TransactionType, "Select distinct ReasonForTransaction FROM PettyCash order by ReasonForTransaction ")
            Catch
            End Try
        End If

        ' Lists each supplier as upper-case code and name joined by "-", plus an 'All' row. UNION
        ' removes duplicates, so the 'All' row produced for every supplier collapses to one.
        ' Ordering by T (0 for All, 1 for suppliers) puts it first. With an empty Supplier_Details
        ' there is no 'All' row either.
        If lst_Sales_Menu.SelectedItem = "Sales Summary By Suppliers" Then
            Dim Qry As String = ""
            Qry += "Select Upper(Supplier_Code) + '-' + Upper(Supplier_Name) As Supplier,1 As T From Supplier_Details "
            Qry += " Union "
            Qry += "Select 'All' As Supplier,0 As T From Supplier_Details "
            Qry += "Order By T "
            FillListCheckBox(ChkList_Suppliers, Qry)
            gpSuppliers.Visible = True
            ' Raises the supplier group to the top of its siblings' z-order while the product,
            ' customer and hit-parade groups are hidden.
            gpSuppliers.BringToFront()
            grp_Sales_Products_SearchCriteria.Visible = False
            grp_Sales_Customers_SearchCriteria.Visible = False
            grp_Sales_HitParades.Visible = False
        End If

        ' The whole product group is passed to DisableGroupControls with False. The brand combo
        ' and its label are then enabled one by one.
        If lst_Sales_Menu.SelectedItem = "Commission Reports by Brand" Then
            DisableGroupControls(grp_Sales_Products_SearchCriteria, False)
            grp_Sales_DateRange_SearchCriteria.Enabled = True
            cmb_Sales_Brand.Enabled = True
            Label45.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Fills the product categories (IsProduct=1) and service categories (IsProduct=0) from the
    ''' level-1 table. Both combos are cleared first, and the service combo is hidden.
    ''' </summary>
    Private Sub LoadSalesDefaults()

        cmb_Sales_Products_Category.Items.Clear()
        Cmb_Sales_Services_Category.Visible = False
        Cmb_Sales_Services_Category.Items.Clear()
        FillCombo1(cmb_Sales_Products_Category, "Select Category_Name1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N'  Order By Category_Name1")
        FillCombo1(Cmb_Sales_Services_Category, "Select Category_Name1 from Product_Categories_Level1 where IsProduct=0 and Is_Deleted='N'  Order By Category_Name1")
    End Sub


    ''' <summary>
    ''' Works only on the group's direct children and does not look inside nested containers. For
    ''' combos, Text is blanked and SelectedIndex is set to -1, so both typed text and any selection
    ''' are cleared.
    ''' </summary>
    Private Sub Clear_Sales_Screen(ByVal ctrl_container As GroupBox)

        For Each ctrl As Control In ctrl_container.Controls

            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
            End If

            If TypeOf ctrl Is ComboBox Then

                ctrl.Text = ""
                Dim tmpCmb As ComboBox = CType(ctrl, ComboBox)
                tmpCmb.SelectedIndex = -1


            End If

        Next

    End Sub

    ''' <summary>
    ''' Clears every GroupBox placed directly in grp_Sales_Main, then resets the dates to last month
    ''' and unticks refunds only. Unlike the customer clear, it does not re-run the menu handler, so
    ''' per-report enabled states stay as they were.
    ''' </summary>
    Private Sub cmd_Sales_ClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Sales_ClearSearch.Click
        For Each ctrl As Control In grp_Sales_Main.Controls

            If TypeOf ctrl Is GroupBox Then

                Clear_Sales_Screen(CType(ctrl, GroupBox))
            End If
        Next
        dtp_Sales_FromDate.Checked = True
        dtp_Sales_ToDate.Checked = True
        dtp_Sales_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
        dtp_Sales_ToDate.Value = Today.Date

        chk_Sales_OnlyRefunds.Checked = False

    End Sub


#End Region

End Class
