' Routes the main form's menu choices to the screens they open. There are two ways in: the Click
' handlers of the menu items, and the list view lstVwMenu, whose items carry a Tag string.
' Clicking a list item either drills into a submenu, when its tag is a key of MainMenu, or maps
' the tag onto one of the menu handlers below, so both ways run the same code. Handlers open their
' screen in one of three ways: by name through openForm, as a new modeless MDI child of
' NewMainScreen, or as a modal dialog disposed on return. Several lookup lists share
' frmGeneralReasonList, told apart only by the TableLinked string set before Show.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every click in the menu list and acts on the focused item rather than on the click
    ''' position, so the item last focused is the one acted on.
    ''' </summary>
    Private Sub lstVwMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVwMenu.Click
        ' Guards the Tag reads below, which would fail with no focused item.
        If lstVwMenu.FocusedItem Is Nothing Then Exit Sub
        ' A tag that is a key of MainMenu names a submenu, so the list is refilled in place
        ' instead of a screen being opened; this check runs first, so a tag that is both a key and
        ' a case below never reaches the Select.
        If MainMenu.ContainsKey(lstVwMenu.FocusedItem.Tag) Then
            FillListView(CStr(lstVwMenu.FocusedItem.Tag))
        Else
            ' Maps the tag text to a handler by exact string match, for example the tag
            ' "Categories" runs mnuProductCategory1_Click; a tag that matches no case does
            ' nothing. The display name and the handler name often differ ("Customer Compliments"
            ' runs mnuCustomerInvitations_Click), so a tag must be renamed here and on its item
            ' together or the item goes dead with no error.
            Select Case lstVwMenu.FocusedItem.Tag
                Case "Company Info"
                    ' Handlers are called directly with Me as sender; none of them reads sender or
                    ' e, so each behaves the same as a real menu click.
                    mnuCompanyInformation_Click(Me, e)
                Case "Till Settings"
                    mnuTillSettings_Click(Me, e)
                Case "Exchange Rate"
                    mnuExchangeRate_Click(Me, e)
                Case "Employee Information"
                    mnuEmployees_Click(Me, e)
                Case "Access Rights"
                    mnuAccessRights_Click(Me, e)
                Case "Employees Services Linking"
                    mnuEmployeesServicesLinking_Click(Me, e)
                Case "Name Titles List"
                    mnuNameTitlesList_Click(Me, e)
                Case "Rooms"
                    mnuRooms_Click(Me, e)
                Case "Categories"
                    mnuProductCategory1_Click(Me, e)
                Case "Brands"
                    mnuProductCategory2_Click(Me, e)
                Case "Services"
                    mnu_Sub_Services_Click(Me, e)
                Case "Services and Rooms Linking"
                    mnuServicesRoomsLinking_Click(Me, e)
                Case "Suppliers"
                    mnuSuppliers_Click(Me, e)
                Case "Products"
                    mnuProducts_Click(Me, e)
                Case "Unit Of Measure"
                    mnuUnitOfMeasure_Click(Me, e)
                Case "Promotions"
                    mnuPromotions_Click(Me, e)
                Case "Sizes List"
                    mnuProductSize_Click(Me, e)
                Case "Fittings List"
                    mnuProductFittingsList_Click(Me, e)
                Case "Colors List"
                    mnuProductColors_Click(Me, e)
                Case "Multi Products"
                    mnuClotingProducts_Click(Me, e)
                Case "Purchase Order List"
                    mnuPurchaseOrderList_Click(Me, e)
                Case "Invoice Entry"
                    mnuInvoiceEntry_Click(Me, e)
                Case "Remits/Adjustments"
                    mnuRemmits_Click(Me, e)
                Case "Non Inventory Based Invoice Reasons List"
                    mnuNonInventoryBasedReasons_Click(Me, e)
                Case "GRN"
                    mnuGRN_Click(Me, e)
                Case "Locations"
                    mnuLocations_Click(Me, e)
                Case "Stock Movement Reasons List"
                    mnuStockMovementReasonsListing_Click(Me, e)
                Case "Stock Adjustment Reasons List"
                    mnuStockAdjustmentReasonsListing_Click(Me, e)
                Case "Stock Movement"
                    mnuStockMovement_Click(Me, e)
                Case "Stock Conversion"
                    mnuStockConversion_Click(Me, e)
                Case "Stock Adjustment"
                    mnuStockAdjustment_Click(Me, e)
                Case "Stock In"
                    mnuStockIn_Click(Me, e)
                Case "Customer Types"
                    mnuCustomerTypes_Click(Me, e)
                Case "Customer Medical History List"
                    mnuGeneralMedicalHistory_Click(Me, e)
                Case "Customer Compliments"
                    ' "Customer Compliments" opens the compliment list through the invitations
                    ' handler, while "Customer Compliments Letter" below opens a different screen.
                    mnuCustomerInvitations_Click(Me, e)
                Case "Customer List"
                    mnuCustomerList_Click(Me, e)
                Case "Customer Compliments Letter"
                    mnuCustomerComplimentsLetter_Click(Me, e)
                Case "Customer Recurring Deposits List"
                    mnuRecurringDeposits_Click(Me, e)
                Case "Customer Payments"
                    mnuCustomerPayments_Click(Me, e)
                Case "Magazine Types"
                    mnuMagazineTypes_Click(Me, e)
                Case "Customer Magazines Link"
                    mnuCustomerMagazineLink_Click(Me, e)
                Case "Customer Magazines Delivery"
                    ' Reaches a handler wired to MenuItem7.Click, so this tag and that menu item
                    ' open the same modal billing screen.
                    mnuCustomerMagazineDeliveries_Click(Me, e)
                Case "Petty Cash"
                    mnuPettyCash_Click(Me, e)
                Case "Discount Reason Lists"
                    mnu_DiscountReasonLists_Click(Me, e)
                Case "Sales Enquiry"
                    mnuSalesEnquiry_Click(Me, e)
                Case "Cash Drawer"
                    mnuCashDrawer_Click(Me, e)
                Case "End Of Day Balancing"
                    mnuEndOfDayBalancing_Click(Me, e)
                Case "End of Day Denominations"
                    mnuEndOfDayDenominations_Click(Me, e)
                Case "Reporting"
                    mnuReportModule_Click(Me, e)
            End Select
        End If


    End Sub
    '5703 : Sub to create instance of PurchaseOrderList Form
    Private Sub mnuPurchaseOrderList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPurchaseOrderList.Click
        ' Passes this form and a screen name to openForm, which decides what to build; the name
        ' "PurchaseOrderList" must match what openForm expects.
        openForm(Me, "PurchaseOrderList")

    End Sub

    '5880
    Private Sub mnuGRN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGRN.Click
        ' Same openForm path, keyed by "GRN".
        openForm(Me, "GRN")

    End Sub
    '5883
    Private Sub mnuLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocations.Click
        ' A new instance on each call, so repeated clicks open several independent copies of the
        ' list as children of NewMainScreen.
        Dim i As New frmLocationsList()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub
    Private Sub mnuStockMovementReasonsListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockMovementReasonsListing.Click
        ' New modeless MDI child each time, same pattern as Locations.
        Dim i As New frmStockMovementReasonList()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuStockAdjustmentReasonsListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockAdjustmentReasonsListing.Click
        ' "Stock Adjustment Reasons List" opens the adjustment reason list, separate from the
        ' Stock Adjustment screen that goes through openForm.
        Dim i As New frmAdjustmentReasonList()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub lstVwMenu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstVwMenu.MouseMove
        ' Shows the hovered item's Tag as the list's tooltip, the same string the click handler
        ' matches on.
        Dim item As ListViewItem
        Dim text As String

        Try
            ' GetItemAt gives Nothing over empty space; the Tag read below then throws and the
            ' empty Catch absorbs it, so the tooltip keeps its last text.
            item = Me.lstVwMenu.GetItemAt(e.X, e.Y)

            If Not (item.Tag Is Nothing) Then
                text = CStr(item.Tag)

                ' The tooltip is set on the whole control, not per item, so it is replaced each
                ' time the pointer crosses a tagged item.
                Me.ToolTip1.SetToolTip(Me.lstVwMenu, text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuStockMovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockMovement.Click
        'Showing the new screen 
        Dim i As New frmStockMovementList()
        ' Set before Show so the form opens inside NewMainScreen rather than as a top-level
        ' window.
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuStockConversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockConversion.Click
        ' New modeless MDI child each call.
        Dim i As New frmStockConversion()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuStockAdjustment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockAdjustment.Click
        ' Stock adjustment goes through openForm by name, unlike the stock movement and conversion
        ' screens above, which are built directly.
        openForm(Me, "StockAdjustment")
    End Sub
    Private Sub mnuTillSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTillSettings.Click
        ' The "Till Settings" entry opens frmPrinterSettings.
        Dim i As New frmPrinterSettings()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuPromotions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPromotions.Click
        ' Opened by name through openForm.
        openForm(Me, "Promotions")
    End Sub

    Private Sub mnuCustomerTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerTypes.Click

        ' Opened by name through openForm under "CustomerTypesList".
        openForm(Me, "CustomerTypesList")


    End Sub

    Private Sub mnuGeneralMedicalHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGeneralMedicalHistory.Click


        ' The "Customer Medical History List" entry opens this list as a new MDI child each time.
        Dim i As New Customer_GeneralMedicalHistoryList()
        i.MdiParent = NewMainScreen
        i.Show()


    End Sub


    Private Sub mnuCustomerInvitations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerInvitations.Click

        ' Opened through openForm as "CustomerComplimentList", the screen the "Customer
        ' Compliments" tag reaches.
        openForm(Me, "CustomerComplimentList")
    End Sub
    Private Sub mnuCustomerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerList.Click

        ' Opened by name through openForm.
        openForm(Me, "CustomerList")

    End Sub
    Private Sub mnuCustomerComplimentsLetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerComplimentsLetter.Click

        ' Letters screen, distinct from the compliment list opened above.
        Dim i As New frmCustomerComplimentLetters()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub
    Private Sub mnuInvoiceEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvoiceEntry.Click
        ' "Invoice Entry" opens the purchase invoice list by the name "Purchase_Inv_List", not an
        ' entry form directly.
        openForm(Me, "Purchase_Inv_List")


    End Sub
    Private Sub mnuRemmits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemmits.Click

        ' The "Remits/Adjustments" entry opens this form as a new MDI child.
        Dim i As New frmPurchaseRemmitsorAdjustments()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub
    Private Sub mnuNonInventoryBasedReasons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNonInventoryBasedReasons.Click


        ' frmGeneralReasonList is one form for many lookup tables; TableLinked picks the table and
        ' is set before Show so the form has it when it loads.
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Non Inventory Based Reason List"

        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    ''' <summary>
    ''' Only reachable from the menu bar; no list view tag maps here.
    ''' </summary>
    Private Sub mnuAppointments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAppointments.Click

        openForm(Me, "BookingScreen")
    End Sub

    Private Sub mnu_DiscountReasonLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_DiscountReasonLists.Click
        ' Shared reason-list form pointed at "Discount Reason List"; the string must match what
        ' the form accepts.
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Discount Reason List"

        i.MdiParent = NewMainScreen
        i.Show()
    End Sub


    Private Sub mnuExchangeRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExchangeRate.Click
        ' New modeless MDI child each call.
        Dim i As New frmExchangeRateScreen()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub
    ''' <summary>
    ''' Wired to mnuCustomerRecurringDeposits, and also called by the "Customer Recurring Deposits
    ''' List" tag.
    ''' </summary>
    Private Sub mnuRecurringDeposits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerRecurringDeposits.Click

        Dim i As New frm_CustomerRecurring_List()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    ''' <summary>
    ''' Only reachable from the menu bar; opens "SalesMain" through openForm.
    ''' </summary>
    Private Sub mnuSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSales.Click

        openForm(Me, "SalesMain")

    End Sub
    ''' <summary>
    ''' Swaps the list view for the full menu bar: the list is hidden and every top-level menu item
    ''' is made visible.
    ''' </summary>
    Private Sub mnuAdminModeVisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdminModeVisible.Click
        Dim i As Integer
        Me.lstVwMenu.Visible = False
        ' Touches only the top-level items of mnuMainMenu; submenu items keep their own Visible
        ' settings.
        For i = 0 To mnuMainMenu.MenuItems.Count - 1
            mnuMainMenu.MenuItems(i).Visible = True
        Next
        ' Ensures the form itself is shown after the switch.
        Me.Show()
    End Sub
    ''' <summary>
    ''' Hides both the list view and every top-level menu item, leaving neither the list nor the
    ''' top-level menus on screen.
    ''' </summary>
    Private Sub mnuMenuInvisibleMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMenuInvisibleMode.Click
        Dim i As Integer
        Me.lstVwMenu.Visible = False
        For i = 0 To mnuMainMenu.MenuItems.Count - 1
            mnuMainMenu.MenuItems(i).Visible = False
        Next
        Me.Show()
    End Sub

    Private Sub mnuPettyCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPettyCash.Click
        ' New modeless MDI child each call.
        Dim i As New frmPettyCash()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuSalesEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalesEnquiry.Click
        ' New modeless MDI child each call.
        Dim i As New frmSalesEnquiry()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Sales returns open modally, so this handler blocks until the dialog closes.
        Dim openNewForm As New frmSalesReturns()
        openNewForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when closed, so it is released here after
        ' the dialog returns.
        openNewForm.Dispose()

    End Sub

    Private Sub mnuCustomerPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerPayments.Click
        ' New modeless MDI child each call.
        Dim i As New frmCustomerSalesPayments()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCashDrawer.Click
        ' New modeless MDI child each call.
        Dim i As New frmCashDrawer()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub

    Private Sub mnuEndOfDayBalancing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEndOfDayBalancing.Click

        ' End of day balancing goes through openForm as "EndOfDay"; the denominations list below
        ' is built directly.
        openForm(Me, "EndOfDay")

    End Sub

    Private Sub mnuEndOfDayDenominations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEndOfDayDenominations.Click

        ' New modeless MDI child each call.
        Dim i As New frmDenominationsList()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub

    Private Sub mnuReportModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportModule.Click
        ' The "Reporting" entry opens frm_AccessReports as an MDI child.
        Dim i As New frm_AccessReports()

        i.MdiParent = NewMainScreen
        i.Show()

    End Sub
    Private Sub mnuStockIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockIn.Click

        ' Opened by name through openForm.
        openForm(Me, "StockIn")

    End Sub
    'security part 
    Private Sub mnuAccessRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAccessRights.Click
        ' New modeless MDI child each call.
        Dim i As New frmAccessRights()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'import old data screen 

        Dim i As New frmImportOldData()
        ' Import screen opened as a modeless MDI child, unlike the supplier import further down,
        ' which is modal.
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuMagazineTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMagazineTypes.Click
        ' New modeless MDI child each call.
        Dim i As New frmMagazineType()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuCustomerMagazineLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerMagazineLink.Click

        ' New modeless MDI child each call.
        Dim i As New frmCustomer_MagazineList()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    ''' <summary>
    ''' Wired to MenuItem7.Click and also called by the "Customer Magazines Delivery" tag.
    ''' </summary>
    Private Sub mnuCustomerMagazineDeliveries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim openNewForm As New frmCustomerMagazine_Billing()
        ' Placed 20 pixels down and as far from the left as the menu list is wide, so the dialog
        ' opens clear of that list.
        openNewForm.Top = 20
        openNewForm.Left = NewMainScreen.lstVwMenu.Width
        openNewForm.ShowDialog()
        ' Released after the modal dialog returns, as ShowDialog leaves the form undisposed.
        openNewForm.Dispose()
    End Sub
    Private Sub mnuProductSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductSize.Click
        ' Shared reason-list form for product sizes; here MdiParent is set before TableLinked, and
        ' only setting both before Show matters.
        Dim i As New frmGeneralReasonList()
        i.MdiParent = NewMainScreen
        i.TableLinked = "Products Sizes List"
        i.Show()
    End Sub

    Private Sub mnuProductColors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductColors.Click
        ' Same shared form, pointed at "Products Colors List".
        Dim i As New frmGeneralReasonList()
        i.MdiParent = NewMainScreen
        i.TableLinked = "Products Colors List"
        i.Show()
    End Sub

    Private Sub mnuProductFittingsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductFittingsList.Click
        ' Same shared form, pointed at "Products Fittings List".
        Dim i As New frmGeneralReasonList()
        i.MdiParent = NewMainScreen
        i.TableLinked = "Products Fittings List"
        i.Show()

    End Sub

    ''' <summary>
    ''' Empty; all list view actions run from Click, so selection changes alone do nothing.
    ''' </summary>
    Private Sub lstVwMenu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVwMenu.SelectedIndexChanged

    End Sub

    Private Sub mnuDeletedProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeletedProducts.Click

        ' Only reachable from the menu bar; opens the deleted products list as an MDI child.
        Dim i As New frmProductsList_Deleted()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub

    Private Sub mnuClotingProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClotingProducts.Click


        ' The "Multi Products" tag reaches this handler, which opens "ClothingProductsList"
        ' through openForm.
        openForm(Me, "ClothingProductsList")

    End Sub

    Private Sub mnuFamilyGrouping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFamilyGrouping.Click

        ' Only reachable from the menu bar; opened by name through openForm.
        openForm(Me, "ProductGroupingDesc")

    End Sub


    Private Sub mnuDeletedBarCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeletedBarCodes.Click
        ' Only reachable from the menu bar; opened by name through openForm.
        openForm(Me, "DeletedBarCodesList")

    End Sub

    Private Sub mnuCustomerLoyalitySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerLoyalitySettings.Click
        ' New modeless MDI child each call.
        Dim i As New frmCustomerLoyalitySettings()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuCustomerVouchers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerVouchers.Click
        ' New modeless MDI child each call.
        Dim i As New frmCustomerVouchers()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuBackUpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackUpData.Click
        ' Backup runs as a modal dialog, blocking the main form until it closes, then the form is
        ' disposed.
        Dim i As New frmDatabaseBackup()
        i.ShowDialog()
        i.Dispose()

    End Sub

    Private Sub mnuDeliveryGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeliveryGroups.Click
        ' Shared reason-list form pointed at "Delivery Grouping"; the customer sorting screen
        ' below is a separate form.
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Delivery Grouping"

        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuCustomerDeliveryGrouping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerDeliveryGrouping.Click
        ' New modeless MDI child each call.
        Dim i As New frmCustomerDeliverySorting()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    'Magazine Delivery Rounding
    Private Sub mnuCustomerMagazineRounding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerMagazineRounding.Click

        ' New modeless MDI child each call.
        Dim i As New frmCustomer_MagazinesDelivery()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub
    Private Sub mnuDefaultMiscellaneousDescriptioonsNonVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' Wired to MenuItem5; shared reason-list form for the non-VAT miscellaneous descriptions.
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Default Miscellaneous Descriptions Non Vat"

        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuDefaultMiscellaneousDescriptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Wired to MenuItem2; same shared form, for the miscellaneous descriptions without the
        ' non-VAT suffix.
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Default Miscellaneous Descriptions"

        i.MdiParent = NewMainScreen
        i.Show()
    End Sub
    Private Sub mnuSetHotProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetHotProduct.Click

        ' New modeless MDI child each call.
        Dim i As New frmProductsList_HotProduct()
        i.MdiParent = NewMainScreen
        i.Show()

    End Sub

    Private Sub mnuMaximise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMaximise.Click
        ' Acts on this form's own window state, not on any child form.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub mnuMinimise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMinimise.Click
        ' Minimises this form only.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub mnuPettyCashReasonsList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPettyCashReasonsList.Click

        ' Shared reason-list form pointed at "Petty Cash Reasons List".
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Petty Cash Reasons List"

        i.MdiParent = NewMainScreen
        i.Show()

    End Sub

    Private Sub mnuPayOutDescriptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPayOutDescriptions.Click
        ' Shared reason-list form pointed at "Pay Out Descriptions".
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Pay Out Descriptions"

        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuImportbestway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportbestway.Click

        'import bestway screen 

        Dim i As New frmImportBestWay()
        ' Modal import dialog, disposed after it returns.
        i.ShowDialog()
        i.Dispose()

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The three calls run in this order on every tick; with no Try here, an exception in one
        ' skips the rest for that tick.
        LicenseDetails()
        AutoRenewal()
        GetActivationRecs()
    End Sub
End Class
