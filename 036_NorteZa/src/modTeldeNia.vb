' Holds the application-wide state of a Windows Forms retail program in one partial module:
' references to open forms, an ADODB connection and two SqlClient connections, access flags, user
' and branch details, theme colours and assorted settings, plus startup, licensing, schema-upgrade
' and display helpers. Sub Main creates the main form, stores the customer balance query in
' gCustomer_DetailsQuery and shows the form modally, so the program runs until that form closes.
' OpenConnection needs GetAppInfo to fill Appinfo first, because the server, database and login
' are read from fixed positions in that array before Conn is opened and sqlstr is built. The
' schema helpers and SetExpiry run their SQL either on Conn directly or through helpers such as
' LoadDataTable and FetchRs. Many colour properties wrap public fields, so the same value can be
' read or written under either name.
Imports System.Reflection

Partial Module modTeldeNia

#Region "Added So that the Project Compites"


    ''' <summary>
    ''' One slot per screen. Main creates frmMain here only when the slot is Nothing. The other
    ''' slots are typed as plain Form and start as Nothing.
    ''' </summary>
    Public NewMainScreen As frmMain
    Public NewEmployeeList As Form
    Public NewCompanyInfo As Form
    Public NewProductCastegoriesLevel1List As Form
    Public NewProductCastegoriesLevel2List As Form
    Public NewServicesList As Form
    Public NewProductsList As Form
    Public NewProductCastegoriesLevel3List As Form
    Public NewClothingProductsList As Form
    Public NewDeletedProductsList As Form
    Public NewSuppliersList As Form
    Public NewUnitOfMeasureList As Form
    Public NewSalesScreen As Form
    Public NewFamilyGroupList As Form
    Public NewPurchaseOrderList As Form
    Public NewGRNList As Form

    Public NewLocationsList As Form
    Public NewStockMovementList As Form
    Public NewStockConversionList As Form
    Public NewStockAdjustment As Form
    Public NewTillSettings As Form
    Public NewPromotionsList As Form
    Public NewCustomerTypeList As Form
    Public NewCustomerComplimentList As Form
    Public NewCustomerList As Form
    Public NewPurchaseInvList As Form
    Public NewAppointment As Form
    Public NewBookingScreen As Form
    Public NewCashDrawer As Form
    Public NewEndOftheDay As Form
    Public NewStockInList As Form
    Public NewSubCategoriesList As Form
    Public NewDeletedBarCodes As Form
    Public NewStockRequestLists As Form
    Public NewgrnreturnList As Form
    Public NewBranchRequestEntry As Form

    Public NewProductGroupList As Form
