Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The left list's groups (the AccessModule names of AccessRightsScreen) and, in each, the
    ''' screen tags lstVwMenu_Click opens, with the menu item that opens the same screen. A tag is
    ''' also the AccessRightScreen name that frmLogin reads into the g* flags.
    ''' </summary>
    Private Function MenuScreens() As Object()()
        Return New Object()() { _
            New Object() {"Company Information", "Company Info", mnuCompanyInformation}, _
            New Object() {"Company Information", "Till Settings", mnuTillSettings}, _
            New Object() {"Company Information", "Exchange Rate", mnuExchangeRate}, _
            New Object() {"Employees", "Employee Information", mnuEmployees}, _
            New Object() {"Employees", "Access Rights", mnuAccessRights}, _
            New Object() {"Employees", "Employees Services Linking", mnuEmployeesServicesLinking}, _
            New Object() {"Employees", "Name Titles List", mnuNameTitlesList}, _
            New Object() {"Products Module", "Rooms", mnuRooms}, _
            New Object() {"Products Module", "Categories", mnuProductCategory1}, _
            New Object() {"Products Module", "Brands", mnuProductCategory2}, _
            New Object() {"Products Module", "Services", mnu_Sub_Services}, _
            New Object() {"Products Module", "Services and Rooms Linking", mnuServicesRoomsLinking}, _
            New Object() {"Products Module", "Suppliers", mnuSuppliers}, _
            New Object() {"Products Module", "Products", mnuProducts}, _
            New Object() {"Products Module", "Unit Of Measure", mnuUnitOfMeasure}, _
            New Object() {"Products Module", "Promotions", mnuPromotions}, _
            New Object() {"Products Module", "Sizes List", mnuProductSize}, _
            New Object() {"Products Module", "Fittings List", mnuProductFittingsList}, _
            New Object() {"Products Module", "Colors List", mnuProductColors}, _
            New Object() {"Products Module", "Multi Products", mnuClotingProducts}, _
            New Object() {"Purchase Orders", "Purchase Order List", mnuPurchaseOrderList}, _
            New Object() {"Purchase Orders", "Invoice Entry", mnuInvoiceEntry}, _
            New Object() {"Purchase Orders", "Remits/Adjustments", mnuRemmits}, _
            New Object() {"Purchase Orders", "Non Inventory Based Invoice Reasons List", mnuNonInventoryBasedReasons}, _
            New Object() {"Inventory", "GRN", mnuGRN}, _
            New Object() {"Inventory", "Locations", mnuLocations}, _
            New Object() {"Inventory", "Stock Movement Reasons List", mnuStockMovementReasonsListing}, _
            New Object() {"Inventory", "Stock Adjustment Reasons List", mnuStockAdjustmentReasonsListing}, _
            New Object() {"Inventory", "Stock Movement", mnuStockMovement}, _
            New Object() {"Inventory", "Stock Conversion", mnuStockConversion}, _
            New Object() {"Inventory", "Stock Adjustment", mnuStockAdjustment}, _
            New Object() {"Inventory", "Stock In", mnuStockIn}, _
            New Object() {"Customers", "Customer Types", mnuCustomerTypes}, _
            New Object() {"Customers", "Customer Medical History List", mnuGeneralMedicalHistory}, _
            New Object() {"Customers", "Customer Compliments", mnuCustomerInvitations}, _
            New Object() {"Customers", "Customer List", mnuCustomerList}, _
            New Object() {"Customers", "Customer Compliments Letter", mnuCustomerComplimentsLetter}, _
            New Object() {"Customers", "Customer Recurring Deposits List", mnuCustomerRecurringDeposits}, _
            New Object() {"Customers", "Customer Payments", mnuCustomerPayments}, _
            New Object() {"Customers", "Magazine Types", mnuMagazineTypes}, _
            New Object() {"Customers", "Customer Magazines Link", mnuCustomerMagazineLink}, _
            New Object() {"Customers", "Customer Magazines Delivery", MenuItem7}, _
            New Object() {"Sales Module", "Petty Cash", mnuPettyCash}, _
            New Object() {"Sales Module", "Discount Reason Lists", mnu_DiscountReasonLists}, _
            New Object() {"Sales Module", "Sales Enquiry", mnuSalesEnquiry}, _
            New Object() {"Sales Module", "Cash Drawer", mnuCashDrawer}, _
            New Object() {"Sales Module", "End Of Day Balancing", mnuEndOfDayBalancing}, _
            New Object() {"Sales Module", "End of Day Denominations", mnuEndOfDayDenominations}, _
            New Object() {"Reports", "Reporting", mnuReportModule}}
    End Function

    ''' <summary>
    ''' Builds MainMenu: "Main Menu" holds the group names (kept in Menuesss), each group holds its
    ''' screen tags. A tag that is a MainMenu key drills down; any other tag opens its screen.
    ''' </summary>
    Private Sub BuildMainMenu()
        Menuesss = New ArrayList
        MainMenu = New SortedList
        For Each Screen As Object() In MenuScreens()
            If Not MainMenu.ContainsKey(Screen(0)) Then
                Menuesss.Add(Screen(0))
                MainMenu.Add(Screen(0), New ArrayList)
            End If
            CType(MainMenu(Screen(0)), ArrayList).Add(Screen(1))
        Next
        MainMenu.Add("Main Menu", Menuesss)
    End Sub

    ''' <summary>
    ''' Enables each menu item by the logged in user's access to its screen.
    ''' </summary>
    Private Sub SetMenuAccess()
        For Each Screen As Object() In MenuScreens()
            CType(Screen(2), MenuItem).Enabled = gAccessScreens.Contains(Screen(1))
        Next
    End Sub

    ''' <summary>
    ''' Fills the left list with the entries of one MainMenu key: the screens the user may open
    ''' (and whose menu item this edition shows), or the group names for "Main Menu". A sub-list
    ''' starts with an entry back to the main menu. The first column holds the icon, the second
    ''' the caption.
    ''' </summary>
    Public Sub FillListView(ByVal MenuName As String)
        Dim lvItem As ListViewItem
        Dim MenuItemOf As New Hashtable
        For Each Screen As Object() In MenuScreens()
            MenuItemOf(Screen(1)) = Screen(2)
        Next
        lstVwMenu.BeginUpdate()
        lstVwMenu.Items.Clear()
        If MenuName <> "Main Menu" Then
            lvItem = lstVwMenu.Items.Add("", 1)
            lvItem.SubItems.Add("<< Main Menu")
            lvItem.Tag = "Main Menu"
        End If
        For Each Entry As String In CType(MainMenu(MenuName), ArrayList)
            If MainMenu.ContainsKey(Entry) _
               OrElse (gAccessScreens.Contains(Entry) AndAlso CType(MenuItemOf(Entry), MenuItem).Visible) Then
                lvItem = lstVwMenu.Items.Add("", IIf(MainMenu.ContainsKey(Entry), 1, 0))
                lvItem.SubItems.Add(Entry)
                lvItem.Tag = Entry
            End If
        Next
        lstVwMenu.EndUpdate()
        lstVwMenu.Visible = True
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Application.DoEvents()
            OpenConnection()
            If Conn.State <> ADODB.ObjectStateEnum.adStateOpen Then
                Me.Close()
                Exit Sub
            End If
            If GetBranchCodeDefined() = False Then
                Me.Close()
                Exit Sub
            End If
            prcSetColours(Me)
        Catch ex As Exception
            MsgBox("Error in Connecting to Database,Please check Connections, " & Err.Description, MsgBoxStyle.Information, AppTitle)
            Me.Close()
            Exit Sub
        End Try
        Me.Text = AppTitle
        lblCompany.Text = gBranchName
        lstVwMenu.Height = Me.ClientSize.Height - lstVwMenu.Top
        BuildMainMenu()
        If SystemUniqueID = "" Then GetSystemID()
        If LoginUser() = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Shows the login and, once a user is in, opens the menus that user's access rights allow.
    ''' Returns False when the login was left without a valid user.
    ''' </summary>
    Private Function LoginUser() As Boolean
        Dim frmLoginScreen As New frmLogin()
        Me.Cursor = Cursors.Default
        frmLoginScreen.ShowDialog()
        If getStringValue(gUserID, True) = "" Then Return False
        SetMenuAccess()
        FillListView("Main Menu")
        Return True
    End Function

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        NewMainScreen = Nothing
    End Sub

    Private Sub UpdateLoginHistory()
        If getStringValue(gUserID, True) = "" Then Exit Sub
        Dim rsLoginHistory As New ADODB.Recordset
        Dim sUserId As String = gUserID & ""
        Dim cmdLoginHistory As New ADODB.Command
        cmdLoginHistory.ActiveConnection = Conn
        cmdLoginHistory.CommandText = "Select * from Login_History where User_Id=? and Login_Id=(Select max(Login_Id) from Login_History where User_Id=?)"
        cmdLoginHistory.Parameters.Append(cmdLoginHistory.CreateParameter("UserId1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, sUserId.Length), sUserId))
        cmdLoginHistory.Parameters.Append(cmdLoginHistory.CreateParameter("UserId2", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, sUserId.Length), sUserId))
        rsLoginHistory.Open(cmdLoginHistory, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsLoginHistory.EOF Then
            rsLoginHistory.Fields("LogOut_DateTime").Value = Now
            rsLoginHistory.Update()
        End If
        rsLoginHistory.Close()
        rsLoginHistory = Nothing
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then Exit Sub
        UpdateLoginHistory()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mnuExit_Click(Me, e)
    End Sub

    Public Sub mnuLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogOut.Click
        UpdateLoginHistory()
        Do While Me.MdiChildren.Length >= 1
            Me.MdiChildren(0).Close()
        Loop
        gUserID = ""
        lstVwMenu.Items.Clear()
        If LoginUser() = False Then Me.Close()
    End Sub

    Private Sub mnuChangepassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangepassword.Click
        If frmChangePwd1 Is Nothing OrElse frmChangePwd1.IsDisposed Then frmChangePwd1 = New frmChangePassword
        frmChangePwd1.ShowDialog()
    End Sub

    Private Sub mnuCompanyInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCompanyInformation.Click
        openForm(Me, "CompanyInfo")
    End Sub

    Private Sub mnuEmployees_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmployees.Click
        openForm(Me, "EmployeeList")
    End Sub

    Private Sub mnuEmployeesServicesLinking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmployeesServicesLinking.Click
        Dim i As New frmServices_Employees_Linking()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuNameTitlesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNameTitlesList.Click
        Dim i As New frmNameTitles()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuRooms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRooms.Click
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Rooms"
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuProductCategory1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductCategory1.Click
        openForm(Me, "ProductCategories1")
    End Sub

    Private Sub mnuProductCategory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductCategory2.Click
        openForm(Me, "ProductCategories2")
    End Sub

    Private Sub mnuSubCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubCategories.Click
        openForm(Me, "SubCategories")
    End Sub

    Private Sub mnusubsubcategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusubsubcategories.Click
        openForm(Me, "SubSubCategories")
    End Sub

    Private Sub mnu_Sub_Services_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_Sub_Services.Click
        openForm(Me, "Services")
    End Sub

    Private Sub mnuServicesRoomsLinking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServicesRoomsLinking.Click
        Dim i As New frmServices_Rooms_Linking()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSuppliers.Click
        openForm(Me, "SuppliersList")
    End Sub

    Private Sub mnuProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProducts.Click
        openForm(Me, "ProductsList")
    End Sub

    Private Sub mnuUnitOfMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnitOfMeasure.Click
        openForm(Me, "UnitOfMeasureList")
    End Sub

    Private Sub mnuTillCategoriesLinking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTillCategoriesLinking.Click
        Dim i As New frmTillCategories()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuSubTaxLevels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubTaxLevels.Click
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "SubTaxLevels"
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuProductPerUnitDefinition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductPerUnitDefinition.Click
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Product Per Unit Definition"
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuPayPointDescriptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPayPointDescriptions.Click
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Pay Point Descriptions"
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuPayZoneDescriptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPayZoneDescriptions.Click
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Pay Zone Descriptions"
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuItemFaultyReasons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemFaultyReasons.Click
        Dim i As New frmGeneralReasonList()
        i.TableLinked = "Item Faulty Reasons"
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuDisplayPaymentDenominations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisplayPaymentDenominations.Click
        Dim i As New frmPaymentScreenCashDenominations()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub mnuGoodsReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGoodsReturn.Click
        openForm(Me, "GRV")
    End Sub

    Private Sub mnuStockRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockRequest.Click
        openForm(Me, "BranchRequestEntry")
    End Sub

    Private Sub mnuStockRequestManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockRequestManagement.Click
        openForm(Me, "StockRequestLists")
    End Sub

    ''' <summary>
    ''' Parent menus (Customers, Products) show their group in the left list.
    ''' </summary>
    Private Sub mnuCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomers.Click
        FillListView("Customers")
    End Sub

    Private Sub mnuServices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServices.Click
        FillListView("Products Module")
    End Sub

    Private Sub btnCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompany.Click
        mnuCompanyInformation_Click(Me, e)
    End Sub

    Private Sub btnEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployee.Click
        mnuEmployees_Click(Me, e)
    End Sub

    Private Sub btnProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProducts.Click
        mnuProducts_Click(Me, e)
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        mnuPurchaseOrderList_Click(Me, e)
    End Sub

    Private Sub btnGRN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGRN.Click
        mnuGRN_Click(Me, e)
    End Sub

    Private Sub btnSTOCKADJUSTMENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTOCKADJUSTMENT.Click
        mnuStockAdjustment_Click(Me, e)
    End Sub

    Private Sub btnCUSTOMERS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUSTOMERS.Click
        mnuCustomerList_Click(Me, e)
    End Sub

    Private Sub btnREPORTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREPORTS.Click
        mnuReportModule_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Reads a handheld scanner's file (lines "barcode,qty") into Upload_Master/Upload_Dtl.
    ''' </summary>
    Private Sub mnuHandheld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHandheld.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Text files (*.txt;*.csv)|*.txt;*.csv|All files (*.*)|*.*"
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        MsgBox("Handheld file uploaded as Upload No " & LoadDataFromHandHeld(dlg.FileName), MsgBoxStyle.Information, AppTitle)
    End Sub

    ''' <summary>
    ''' Reads a sales CSV file line by line into HandheldDownloadDtl under a new HandheldDownloadMst row.
    ''' </summary>
    Private Sub mnuImportSalesCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportSalesCSV.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim DownloadID As Integer = GetMaxID("HandheldDownloadMst")
        Dim cmd As New SqlClient.SqlCommand("Insert into HandheldDownloadMst (DownloadMstID,FileName,DownloadedBy,DownloadedDate) values (@id,@file,@user,getdate())")
        cmd.Parameters.AddWithValue("@id", DownloadID)
        cmd.Parameters.AddWithValue("@file", dlg.FileName)
        cmd.Parameters.AddWithValue("@user", getStringValue(gUserID, True))
        ExecuteParameterised(cmd)
        ReadCSVData(dlg.FileName, DownloadID)
        MsgBox("Sales CSV imported", MsgBoxStyle.Information, AppTitle)
    End Sub

    ''' <summary>
    ''' Writes the products marked for the weighing scale, with their scale department, to a CSV file for the weighing scale's program to read.
    ''' </summary>
    Private Sub mnuCreateWeighingScaleExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreateWeighingScaleExport.Click
        If ExporttoCSV("WeighingScale.csv", "Select * from Product_Master where is_Deleted='N' and ExporttoWeighingScale=1 order by Central_Product_Code", True) Then
            MsgBox("Weighing scale file created", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Exports the products list to a CSV file.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        If ExporttoCSV("Products.csv", "Select * from Product_Master where is_Deleted='N' order by Central_Product_Code", True) Then
            MsgBox("Export completed", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Sets every product's stock to zero before a stock take, after asking.
    ''' </summary>
    Private Sub mnuZeroOutStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZeroOutStock.Click
        If MsgBox("Are you sure you want to set the stock of all products to zero for the stock take?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then Exit Sub
        If ExcuteQry_SqlConn_Scalar("Update Product_StockList set Quantity=0") And ExcuteQry_SqlConn_Scalar("Update Product_Master set Physical_Qty=0") Then
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub mnuActivateModules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActivateModules.Click
        Dim frm As New GCV2.frmEnterKey_Mod
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks the vendor's licence service for this branch's licence. Nothing is changed unless the
    ''' service answers; the stand-in always refuses.
    ''' </summary>
    Private Sub mnuDownloadLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadLicense.Click
        Dim ds As DataSet = CallLicenceService("DownloadLicense")
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
            MsgBox("The licence could not be downloaded, please contact your software provider", MsgBoxStyle.Information, AppTitle)
        Else
            MsgBox("Licence downloaded", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Runs the licence service checks of Timer1 at once.
    ''' </summary>
    Private Sub cmdSyncNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSyncNow.Click
        Timer1_Tick(Me, e)
    End Sub

    ''' <summary>
    ''' The product screen, for entering new products.
    ''' </summary>
    Private Sub mnuProductsQuickEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductsQuickEntry.Click
        Dim i As New frmProducts()
        i.Mode = "Add"
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    ''' <summary>
    ''' The categories each till shows as its quick menu buttons (frmTillCategories).
    ''' </summary>
    Private Sub mnuQuickMenus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuickMenus.Click
        mnuTillCategoriesLinking_Click(Me, e)
    End Sub

    ''' <summary>
    ''' The sales enquiry that reconciles the tills' takings (frmSalesEnquiry_1; its VAT and resilience
    ''' tills reconciliation settings).
    ''' </summary>
    Private Sub mnuReconciliation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReconciliation.Click
        Dim i As New frmSalesEnquiry_1()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    ''' <summary>
    ''' The reports screen, which holds the stock reports.
    ''' </summary>
    Private Sub mnuStockwastagebyCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStockwastagebyCategory.Click
        mnuReportModule_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Stock conversion: raw stock made into finished products.
    ''' </summary>
    Private Sub mnuProductionScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProductionScreen.Click
        openForm(Me, "StockConversion")
    End Sub

    ''' <summary>
    ''' The stock requests list, where requests to pick up (web orders) are managed.
    ''' </summary>
    Private Sub mnuWebOrdersMgmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebOrdersMgmt.Click
        openForm(Me, "StockRequestLists")
    End Sub

    ''' <summary>
    ''' The magazine rounds screen, which sets each customer's magazine price from the product's price.
    ''' </summary>
    Private Sub mnuCustomerMagazinesPriceAdjustment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerMagazinesPriceAdjustment.Click
        mnuCustomerMagazineRounding_Click(Me, e)
    End Sub

#Region "Licence service"
    ''' <summary>
    ''' Calls one operation of the vendor's licence web service (SOAP, setting LicenceServiceUrl) with
    ''' this branch's name, postcode and system id, and returns the data set it answers with, or
    ''' Nothing when it refuses (an answer without data) or cannot be reached.
    ''' </summary>
    Private Function CallLicenceService(ByVal Operation As String) As DataSet
        Try
            Dim Url As String = getStringValue(System.Configuration.ConfigurationManager.AppSettings("LicenceServiceUrl"), True)
            If Url = "" Then Return Nothing
            Dim dtBranch As DataTable = LoadDataTable("Select Br_Name,Br_PostCode from Branch_Information")
            If dtBranch.Rows.Count = 0 Then Return Nothing
            Dim Request As String = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" _
                & "<" & Operation & " xmlns=""http://tempuri.org/"">" _
                & "<BranchName>" & System.Security.SecurityElement.Escape(getStringValue(dtBranch.Rows(0)("Br_Name"), True)) & "</BranchName>" _
                & "<PostCode>" & System.Security.SecurityElement.Escape(Replace(getStringValue(dtBranch.Rows(0)("Br_PostCode"), True), " ", "")) & "</PostCode>" _
                & "<SystemID>" & System.Security.SecurityElement.Escape(SystemUniqueID & "") & "</SystemID>" _
                & "</" & Operation & "></soap:Body></soap:Envelope>"
            Dim client As New System.Net.WebClient
            client.Headers.Add("Content-Type", "text/xml; charset=utf-8")
            client.Headers.Add("SOAPAction", """http://tempuri.org/" & Operation & """")
            Dim Reply As New Xml.XmlDocument
            Reply.LoadXml(client.UploadString(Url, Request))
            Dim Schema As Xml.XmlNodeList = Reply.GetElementsByTagName("schema", "http://www.w3.org/2001/XMLSchema")
            Dim Diffgram As Xml.XmlNodeList = Reply.GetElementsByTagName("diffgram", "urn:schemas-microsoft-com:xml-diffgram-v1")
            If Schema.Count = 0 OrElse Diffgram.Count = 0 Then Return Nothing
            Dim ds As New DataSet
            ds.ReadXmlSchema(New Xml.XmlNodeReader(Schema(0)))
            ds.ReadXml(New Xml.XmlNodeReader(Diffgram(0)), XmlReadMode.DiffGram)
            Return ds
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches the branch's activation details; a stop notice the service sends is kept in
    ''' ObsatiaAds, as the till does.
    ''' </summary>
    Private Sub LicenseDetails()
        Dim ds As DataSet = CallLicenceService("GetActivationDtls")
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Try
            Dim dr As DataRow = ds.Tables(0).Rows(0)
            Dim cmdFind As New SqlClient.SqlCommand("Select * from Obsatiaads where AdvLink=@link")
            cmdFind.Parameters.AddWithValue("@link", getStringValue(dr("ActivationRef"), True))
            Dim dtspr As DataTable = LoadDataTableParameterised(cmdFind)
            If dtspr.Rows.Count = 0 Then
                Dim cmd As New SqlClient.SqlCommand("Insert into ObsatiaAds(advid,AdvNotes,AdvLink,I,AdvConfirmedAt,Bal) values (@id,@notes,@link,1,getdate(),@bal)")
                cmd.Parameters.AddWithValue("@id", getDecimalValue(dr("CustomerStopID")))
                cmd.Parameters.AddWithValue("@notes", getStringValue(dr("Notes"), True))
                cmd.Parameters.AddWithValue("@link", getStringValue(dr("ActivationRef"), True))
                cmd.Parameters.AddWithValue("@bal", getDecimalValue(dr("Balance")))
                ExecuteParameterised(cmd)
            End If
            dtspr.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks the licence service whether the licence was renewed; a renewed expiry date it sends
    ''' becomes the software's expiry date.
    ''' </summary>
    Private Sub AutoRenewal()
        Dim ds As DataSet = CallLicenceService("AutoRenewal")
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        If ds.Tables(0).Columns.Contains("ExpiryDate") AndAlso IsDate(ds.Tables(0).Rows(0)("ExpiryDate")) Then SoftwareExpiryDate = CDate(ds.Tables(0).Rows(0)("ExpiryDate"))
    End Sub

    ''' <summary>
    ''' Asks the licence service whether modules are activated for this branch.
    ''' </summary>
    Private Sub GetActivationRecs()
        Dim ds As DataSet = CallLicenceService("GetActivationRecs")
        hasActivationRecs = Not (ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0)
    End Sub
#End Region

End Class
