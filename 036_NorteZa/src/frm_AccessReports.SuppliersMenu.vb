' Drives the supplier part of a reports form: a list of supplier reports, a group box of search
' filters, and buttons that open a supplier search dialog. Choosing a report in the list reloads
' its email list from the previous email log and resets the filter group. It then sets default
' dates, reloads the supplier names and greys out fields according to the report. The clear button
' re-runs that selection handler, and the shared reset routine must run before any field is
' disabled.
Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves four search buttons; all use the same supplier query, and the clicked
    ''' button decides which combo receives the result.
    ''' </summary>
    Private Sub cmd_Search_Supplier_Products_Click( _
ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles cmd_Search_Supplier_Products.Click, _
cmd_Search_Products_Suppliername.Click, _
cmd_Suppliers_SearchSupplier.Click, _
cmd_Inventory_SuggestedOrder_Suppliers.Click
        Try
            Dim cmd As Button = CType(sender, Button)
            Dim str_SearchQuery, str_ComboBox As String

            ' Both queries exclude soft-deleted suppliers through IS_Deleted='N'.
            str_ComboBox = "Select Supplier_Code as Code,Supplier_Name as Name,AddressLine1 as Address,Town,County,PostCode,ContactPerson from Supplier_Details where IS_Deleted='N'"
            str_SearchQuery = "Select Supplier_Code as Code ,'' as [Sr.No],Supplier_Code as Code,Supplier_Name as Name,AddressLine1 as Address,Town,County,PostCode,ContactPerson as Contact from Supplier_Details where IS_Deleted='N'"

            Dim SupplierList As New frmSearchList
            SupplierList.ComboQuery = str_ComboBox
            SupplierList.TableLink1 = "Suppliers"
            SupplierList.SearchQuery = str_SearchQuery
            SupplierList.DisplayColumn = 3
            SupplierList.NewButtonDisplay = False
            SupplierList.NewButtonForm = "Suppliers"
            SupplierList.WhereExists = True
            SupplierList.ShowDialog()

            ' The combo is only changed when the dialog reports a non-empty SelectedID; otherwise
            ' the current choice is kept.
            If Len(SupplierList.SelectedID) > 0 Then
                ' The sender's Name is compared because the Handles clause routes all four buttons
                ' here.
                If cmd.Name = "cmd_Search_Supplier_Products" Then
                    cmb_Inventory_SupplierName.SelectedItem = SupplierList.SelectedString
                ElseIf cmd.Name = "cmd_Search_Products_Suppliername" Then
                    cmb_Products_SupplierName.SelectedItem = SupplierList.SelectedString
                ElseIf cmd.Name = "cmd_Suppliers_SearchSupplier" Then
                    cmb_Suppliers_SupplierName.SelectedItem = SupplierList.SelectedString
                ElseIf cmd.Name = "cmd_Inventory_SuggestedOrder_Suppliers" Then
                    cmb_Inventory_SuggestedOrder_Suppliers.SelectedItem = SupplierList.SelectedString
                End If

            End If
            ' Forms shown with ShowDialog are not disposed on close, so the dialog is released
            ' here after its values are read.
            SupplierList.Dispose()
        Catch
            MsgBox("Error in getting Supplier Details", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub lst_Suppliers_Menu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_Suppliers_Menu.SelectedIndexChanged

        ' The email combo is filled only when the email log table exists; its rows are filtered to
        ' the selected report name and sorted by recipient address.
        If Not dtPreviousemaillog Is Nothing Then
            Dim dv As DataView = dtPreviousemaillog.DefaultView
            Dim dt As DataTable
            dv.Sort = "ToEmailAddresss"
            dv.RowFilter = "reportname='" & lst_Suppliers_Menu.SelectedItem & "'"

            dt = dv.ToTable()
            FillCombo_datatable(cmb_Suppliers_Email, dt)
        End If

        ' The date pickers are checked and the filter group is hidden by default, so only the
        ' reports matched below show it.
        dtp_Suppliers_FromDate.Checked = True
        dtp_Suppliers_ToDate.Checked = True
        grp_Suppliers_PurchaseOrders.Visible = False

        If lst_Suppliers_Menu.SelectedItem = "Inventory Based Purchase Orders" _
        Or lst_Suppliers_Menu.SelectedItem = "Purchase Ledger Analysis" _
        Or lst_Suppliers_Menu.SelectedItem = "Purchased Items List" Then
            grp_Suppliers_PurchaseOrders.Visible = True

            ' The reset runs first because it re-enables and whitens every non-button control,
            ' which would undo any disabling done before it.
            Suppliers_PurchaseOrders_ClearSearch(grp_Suppliers_PurchaseOrders)
            ' The default range runs from one calendar month before today up to today.
            dtp_Suppliers_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_Suppliers_ToDate.Value = Today.Date

            ' The supplier list is cleared and reloaded on each selection with distinct names of
            ' non-deleted suppliers, sorted by name.
            cmb_Suppliers_SupplierName.Items.Clear()
            FillCombo(cmb_Suppliers_SupplierName, "Select Distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N' Order by Supplier_Name")
        End If

        If lst_Suppliers_Menu.SelectedItem = "Transaction Analysis" Then
            grp_Suppliers_PurchaseOrders.Visible = True

            Suppliers_PurchaseOrders_ClearSearch(grp_Suppliers_PurchaseOrders)
            dtp_Suppliers_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_Suppliers_ToDate.Value = Today.Date

            cmb_Suppliers_SupplierName.Items.Clear()
            FillCombo(cmb_Suppliers_SupplierName, "Select Distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N' Order by Supplier_Name")

            ' Transaction Analysis filters only by supplier and dates, so the text filters are
            ' greyed out.
            ControlEnable_Disable(txt_Suppliers_Description, False)
            ControlEnable_Disable(txt_Suppliers_GoodsReceiptRef, False)
            ControlEnable_Disable(txt_Suppliers_ProductCode, False)
            ControlEnable_Disable(txt_Suppliers_PurchaseOrderRef, False)
            ControlEnable_Disable(txt_Suppliers_SupplierProductCode, False)

        End If

        If lst_Suppliers_Menu.SelectedItem = "VAT Summary" _
            Or lst_Suppliers_Menu.SelectedItem = "Tax Summary" Then
            grp_Suppliers_PurchaseOrders.Visible = True

            Suppliers_PurchaseOrders_ClearSearch(grp_Suppliers_PurchaseOrders)
            dtp_Suppliers_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dtp_Suppliers_ToDate.Value = Today.Date

            cmb_Suppliers_SupplierName.Items.Clear()
            FillCombo(cmb_Suppliers_SupplierName, "Select Distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N' Order by Supplier_Name")

            ControlEnable_Disable(txt_Suppliers_Description, False)
            ControlEnable_Disable(txt_Suppliers_GoodsReceiptRef, False)
            ControlEnable_Disable(txt_Suppliers_ProductCode, False)
            ControlEnable_Disable(txt_Suppliers_PurchaseOrderRef, False)
            ControlEnable_Disable(txt_Suppliers_SupplierProductCode, False)

            ' Tax and VAT summaries also lock the supplier name, which leaves the dates as the
            ' only filter.
            ControlEnable_Disable(cmb_Suppliers_SupplierName, False)
        End If
    End Sub
    ''' <summary>
    ''' Greys out a control; Suppliers_PurchaseOrders_ClearSearch reverses this by re-enabling it
    ''' with a white background.
    ''' </summary>
    Private Sub ControlEnable_Disable(ByVal ctrl As Control, ByVal Enable As Boolean)
        ctrl.Enabled = False
        ctrl.BackColor = Color.LightGray
    End Sub
    Private Sub cmd_Suppliers_ClearSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Suppliers_ClearSearch.Click

        Select Case lst_Suppliers_Menu.SelectedItem
            Case "Inventory Based Purchase Orders"
                Suppliers_PurchaseOrders_ClearSearch(grp_Suppliers_PurchaseOrders)
                dtp_Suppliers_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
                dtp_Suppliers_ToDate.Value = Today.Date
        End Select
        ' Re-running the selection handler restores the defaults for whichever report is selected,
        ' including disabling its fields again.
        lst_Suppliers_Menu_SelectedIndexChanged(Me, e)
    End Sub
    Private Sub Suppliers_PurchaseOrders_ClearSearch(ByVal Ctrl_Container As GroupBox)
        ' Only direct children of the group box are visited. Date pickers are neither TextBox nor
        ' ComboBox, so they keep their values but are still re-enabled.
        For Each objControl As Control In Ctrl_Container.Controls
            If TypeOf objControl Is TextBox Then
                objControl.Text = ""
            End If
            If TypeOf objControl Is ComboBox Then
                objControl.Text = ""
            End If
            ' Buttons are skipped, so their enabled state and colour stay as they were.
            If Not TypeOf objControl Is Button Then
                objControl.Enabled = True
                objControl.BackColor = Color.White()
            End If
        Next
    End Sub
End Class