#End Region
#Region "Obsatia Retail"
    Public EditingAppointmentID As Integer
    ''' <summary>
    ''' Created when the module is first used but not opened. OpenConnection opens it, and
    ''' CheckandAddDatabaseColumninView runs its commands on it directly.
    ''' </summary>
    Public Conn As New ADODB.Connection
    ''' <summary>
    ''' Shared message texts, so screens that use them show the same wording for close, delete and
    ''' save confirmations.
    ''' </summary>
    Public CloseText As String = "Are you sure you want to close?"
    Public DeleteRecordText As String = "Are you sure you want to Delete the Record?"
    Public RecordAdded As String = "Record Successfully Added"
    Public RecordUpdated As String = "Record Successfully Updated"
    Public RecordDeleted As String = "Record Successfully Deleted"
    ''' <summary>
    ''' Filled by GetAppInfo. OpenConnection reads index 15 as the server, 16 as the database, 2 as
    ''' the user id and 3 as the password, so the array must have at least 17 entries before that
    ''' call.
    ''' </summary>
    Public Appinfo() As String
    Public AppTitle As String
    Public gAppointmentPaid As Boolean = True
    ''' <summary>
    ''' Declared without a type, so it is an Object and can hold either a number or a string.
    ''' </summary>
    Public gUserID
    Public gUserName As String
    Public StandardVATPercentage As Decimal
    Public gBranchCode As String
    Public gBranchName As String
    Public gBrPostCode As String
    Public gsyskeyscompanyname As String
    Public NewAppointmentMode As String

    Public gMultiCurrency As Boolean = False
 
    ''' <summary>
    ''' All of these flags start as False, so each feature reads as not granted until its flag is
    ''' assigned True.
    ''' </summary>
    Public gCompany_CompanyInfo As Boolean = False
    Public gCompany_TillSettings As Boolean = False
    Public gCompany_ExchangeRate As Boolean = False

    Public gCustomers_CustomerTypes As Boolean = False
    Public gCustomers_CustomerMedicalHistory As Boolean = False
    Public gCustomers_CustomerCompliments As Boolean = False
    Public gCustomers_CustomerComplimentLetters As Boolean = False
    Public gCustomers_CustomerRecurringDepositList As Boolean = False
    Public gCustomers_CustomerList As Boolean = False
    Public gCustomers_CustomerPayments As Boolean = False
    Public gCustomers_MagazinesList As Boolean = False
    Public gCustomers_Magazines_Link As Boolean = False
    Public gCustomers_Magazines_Deliveries As Boolean = False
    Public gCustomers_Loyality As Boolean = False

    Public gEmployees_EmployeeInformation As Boolean = False
    Public gEmployees_AccessRights As Boolean = False
    Public gEmployees_EmployeesServicesLinking As Boolean = False
    Public gEmployees_NameTitlesList As Boolean = False
    Public gEmployees_ClockInAdjustment As Boolean = False
    Public gHasSwipeFeature As Boolean = False

    Public gInventory_GRN As Boolean = False
    Public gInventory_Locations As Boolean = False
    Public gInventory_StockMovementReasonsList As Boolean = False
    Public gInventory_StockAdjustmentReasonsList As Boolean = False
    Public gInventory_StockMovement As Boolean = False
    Public gInventory_StockConversion As Boolean = False
    Public gInventory_StockAdjustment As Boolean = False
    Public gInventory_StockIn As Boolean = False

    Public gProducts_Services_Rooms As Boolean = False
    Public gProducts_Services_Categories As Boolean = False
    Public gProducts_Services_Brands As Boolean = False
    Public gProducts_Services_Services As Boolean = False
    Public gProducts_Services_ServicesRoomsLinking As Boolean = False
    Public gProducts_Services_Suppliers As Boolean = False
    Public gProducts_Services_Products As Boolean = False
    Public gProducts_Services_UnitOfMeasure As Boolean = False
    Public gProducts_Services_Promotions As Boolean = False
    Public gProducts_FamilyGrouping As Boolean = False
    Public gProducts_Services_Fittings As Boolean = False
    Public gProducts_Services_Colors As Boolean = False
    Public gProducts_Services_Sizes As Boolean = False
    Public gProducts_ClothingList As Boolean = False

    Public gPurchase_PurchaseOrderList As Boolean = False
    Public gPurchase_InvoiceEntry As Boolean = False
    Public gPurchase_RemmitsorAdjustments As Boolean = False
    Public gPurchase_NonInventoryBasedReasonList As Boolean = False

    Public gReports_Products As Boolean = False
    Public gReports_Services As Boolean = False
    Public gReports_Employees As Boolean = False
    Public gReports_Inventory As Boolean = False
    Public gReports_Suppliers As Boolean = False
    Public gReports_Customers As Boolean = False
    Public gReports_Sales As Boolean = False
    Public gReports_SummaryReports As Boolean = False
    Public gReports_Reporting As Boolean = False

    Public gSalesModule_Sales As Boolean = False
    Public gSalesModule_Appointments As Boolean = False
    Public gSalesModule_PettyCash As Boolean = False
    Public gSalesModule_DiscountReasonsList As Boolean = False
    Public gSalesModule_SalesEnquiry As Boolean = False
    Public gSalesModule_Refunds As Boolean = False
    Public gSalesModule_CashDrawer As Boolean = False
    Public gSalesModule_EndOfDayBalancing As Boolean = False
    Public gSalesModule_EndOfDayBalancingDenominations As Boolean = False
    Public gSalesModule_Discount As Boolean = False
    Public gCheckForDuplicateDescription As Boolean = False
    Public gDisableViewingCurrentstocks As Boolean = False
    Public gAccessRights_Command As String = "You do not have sufficient Privileges to access this screen,Please contact the Manager"
    ''' <summary>
    ''' Both are created with no connection string, so ConnectionString must be set before Open is
    ''' called on either one.
    ''' </summary>
    Public conn_sql As New SqlClient.SqlConnection
    Public conn_sql1 As New SqlClient.SqlConnection

