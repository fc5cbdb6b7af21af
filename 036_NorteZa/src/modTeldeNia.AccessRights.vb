Imports System.Data.SqlClient

' The tests (tests/NorteZa.Tests) drive the screens through their controls and menu items.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("NorteZa.Tests")>

Partial Module modTeldeNia

    ''' <summary>
    ''' The AccessRightScreen names the logged in user may open (AccessTrue in AccessRights_Employees).
    ''' </summary>
    Public gAccessScreens As New ArrayList

    ''' <summary>
    ''' Reads the user's rows of AccessRights_Employees into gAccessScreens and the g* access flags.
    ''' The previous user's flags are cleared first, so a user gets only the screens granted to that user.
    ''' </summary>
    Public Sub LoadAccessRights(ByVal UserCode As String)
        For Each Screen As String In gAccessScreens
            SetAccessFlag(Screen, False)
        Next
        gAccessScreens.Clear()
        Dim cmd As New SqlCommand("Select AccessRightScreen,AccessTrue from AccessRights_Employees where User_Code=@user")
        cmd.Parameters.AddWithValue("@user", UserCode)
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        For Each Row As DataRow In dt.Rows
            If getBooleanValue(Row("AccessTrue")) Then
                gAccessScreens.Add(getStringValue(Row("AccessRightScreen"), True))
                SetAccessFlag(getStringValue(Row("AccessRightScreen"), True), True)
            End If
        Next
        dt.Dispose()
    End Sub

    Private Sub SetAccessFlag(ByVal Screen As String, ByVal Allowed As Boolean)
        Select Case Screen
            Case "Company Info" : gCompany_CompanyInfo = Allowed
            Case "Till Settings" : gCompany_TillSettings = Allowed
            Case "Exchange Rate" : gCompany_ExchangeRate = Allowed
            Case "Customer Types" : gCustomers_CustomerTypes = Allowed
            Case "Customer Medical History List" : gCustomers_CustomerMedicalHistory = Allowed
            Case "Customer Compliments" : gCustomers_CustomerCompliments = Allowed
            Case "Customer Compliments Letter" : gCustomers_CustomerComplimentLetters = Allowed
            Case "Customer Recurring Deposits List" : gCustomers_CustomerRecurringDepositList = Allowed
            Case "Customer List" : gCustomers_CustomerList = Allowed
            Case "Customer Payments" : gCustomers_CustomerPayments = Allowed
            Case "Magazine Types" : gCustomers_MagazinesList = Allowed
            Case "Customer Magazines Link" : gCustomers_Magazines_Link = Allowed
            Case "Customer Magazines Delivery" : gCustomers_Magazines_Deliveries = Allowed
            Case "Customer Loyality" : gCustomers_Loyality = Allowed
            Case "Employee Information" : gEmployees_EmployeeInformation = Allowed
            Case "Access Rights" : gEmployees_AccessRights = Allowed
            Case "Employees Services Linking" : gEmployees_EmployeesServicesLinking = Allowed
            Case "Name Titles List" : gEmployees_NameTitlesList = Allowed
            Case "Clock In Adjustment" : gEmployees_ClockInAdjustment = Allowed
            Case "GRN" : gInventory_GRN = Allowed
            Case "Locations" : gInventory_Locations = Allowed
            Case "Stock Movement Reasons List" : gInventory_StockMovementReasonsList = Allowed
            Case "Stock Adjustment Reasons List" : gInventory_StockAdjustmentReasonsList = Allowed
            Case "Stock Movement" : gInventory_StockMovement = Allowed
            Case "Stock Conversion" : gInventory_StockConversion = Allowed
            Case "Stock Adjustment" : gInventory_StockAdjustment = Allowed
            Case "Stock In" : gInventory_StockIn = Allowed
            Case "Rooms" : gProducts_Services_Rooms = Allowed
            Case "Categories" : gProducts_Services_Categories = Allowed
            Case "Brands" : gProducts_Services_Brands = Allowed
            Case "Services" : gProducts_Services_Services = Allowed
            Case "Services and Rooms Linking" : gProducts_Services_ServicesRoomsLinking = Allowed
            Case "Suppliers" : gProducts_Services_Suppliers = Allowed
            Case "Products" : gProducts_Services_Products = Allowed
            Case "Unit Of Measure" : gProducts_Services_UnitOfMeasure = Allowed
            Case "Promotions" : gProducts_Services_Promotions = Allowed
            Case "Family Grouping" : gProducts_FamilyGrouping = Allowed
            Case "Fittings List" : gProducts_Services_Fittings = Allowed
            Case "Colors List" : gProducts_Services_Colors = Allowed
            Case "Sizes List" : gProducts_Services_Sizes = Allowed
            Case "Multi Products" : gProducts_ClothingList = Allowed
            Case "Purchase Order List" : gPurchase_PurchaseOrderList = Allowed
            Case "Invoice Entry" : gPurchase_InvoiceEntry = Allowed
            Case "Remits/Adjustments" : gPurchase_RemmitsorAdjustments = Allowed
            Case "Non Inventory Based Invoice Reasons List" : gPurchase_NonInventoryBasedReasonList = Allowed
            Case "Reports Products" : gReports_Products = Allowed
            Case "Reports Services" : gReports_Services = Allowed
            Case "Reports Employees" : gReports_Employees = Allowed
            Case "Reports Inventory" : gReports_Inventory = Allowed
            Case "Reports Suppliers" : gReports_Suppliers = Allowed
            Case "Reports Customers" : gReports_Customers = Allowed
            Case "Reports Sales" : gReports_Sales = Allowed
            Case "Summary Reports" : gReports_SummaryReports = Allowed
            Case "Reporting" : gReports_Reporting = Allowed
            Case "Sales" : gSalesModule_Sales = Allowed
            Case "Appointments" : gSalesModule_Appointments = Allowed
            Case "Petty Cash" : gSalesModule_PettyCash = Allowed
            Case "Discount Reason Lists" : gSalesModule_DiscountReasonsList = Allowed
            Case "Sales Enquiry" : gSalesModule_SalesEnquiry = Allowed
            Case "Refunds" : gSalesModule_Refunds = Allowed
            Case "Cash Drawer" : gSalesModule_CashDrawer = Allowed
            Case "End Of Day Balancing" : gSalesModule_EndOfDayBalancing = Allowed
            Case "End of Day Denominations" : gSalesModule_EndOfDayBalancingDenominations = Allowed
            Case "Discount" : gSalesModule_Discount = Allowed
            Case "Disable Viewing Current stocks" : gDisableViewingCurrentstocks = Allowed
        End Select
    End Sub

    ''' <summary>
    ''' Runs a command whose values travel as parameters, on a connection of its own.
    ''' </summary>
    Public Function ExecuteParameterised(ByVal cmd As SqlCommand) As Boolean
        Using con As New SqlConnection(sqlstr)
            con.Open()
            cmd.Connection = con
            cmd.ExecuteNonQuery()
        End Using
        Return True
    End Function

    Public Function LoadDataTableParameterised(ByVal cmd As SqlCommand) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(sqlstr)
            cmd.Connection = con
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Module