#End Region

    Public gAppointmentSubDtlID As Long
    Public gAppointmentSubDtlID_Status As String
    Public gSalesCentralCode As String
    Public gSalesProductCode As String
    Public gSalesDescription As String
    Public gSalesQty As String
    Public gDeliveryQty As String
    Public gDeliveryPhoneNumber As String
    Public lAppType As String
    Public gReceiptPaperSize As String
    ''' <summary>
    ''' Set in Main to a SELECT over Customers whose text ends with a space after the table name, so
    ''' a WHERE or ORDER BY clause can be appended directly.
    ''' </summary>
    Public gCustomer_DetailsQuery As String

#Region "Display Product List With Or Without Prices"
    Public gPaypoint As Boolean = False
    Public gPayzone As Boolean = False
    Private _ChipandPinActivated As Boolean = False
    Private _IsMultiCurrency As Boolean = False
    Private _EnableMiscCommission As Boolean = False
    Private _HasBestOne As Boolean = False
    Private _ShowPricesinProductsList As Boolean
    Private readfromsecondrow As Boolean = False
#End Region

#Region "System Expiry Days"
    Public SoftwareExpiryDate As DateTime

#End Region
#Region "EXPENSIVE OR CHEAP"
    Private _ExpensiveorCheapOption As String
    Private _SystemUniqueID As String

    ''' <summary>
    ''' Holds the hardware fingerprint produced by GetSystemID, and stays Nothing until that call
    ''' succeeds.
    ''' </summary>
    Public Property SystemUniqueID() As String
        Get
            Return _SystemUniqueID
        End Get
        Set(ByVal Value As String)
            _SystemUniqueID = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds a machine fingerprint by joining the processor id, the C drive volume serial, the
    ''' motherboard id and the MAC address in that order. The joined text is hashed with getMD5Hash,
    ''' upper-cased and stored in SystemUniqueID, while the function itself returns Nothing. Any
    ''' exception is swallowed, which leaves SystemUniqueID as it was. Changing the order or the set
    ''' of parts changes the fingerprint.
    ''' </summary>
    Public Function GetSystemID() As String
        Try

            Dim oPcComputerInfo As New clsComputerInfo
            Dim ProcessorId As String = oPcComputerInfo.GetProcessorId()
            Dim VolumeSerial As String = oPcComputerInfo.GetVolumeSerial("C")
            Dim MotherboardSerial As String = oPcComputerInfo.GetMotherBoardID()
            Dim MacAdress As String = oPcComputerInfo.GetMACAddress()
            Dim StrID As String = UCase(oPcComputerInfo.getMD5Hash(ProcessorId & VolumeSerial & MotherboardSerial & MacAdress))
            SystemUniqueID = StrID
            Return Nothing
        Catch
        End Try
    End Function

    Public Property ExpensiveorCheapOption() As String
        Get
            Return _ExpensiveorCheapOption
        End Get
        Set(ByVal Value As String)
            _ExpensiveorCheapOption = Value
        End Set
    End Property

#End Region

#Region "Color Scheme"

    ''' <summary>
    ''' Joins the names of KnownColor members whose numeric value is above Transparent, so
    ''' Transparent and the members numbered before it are skipped. strKnownColors starts as
    ''' Nothing, which concatenates as empty, so the result begins with the separator, e.g.
    ''' "|AliceBlue|AntiqueWhite|...". Callers splitting on "|" therefore get an empty first item.
    ''' </summary>
    Public Function LoadKnownColorsString() As String
        Dim strKnownColors As String

        ' Generate names for each KnownColor based on 
        ' the KnownColor enumeration
        For Each ColorName As String In [Enum].GetNames(GetType(KnownColor))
            Dim nextColor As KnownColor = DirectCast([Enum].Parse(GetType(KnownColor), ColorName), KnownColor)
            ' Parsing each name back to its enum value lets the filter compare numbers rather than
            ' text.
            If CInt(nextColor) > CInt(KnownColor.Transparent) Then
                strKnownColors = strKnownColors & "|" & ColorName
            End If
        Next
        Return strKnownColors
    End Function
    ''' <summary>
    ''' Fills the combo box with the same names LoadKnownColorsString joins, in the order GetNames
    ''' returns them. It appends to any items already present and does not clear the list first.
    ''' </summary>
    Public Sub LoadKnownColors(ByVal cmb As ComboBox)
        ' Generate names for each KnownColor based on 
        ' the KnownColor enumeration
        For Each ColorName As String In [Enum].GetNames(GetType(KnownColor))
            Dim nextColor As KnownColor = DirectCast([Enum].Parse(GetType(KnownColor), ColorName), KnownColor)
            If CInt(nextColor) > CInt(KnownColor.Transparent) Then
                cmb.Items.Add(ColorName)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Gives the text the same colour as the background, so the control's text is drawn invisibly
    ''' against it.
    ''' </summary>
    Public Sub SetCtrlBack_ForeColorsame(ByVal ctrl As Control)
        ctrl.ForeColor = ctrl.BackColor
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal, e.g. O'Neil
    ''' becomes O''Neil. The parameter and the result are untyped Objects.
    ''' </summary>
    Public Function stripQuotes(ByVal strWords)
        Return (Replace(strWords, "'", "''"))
    End Function
    ''' <summary>
    ''' Adds a column only when INFORMATION_SCHEMA.COLUMNS has no row for that table and column
    ''' name, so repeated calls change nothing after the column exists. TableName, columnName and
    ''' DataType go into the ALTER TABLE text as given, so DataType must be a full SQL type such as
    ''' varchar(50). A false result from ExcuteQry_SqlConn_Scalar shows a message, and any exception
    ''' is swallowed.
    ''' </summary>
    Public Sub CheckandAddDatabaseColumn(ByVal TableName As String, ByVal columnName As String, ByVal DataType As String)
        Try
            ' The names are quote-escaped here because they are compared as string values. The
            ' lookup filters on table and column name only, not on schema.
            Dim dtColCheck As DataTable = LoadDataTable("SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = '" & Replace(TableName, "'", "''") & "' AND  COLUMN_NAME = '" & Replace(columnName, "'", "''") & "'")
            If dtColCheck.Rows.Count = 0 Then
                'add column
                If Not ExcuteQry_SqlConn_Scalar("Alter Table " & TableName & " add " & columnName & " " & DataType) Then
                    MsgBox("Error in adding the column " & columnName & " to " & TableName, MsgBoxStyle.Information, AppTitle)
                End If
            End If
            dtColCheck.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Public backing fields for the theme settings. Most have a property below that reads and
    ''' writes the same field, so both names share one value.
    ''' </summary>
    Public _strTitle_bgHeader As String
    Public _strTitle_frHeader As String
    Public _strText As String
    Public _strTextName As String
    Public _strBtnbackcolor As String
    Public _strbtnForecolor As String
    Public _strbtnfont As String
    Public _strfrmcolor As String
    Public _strFrmForecolr As String
    Public _strtxtBgclr As String
    Public _strbgforeclr As String
    Public _strlblbg As String
    Public _strlblfore As String
    Public _grdbg As String
    Public _grdFore As String
    Public _strGrdbgeven As String
    Public _strgrdFreven As String
    Public _strgrdbgodd As String
    Public _strgrdfrodd As String
    Public _strgrdbghigh As String
    Public _strgrdfrhigh As String
    Public _strTabColor As String
    Public _strtabForecolor As String
    Private _ButtonFontName As String
    Private _strgrdEmptyAreaBackColor As String
    Private _ButtonFontsize As Integer
    Private _strpnlcolor As String
    Private _ScreenResolution As Decimal
    Public _strMenubtncolor As String
    Public _strMenubtncolorFore As String
    Private dt_ColorScheme_Control As DataTable

    Public Property strTitle_bgHeader() As String
        Get
            Return _strTitle_bgHeader
        End Get
        Set(ByVal Value As String)
            _strTitle_bgHeader = Value
        End Set
    End Property
    Public Property strTitle_frHeader() As String
        Get
            Return _strTitle_frHeader
        End Get
        Set(ByVal Value As String)
            _strTitle_frHeader = Value
        End Set
    End Property

    Public Property strBtnbackcolor() As String
        Get
            Return _strBtnbackcolor
        End Get
        Set(ByVal Value As String)
            _strBtnbackcolor = Value
        End Set
    End Property
    Public Property strbtnForecolor() As String
        Get
            Return _strbtnForecolor
        End Get
        Set(ByVal Value As String)
            _strbtnForecolor = Value
        End Set
    End Property
    Public Property strbtnfont() As String
        Get
            Return _strbtnfont
        End Get
        Set(ByVal Value As String)
            _strbtnfont = Value
        End Set
    End Property
    Public Property strfrmcolor() As String
        Get
            Return _strfrmcolor
        End Get
        Set(ByVal Value As String)
            _strfrmcolor = Value
        End Set
    End Property
    Public Property strFrmForecolr() As String
        Get
            Return _strFrmForecolr
        End Get
        Set(ByVal Value As String)
            _strFrmForecolr = Value
        End Set
    End Property
    Public Property strtxtBgclr() As String
        Get
            Return _strtxtBgclr
        End Get
        Set(ByVal Value As String)
            _strtxtBgclr = Value
        End Set
    End Property

    Public Property strbgforeclr() As String
        Get
            Return _strbgforeclr
        End Get
        Set(ByVal Value As String)
            _strbgforeclr = Value
        End Set
    End Property
    Public Property strlblbg() As String
        Get
            Return _strlblbg
        End Get
        Set(ByVal Value As String)
            _strlblbg = Value
        End Set
    End Property
    Public Property strlblfore() As String
        Get
            Return _strlblfore
        End Get
        Set(ByVal Value As String)
            _strlblfore = Value
        End Set
    End Property
    Public Property grdbg() As String
        Get
            Return _grdbg
        End Get
        Set(ByVal Value As String)
            _grdbg = Value
        End Set
    End Property

    Public Property grdFore() As String
        Get
            Return _grdFore
        End Get
        Set(ByVal Value As String)
            _grdFore = Value
        End Set
    End Property
    Public Property strGrdbgeven() As String
        Get
            Return _strGrdbgeven
        End Get
        Set(ByVal Value As String)
            _strGrdbgeven = Value
        End Set
    End Property
    Public Property strgrdFreven() As String
        Get
            Return _strgrdFreven
        End Get
        Set(ByVal Value As String)
            _strgrdFreven = Value
        End Set
    End Property
    Public Property strgrdbgodd() As String
        Get
            Return _strgrdbgodd
        End Get
        Set(ByVal Value As String)
            _strgrdbgodd = Value
        End Set
    End Property
    Public Property strgrdfrodd() As String
        Get
            Return _strgrdfrodd
        End Get
        Set(ByVal Value As String)
            _strgrdfrodd = Value
        End Set
    End Property
    Public Property strgrdbghigh() As String
        Get
            Return _strgrdbghigh
        End Get
        Set(ByVal Value As String)
            _strgrdbghigh = Value
        End Set
    End Property
    Public Property strgrdfrhigh() As String
        Get
            Return _strgrdfrhigh
        End Get
        Set(ByVal Value As String)
            _strgrdfrhigh = Value
        End Set
    End Property
    Public Property strTabColor() As String
        Get
            Return _strTabColor
        End Get
        Set(ByVal Value As String)
            _strTabColor = Value
        End Set
    End Property

    Public Property strtabForecolor() As String
        Get
            Return _strtabForecolor
        End Get
        Set(ByVal Value As String)
            _strtabForecolor = Value
        End Set
    End Property

    Public Property strTextName() As String
        Get
            Return _strTextName
        End Get
        Set(ByVal Value As String)
            _strTextName = Value
        End Set
    End Property

    Public Property strText() As String
        Get
            Return _strText
        End Get
        Set(ByVal Value As String)
            _strText = Value
        End Set
    End Property

    Public Property ButtonFontName() As String
        Get
            Return _ButtonFontName

        End Get
        Set(ByVal Value As String)
            _ButtonFontName = Value
        End Set
    End Property

    Public Property strgrdEmptyAreaBackColor() As String
        Get
            Return _strgrdEmptyAreaBackColor

        End Get
        Set(ByVal Value As String)
            _strgrdEmptyAreaBackColor = Value
        End Set
    End Property

    Public Property ButtonFontsize() As Integer
        Get
            Return _ButtonFontsize

        End Get
        Set(ByVal Value As Integer)
            _ButtonFontsize = Value
        End Set
    End Property
    Public Property strpnlcolor() As String
        Get
            Return _strpnlcolor
        End Get
        Set(ByVal Value As String)
            _strpnlcolor = Value
        End Set
    End Property 'color for panel backcolor
    Public Property ScreenResolution() As Decimal
        Get
            Return _ScreenResolution

        End Get
        Set(ByVal Value As Decimal)
            _ScreenResolution = Value
        End Set
    End Property
    Public Property strMenubtncolor() As String
        Get
            Return _strMenubtncolor
        End Get
        Set(ByVal Value As String)
            _strMenubtncolor = Value
        End Set
    End Property
    Public Property strMenubtncolorFore() As String
        Get
            Return _strMenubtncolorFore
        End Get
        Set(ByVal Value As String)
            _strMenubtncolorFore = Value
        End Set
    End Property
    ''' <summary>
    ''' Makes sure a view exposes columnName. sp_columns lists the view's columns and the names are
    ''' compared case-insensitively, so Qty matches QTY. When the column is missing, the view is
    ''' dropped and qry is run, so qry should create the view again. When the column is present,
    ''' nothing is executed.
    ''' </summary>
    Public Sub CheckandAddDatabaseColumninView(ByVal TableName As String, ByVal columnName As String, ByVal qry As String)
        Try
            Dim rs As New ADODB.Recordset
            ' sp_columns returns no rows for a name that does not exist. The check then finds
            ' nothing, the DROP is skipped, and qry is run.
            Rs = conn.Execute("Sp_Columns " & TableName)
            Dim columncheck As Boolean = False
            Dim viewExists As Boolean = Not Rs.EOF
            If Not Rs.EOF Then
                ' The loop stops at the first matching name; otherwise it walks every returned
                ' column row until EOF.
                While Not Rs.EOF
                    'check column
                    If UCase(Rs.Fields("Column_Name").Value) = UCase(columnName) Then
                        columncheck = True
                        Exit While
                    Else
                        Rs.MoveNext()
                    End If
                End While
            End If

            Rs.Close()
            Rs = Nothing
            If columncheck = False Then

                ' If the drop succeeds and qry fails, the view stays dropped. Every error here is
                ' passed on to the caller.
                If viewExists Then Conn.Execute("dROP View " & TableName)

                Conn.Execute(qry)

            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    'function for changing specific control's back/fore color

    Public Sub prcSetColours(ByVal frm As System.Windows.Forms.Form)
        'prc for setting form and control's backcolor(i.e,bgcolor)and frcolor(i.e.,forecolor).

        ModColorSchemes.SetFormColors(frm)

    End Sub
#End Region

#Region "shortcut key alphabet/numeric key"
    ''' <summary>
    ''' Formats text for a 20-character line. The part from the Chr(156) marker to the end is kept
    ''' whole and right-aligned, and the part before it is cut or padded with spaces to fill the
    ''' rest. Example: "Milk" plus the marker plus "1.50" has length 9 with a 5-character tail, so
    ''' the result is "Milk", 11 spaces and the tail, 20 in all. Text with no marker is returned
    ''' unchanged, even past 20 characters.
    ''' </summary>
    Public Function GetLineDisplayText(ByVal str As String) As String
        Try
            Dim strpos As Integer = InStr(str, Chr(156), CompareMethod.Binary)
            If strpos > 0 Then
                Dim strlen As Integer = Len(Mid(str, strpos, Len(str)))
                'value length-string length
                Dim strstr As String = Mid(str, 1, strpos - 1)
                'value
                If Len(str) > 20 Then
                    GetLineDisplayText = Mid(strstr, 1, 20 - strlen) & Mid(str, strpos, Len(str))
                Else
                    ' Here the head is never longer than 20 minus the tail, so Mid keeps it whole
                    ' and the spaces make up the difference to 20 characters.
                    GetLineDisplayText = Mid(strstr, 1, 20 - strlen) & Space(20 - Len(str)) & Mid(str, strpos, Len(str))
                End If
            Else
                GetLineDisplayText = str
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function
    ''' <summary>
    ''' Stored as a string rather than a Boolean, so callers compare its text.
    ''' </summary>
    Private _IsHO As String
    Public Property ISHO() As String
        Get
            Return _IsHO
        End Get
        Set(ByVal Value As String)
            _IsHO = Value
        End Set
    End Property
    Private _HasStockRequestsPickup As String
    Public Property HasStockRequestsPickup() As String
        Get
            Return _HasStockRequestsPickup
        End Get
        Set(ByVal Value As String)
            _HasStockRequestsPickup = Value
        End Set
    End Property


#End Region


    ''' <summary>
    ''' Starts the program: creates the main form unless one exists, puts it at the top-left of the
    ''' screen, stores the customer details query and shows the form modally, so Main returns only
    ''' once that form closes. STAThread gives the UI thread the single-threaded apartment Windows
    ''' Forms needs for dialogs and the clipboard.
    ''' </summary>
    <STAThread()>
    Sub Main()

        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
        NewMainScreen.Left = 0
        NewMainScreen.Top = 0
        ' SalesDueAmount, ServicesDueAmount and RefundAmt each sum the unpaid part of a customer's
        ' rows, and isNull makes them 0 when there are none. Appointments whose SalesID is set and
        ' non-zero are left out of ServicesDueAmount.
        gCustomer_DetailsQuery = "Select CompanyName,Customers.Customer_Title,Customer_FirstName,Customer_LastName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where  Cust_Id=Customer_AcNo) as SalesDueAmount,(Select isNull(Sum(TotalAmount-ActuallyPaidExcludingCredit),0) from Appointments_Master where  CustomerAccNo=Customer_AcNo  and (SalesID is Null or SalesID=0)) as ServicesDueAmount,(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where  CustomerID=Customer_AcNo) as RefundAmt,DoNotDisplayOnReceipt,(Select Flat_Discount from Customer_Types where Customer_TypeId=Customers.Customer_Type) as FlatDiscountPercentage from Customers "

        NewMainScreen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads settings through GetAppInfo, opens Conn with the SQL Server ODBC driver, builds the
    ''' matching sqlstr and then calls GetAppType. Any exception shows its message and ends the sub,
    ''' so a failed Open leaves sqlstr unchanged and GetAppType uncalled.
    ''' </summary>
    Public Sub OpenConnection()

        Try
            GetAppInfo()
            ' ADODB counts these timeouts in seconds: 6 to connect, 60 for a command.
            Conn.ConnectionTimeout = 6
            Conn.Open("Driver={SQL Server};Server=" & Appinfo(15) & ";Database=" & Appinfo(16) _
                      & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3))
            Conn.CommandTimeout = 60
            ' Same server, database and login as Conn, written without the ODBC Driver key.
            sqlstr = "server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3)
            GetAppType()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless an evaluation check fails. With no row in ExpiryDateSettings nothing is
    ''' checked and True is returned, and only the first row is read. A run is refused when the
    ''' clock is earlier than the stored WorkedDate or more than seven days past it. Otherwise
    ''' WorkedDate is set to now and saved, so the seven days count from the last accepted run.
    ''' Example: with a stamp of 10:00 on day 0, a start at 09:00 on day 7 passes and moves the
    ''' stamp there, while 11:00 on day 7 is refused.
    ''' </summary>
    Public Function SetExpiry() As Boolean
        SetExpiry = True
        Dim rsIEvents As New ADODB.Recordset
        rsIEvents = FetchRs("Select * from ExpiryDateSettings")
        If Not rsIEvents.EOF Then
            ' A current time earlier than the stored stamp, as when the clock is set back, is
            ' refused too.
            If Date.Now < CDate(rsIEvents.Fields("WorkedDate").Value) Then
                MsgBox("Your Evaluation Period has Expired, Please contact retailvendor.example on 01632 960000 to Purchase the Full Version of Obsatia Retail.Copyrights Reserved 2002-2004", MsgBoxStyle.Information, AppTitle)
                SetExpiry = False
                Exit Function
            End If
            If Date.Now > DateAdd(DateInterval.Day, 7, CDate(rsIEvents.Fields("WorkedDate").Value)) Then
                MsgBox("Your Evaluation Period has Expired, Please contact retailvendor.example on 01632 960000 to Purchase the Full Version of Obsatia Retail.Copyrights Reserved 2002-2004", MsgBoxStyle.Information, AppTitle)
                SetExpiry = False
                Exit Function
            End If

            ' Writing the current time back is what slides the seven-day window forward. Without
            ' Update, the stamp would keep its old value.
            rsIEvents.Fields("WorkedDate").Value = Date.Now

            rsIEvents.Update()
        End If
        rsIEvents.Close()

    End Function

#Region "cashncarry"

    Private _ShowPayOutButton As Boolean
    Private _DisplaysupplierNumberofitems As Boolean
    Private _ForeignLang As Boolean
    Private _CurrencySymbol As String
    Private _EnableDhs As Boolean
    Private _DisableCashRegister As Boolean
    Private _TransId As String
    Private _PrintReceiptTo As String
    Private _ProductsQuickEntryonAdmin As Boolean
    Private _BrandsConcession As Boolean
    Private _HasResilience As Boolean
    Private _DisplayMarkuponProductScreen As String
    Private _HasQuickMenus As String
    ''' <summary>
    ''' Declared without New, so it is Nothing until a DataTable is assigned to it.
    ''' </summary>
    Public dteposPrinters As DataTable
#End Region

    ''' <summary>
    ''' Private, so only code inside modTeldeNia can read these connection details.
    ''' </summary>
    Private _dbUserName As String
    Private _dbPwd As String
    Private _dbserverName As String
    Private _dbDatabase As String

    Public BiometricLoginID As String


#Region "MultiLanguage"
    ''' <summary>
    ''' Declared without New, so it is Nothing until a DataTable is assigned to it.
    ''' </summary>
    Public DTMULTLANGCTRLS As DataTable
#End Region

End Module
