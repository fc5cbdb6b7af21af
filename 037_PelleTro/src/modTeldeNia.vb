' Shared state and helpers for a till application: module-level connections, permission flags,
' settings held in private fields and properties, and references to open forms. Both connection
' helpers build their connection strings from Appinfo entries 15, 16, 2 and 3, so Appinfo must be
' filled before either runs. ExpiryModule and SetExpiry decide whether the application may keep
' running, and ExpiryModule closes it when it may not. AddColumns and ModifyDBcolumns adjust the
' database schema in place, and the weighing-scale helpers stop and start an external reader
' program.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Data.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Imports System.Security
Imports System.ServiceModel
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Module modTeldeNia
#Region "API Procedures"

    ''' <summary>
    ''' Imported from winmm.dll. The SND_ constants below are the flag values for dwFlags.
    ''' </summary>
    Private Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As Long, ByVal dwFlags As Long) As Long

    ''' <summary>
    ''' Flags are combined with Or, so SND_FILENAME Or SND_ASYNC gives &amp;H20001.
    ''' </summary>
    Private Const SND_APPLICATION = &H80
    Private Const SND_ALIAS = &H10000
    Private Const SND_ALIAS_ID = &H110000
    Private Const SND_ASYNC = &H1
    Private Const SND_FILENAME = &H20000
    Private Const SND_LOOP = &H8
    Private Const SND_MEMORY = &H4
    Private Const SND_NODEFAULT = &H2
    Private Const SND_NOWAIT = &H2000
    Private Const SND_PURGE = &H40
    Private Const SND_RESOURCE = &H40004
    Private Const SND_SYNC = &H0

#End Region

#Region "Variables and Declarations"
    Public gHasSwipeFeature As Boolean = False
    ''' <summary>
    ''' Open_SqlConnection1 swaps in a new SqlConnection whenever this one is closed, so a reference
    ''' copied out earlier can point at the old, closed object.
    ''' </summary>
    Public conn_sql As New SqlConnection
    Public SoftwareExpiryDate As Date
    ''' <summary>
    ''' ExpiryModule runs statements on this connection directly, so OpenConnection1 must have
    ''' opened it first. OpenConnection1 may also replace the object.
    ''' </summary>
    Public Conn As New ADODB.Connection
    Public CloseText As String = "Are you sure you want to close?"
    Public DeleteRecordText As String = "Are you sure you want to Delete the Record?"
    Public RecordAdded As String = "Record Successfully Added"
    Public RecordUpdated As String = "Record Successfully Updated"
    Public RecordDeleted As String = "Record Successfully Deleted"
    Public _IsMultiCurrency As Boolean = False
    Public dtSecondMonitorData As New DataTable
    Public BiometricLoginID As String = ""
    Private _PrintBothReceipts As Boolean = False
    Private _DefaultPrintType As String = ""
    Private AuthCode As String = ""
    ''' <summary>
    ''' Created when the module loads. Nothing here connects it.
    ''' </summary>
    Public clientSocket1 As New System.Net.Sockets.TcpClient()
    Private _Commidea_Chipandpinconnected As Boolean = False
    Public conn_otherdb As New ADODB.Connection
    Private _ChipandPinActivated As Boolean = False
    Private _DoNotDisplayEOD As Boolean = False
    Private _Paypoint As Boolean = False
    Private _PayZone As Boolean = False
    Public ScreenType1 As String = ""

    Public EditingAppointmentID As Integer
    Public Appinfo() As String
    Public AppTitle As String
    ''' <summary>
    ''' Declared as Object. ExpiryModule compares it with "" and sets it to "" to force the
    ''' application to exit.
    ''' </summary>
    Public gUserID As Object
    Public gUserName As String
    Public StandardVATPercentage As Decimal
    Public Removeswipecharacters As Boolean
    Public SecondMonitor_Total As String
    Public SecondMonitor_HeaderText As String
    Public dtMiscVAT As DataTable
    Public dtMiscNonVAT As DataTable
    Private _SystemUniqueID As String
    Public NewAppointmentMode As String
    Public gSalesCentralCode As String
    Public gSalesProductCode As String
    Public gSalesDescription As String
    Public gSalesQty As String
    Public gDeliveryQty As String
    Public gDeliveryPhoneNumber As String
    Public gAppointmentSubDtlID As Long
    Public gAppointmentSubDtlID_Status As String
    Public gAppointmentSubDtl_ServedBy As String
    Public gCustomer_DetailsQuery As String
    Public gLastTransactionId As Decimal
    Public gHasWeight As String
    Public gReceiptText As String
    Public gCashDrawerBrandName As String
    Public gCashDrawerPort As String
    Public gbranchname As String
    Public gWeighingcodeCharacters As Short
    Private _PopUpMsgonScreen As Boolean
    Private _Secs_toDisplayPopUp As Short
    Private _ScanfromPaymentConfirmation As Boolean
    Private _ShowPayOutButton As Boolean
    Private _ScreenResolution As Decimal
    Private _DisplaysupplierNumberofitems As Boolean
    Private _EnableDhs As Boolean
    Private _DisableCashRegister As Boolean
    Private _HotKeysByBrand As Boolean
    Private _OpticalCustomer As Boolean
    Private _ProductsButtonsize As String
    Private _AutoPickWt As Boolean
    Private _ApplyNewSize As Boolean
    Private _showStockonSalesScreen As Boolean
    Private _BrandsConcession As Boolean
    Private _AddProductsFromRefundScreen As Boolean
    Private _OpenCashDrawerForCashOnly As Boolean
    Private _HasResilience As Boolean
    Private _AddNewLineforSameItem As Boolean
    Private _PaymentGateway As String
    Private _TerminalIP As String
    Private _ISVX510 As String
    Private _CommideaAccountID As String
    Private _ASKCONFIRMATIONATCASH As String
    Private _HideWeightButtononSales As String
    Private _DonotcalculateweightforEmbeddedbarcodes As String
    Private _A4ReceiptWithCurrentOS As String
    Private _BarcodeasProductonQuickEntry As String
    Private _ScreenResolutionwidth As Decimal
    Private _ScreenResolutionheight As Decimal
    Private _gBranchID As Integer
    Private _2EODRECEIPTS As String
    ''' <summary>
    ''' A value of zero or less turns off the matching limit in Checkfor_HALO_QtyPrice.
    ''' </summary>
    Public MaxPriceVal As Integer
    Public MaxQtyVal As Integer
    Public dteposPrinters As DataTable
    Public DTMULTLANGCTRLS As DataTable
    Private _StandardVATPERENTAGE As Decimal
    Private _cmdpound50 As String
    Private _cmdpound5 As String
    Private _cmdpound10 As String
    Private _cmdpound20 As String
    Private _CurrencySymbol As String
    Private _TransId As String
    Private _PrintReceiptTo As String
    Private _HasStop As Boolean
    Private _StopType As String
    Private _StopDate As Date
    Private _StopNotes As String
    Private _StopBalance As Decimal
    Private _SOFTWAREVERSION As String
    Private _CurrentlyUnderUse_LoyaltyPoints As Integer
    Private _HASINVOICEEMAIL As String
    Private _InvEmailaddr As String

    Public gsalesModule_DisableXReading As Boolean = False
    Public gDisableViewingCurrentstocks As Boolean = False
    Public gSalesModule_NoSale As Boolean = False
    Public gReports_Sales As Boolean = False
    Public gAddProductFromSalesScreen As Boolean = False
    Public gOnlyPaneer As Boolean = False
    Public gAppointmentPaid As Boolean = True
    Public gLogOutAfterTransaction As Boolean = False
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
    Public gSalesModule_AddMiscellaneous As Boolean = False
    Public gProducts_Products As Boolean = False
    Public gCompany_TillSettings As Boolean = False
    Public gHasScaleWeight As String = ""
    Public gCustomers_CustomerList As Boolean = False
    Public gCustomers_CustomerPayments As Boolean = False
    Public InvisibleSales As Boolean = False
    Public gHasTables As Boolean = False
    Public gAccessRights_Command As String = "You do not have sufficient Privileges to access this screen,Please contact the Manager"

    ''' <summary>
    ''' Filled by GetSystemID with the uppercase hash of the machine's hardware identifiers.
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
    ''' Builds a machine fingerprint and stores it in SystemUniqueID. Any failure, such as a
    ''' hardware query that throws, is swallowed and leaves the earlier value in place.
    ''' </summary>
    Function GetSystemID() As String
        Try


            Dim MyCI As New clsComputerInfo
            Dim strProcID As String = MyCI.GetProcessorId()
            Dim strHDDSerial As String = MyCI.GetVolumeSerial("C")
            Dim strMBID As String = MyCI.GetMotherBoardID()
            Dim strMacAddress As String = MyCI.GetMACAddress

            ' The four parts are joined in this fixed order before hashing. Changing the order, or
            ' replacing the disk or network card, gives a different ID.
            Dim strMD5 As String = UCase(MyCI.getMD5Hash(strProcID & strHDDSerial & strMBID & strMacAddress))

            SystemUniqueID = strMD5

        Catch
        End Try
    End Function

#End Region

#Region "New Forms"
    ''' <summary>
    ''' Held at module level so that other code can reach the single open instance of each screen.
    ''' </summary>
    Public NewMainScreen As frmMain

    Public NewEmployeeList As Form
    Public NewSubCategoriesList As Form
    Public NewProductCastegoriesLevel1List As Form
    Public NewProductCastegoriesLevel2List As Form
    Public NewServicesList As Form
    Public NewProductsList As Form
    Public NewSuppliersList As Form
    Public NewUnitOfMeasureList As Form
    Public NewSalesScreen As Form
    Public NewPurchaseOrderList As Form
    Public NewGRNList As Form
    Public NewLocationsList As Form
    Public NewStockMovementList As Form
    Public NewStockConversionList As Form
    Public NewStockAdjustment As Form
    Public NewTillSettings As Form
    Public NewSecondMonitor As Form
    Public NewPromotionsList As Form
    Public NewCustomerTypeList As Form
    Public NewCustomerComplimentList As Form
    Public NewCustomerList As Form
    Public NewPurchaseInvList As Form
    Public NewAppointment As Form
    Public NewBookingScreen As Form
    Public NewCashDrawer As Form
    Public NewEndOftheDay As Form
#End Region

    ''' <summary>
    ''' Returns True when the value breaks a configured limit, after telling the user. Example:
    ''' MaxQtyVal = 10 with "Qty" and 12 shows the dialog and returns True, while 10 returns False
    ''' because the test is strictly greater. The qtyorprice match is case-sensitive, so any other
    ''' string returns False.
    ''' </summary>
    Public Function Checkfor_HALO_QtyPrice(ByVal val1 As Decimal, ByVal qtyorprice As String) As Boolean
        Checkfor_HALO_QtyPrice = False
        If MaxQtyVal > 0 And qtyorprice = "Qty" Then
            If val1 > MaxQtyVal Then
                DialogScreen("Qty is restricted to " & MaxQtyVal)
                Checkfor_HALO_QtyPrice = True
                Exit Function
            End If
        End If
        If MaxPriceVal > 0 And qtyorprice = "Price" Then
            If val1 > MaxPriceVal Then
                DialogScreen("Price is restricted to " & MaxPriceVal)
                Checkfor_HALO_QtyPrice = True
            Else
            End If
        Else
        End If


    End Function

#Region "BoofFix"

    Private _ReceiptPaperSize As String

    Public Property ReceiptPaperSize() As String
        Get
            Return _ReceiptPaperSize
        End Get
        Set(ByVal Value As String)
            _ReceiptPaperSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new bitmap and leaves the source image unchanged. The caller owns the result and
    ''' should dispose it.
    ''' </summary>
    Public Function ResizeImage(ByVal image As System.Drawing.Image, ByVal size As Size, Optional ByVal preserveAspectRatio As Boolean = True) As System.Drawing.Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        ' With aspect preserved, the image is scaled by the smaller of the two ratios so it fits
        ' inside the box. Example: 800x600 into 200x200 gives ratios 0.25 and 0.333, picks 0.25
        ' and produces 200x150.
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
            Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
            ' IIf evaluates both branches and returns Object, hence the CSng conversion.
            Dim percent As Single = CSng(IIf(percentHeight < percentWidth, percentHeight, percentWidth))
            ' Each computed side must round to at least 1, because Bitmap rejects a zero size.
            ' Example: 1000x10 into 50x50 scales by 0.05, and CInt(0.5) rounds the height to 0.
            newWidth = CInt(originalWidth * percent)
            newHeight = CInt(originalHeight * percent)
        Else
            newWidth = size.Width
            newHeight = size.Height
        End If
        Dim newImage As System.Drawing.Image = New System.Drawing.Bitmap(newWidth, newHeight)
        Dim graphicsHandle As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(newImage)
        graphicsHandle.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        ' The Graphics object is released before the bitmap is returned, so it no longer holds the
        ' bitmap.
        graphicsHandle.Dispose()
        Return newImage
    End Function


#End Region

    Private _AskForCustomerDetailsAtTill As String

    Public Property AskForCustomerDetailsAtTill() As String
        Get
            Return _AskForCustomerDetailsAtTill
        End Get
        Set(ByVal Value As String)
            _AskForCustomerDetailsAtTill = Value
        End Set
    End Property

    ''' <summary>
    ''' The field is Public as well as the property, so both routes read and write the same value.
    ''' </summary>
    Public _GCommidealoginid As String

    Public Property GCommidealoginid() As String
        Get
            Return _GCommidealoginid
        End Get
        Set(ByVal Value As String)
            _GCommidealoginid = Value
        End Set
    End Property

    Public _GCommideaPinid As String

    Public Property GCommideapinid() As String
        Get
            Return _GCommideaPinid
        End Get
        Set(ByVal Value As String)
            _GCommideaPinid = Value
        End Set
    End Property

    Private _CheckCostOnSalesScreen As String

    Public Property CheckCostOnSalesScreen() As String
        Get
            Return _CheckCostOnSalesScreen
        End Get
        Set(ByVal Value As String)
            _CheckCostOnSalesScreen = Value
        End Set
    End Property

    Private _AddCustomerFromTill As String

    Public Property AddCustomerFromTill() As String
        Get
            Return _AddCustomerFromTill
        End Get
        Set(ByVal Value As String)
            _AddCustomerFromTill = Value
        End Set
    End Property

    Private _DisplayCustomisedSalesReceipt As String

    Public Property DisplayCustomisedSalesReceipt() As String
        Get
            Return _DisplayCustomisedSalesReceipt
        End Get
        Set(ByVal Value As String)
            _DisplayCustomisedSalesReceipt = Value
        End Set
    End Property

    Private _gBranchCode As String

    Public Property gBranchCode() As String
        Get
            Return _gBranchCode
        End Get
        Set(ByVal Value As String)
            _gBranchCode = Value
        End Set
    End Property

    Private _gcashBackValue As Decimal

    Public Property gCashBackValue() As Decimal
        Get
            Return _gcashBackValue
        End Get
        Set(ByVal Value As Decimal)
            _gcashBackValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Backs the private field declared with the other variables at the top of the module.
    ''' </summary>
    Public Property Commidea_Chipandpinconnected() As Boolean
        Get
            Return _Commidea_Chipandpinconnected
        End Get
        Set(ByVal Value As Boolean)
            _Commidea_Chipandpinconnected = Value
        End Set
    End Property

    ''' <summary>
    ''' Stops any running copies of the weighing reader and starts a new one from its fixed path.
    ''' Every error is swallowed, so a missing executable fails silently.
    ''' </summary>
    Public Sub startweighingscaleapp()
        Try

            Dim proA() As Process
            Dim proB() As Process
            Dim pCycle As Process
            ' GetProcessesByName expects a name without the extension. The second lookup catches a
            ' process whose name includes ".exe".
            proA = Process.GetProcessesByName("Obsatia Weighing Reader")
            For Each pCycle In proA
                pCycle.Kill()
            Next pCycle
            proB = Process.GetProcessesByName("Obsatia Weighing Reader.exe")
            For Each pCycle In proB
                pCycle.Kill()
            Next pCycle
            Process.Start("C:\obsatiaWeighScale\Obsatia Weighing Reader.exe")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Unless AppTitle contains a particular marker, this first runs a batch file under a local
    ''' account, then kills every weighing reader process. A failure of the batch step is logged and
    ''' does not stop the kill step.
    ''' </summary>
    Public Sub CloseWeighingscaleprocess()
        Try
            ' InStr returns 0 when the marker is absent, so this branch runs for every other
            ' title.
            If InStr(AppTitle, "WOWPOS") = 0 Then


                Try
                    ' ProcessStartInfo.Password takes a SecureString, so the characters are
                    ' appended one at a time.
                    Dim pwd As New SecureString
                    For Each ch As Char In "PASSWORD_PLACEHOLDER"
                        pwd.AppendChar(ch)
                    Next

                    WriteTextLog("C:\obsatiaWeighScale\RC\FailureLog.txt", "BATCH FILE INVOKED")

                    Dim psi As New ProcessStartInfo("C:\obsatiaWeighScale\RC\DisableCOM.bat")
                    psi.WindowStyle = ProcessWindowStyle.Minimized


                    ' "." means the local machine. UseShellExecute must be False when credentials
                    ' are set, or Process.Start throws.
                    psi.Domain = "."
                    psi.UserName = "tilluser"
                    psi.Password = pwd
                    psi.UseShellExecute = False
                    Process.Start(psi)
                Catch
                    WriteTextLog("C:\obsatiaWeighScale\RC\FailureLog.txt", Err.Description)
                End Try
            End If

            Dim proA() As Process
            Dim proB() As Process
            Dim pCycle As Process
            proA = Process.GetProcessesByName("Obsatia Weighing Reader")
            For Each pCycle In proA
                pCycle.Kill()
            Next pCycle
            proB = Process.GetProcessesByName("Obsatia Weighing Reader.exe")
            For Each pCycle In proB
                pCycle.Kill()
            Next pCycle
        Catch ex As Exception

        End Try
    End Sub

    ' Delay Processing for certain number of seconds.
    Public Sub Delay(ByVal dblSecs As Double)
        ' One second expressed as a fraction of a day. Passed to AddSeconds, it adds only about
        ' 0.0000116 seconds, so the wait is essentially dblSecs.
        Const OneSec As Double = 1.0# / (60.0# * 60.0# * 24.0#)
        Dim dblWaitTil As Date
        Dim dtNow As Date = Now
        dtNow = dtNow.AddSeconds(OneSec)
        dblWaitTil = dtNow.AddSeconds(dblSecs)
        ' This is a busy wait that compares against the clock. It uses the CPU the whole time, and
        ' DoEvents lets other event handlers run in the middle of it, which can re-enter the
        ' calling code.
        Do Until Now > dblWaitTil
            Application.DoEvents() ' Allow windows messages to be processed.
        Loop
    End Sub

    ''' <summary>
    ''' A public field exposed alongside gPrintedReceipt; both refer to the same flag.
    ''' </summary>
    Public _PrintedReceipt As Boolean = False
    Public Property gPrintedReceipt() As Boolean
        Get
            Return _PrintedReceipt
        End Get
        Set(ByVal Value As Boolean)
            _PrintedReceipt = Value
        End Set
    End Property


    'Open SQL Connection
    Public Sub Open_SqlConnection1()
        ' A new connection is built only from the Closed state. An open connection, or one in any
        ' other state, is left as it is. The same string is also stored in sqlstr; its keys show
        ' Appinfo(15) is the server, 16 the database, 2 the user and 3 the password.
        If conn_sql.State = ConnectionState.Closed Then
            sqlstr = "server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3)
            conn_sql = New SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3))
            conn_sql.Open()
        End If
    End Sub

    'Close SQL Connection
    Public Sub Close_SqlConnection1()
        ' Closing a SqlConnection that is already closed does nothing.
        conn_sql.Close()
    End Sub

    ''' <summary>
    ''' Resets the stored day count to 100, then asks the expiry form. If CheckExpiry is True, the
    ''' dialog is shown and days1 stays 100. Otherwise, when 30 or fewer days remain, that count is
    ''' saved and shown. The application exits when days1 is 0 or less, when gUserID is empty, or on
    ''' any exception.
    ''' </summary>
    Public Sub ExpiryModule()

        Dim objexpirydate As New GCV2.frmExpiryCheck
        Dim days1 As Integer = 100
        ' This runs outside the Try, so a failure here reaches the caller instead of closing the
        ' application.
        Conn.Execute("Update syskeys set NoOfDaysToExpiry=100")
        Try
            If objexpirydate.CheckExpiry() Then
                objexpirydate.ShowDialog()

            Else
                ' Example: ExpiryDays1 = 12 saves 12 and shows the dialog, and the run continues
                ' only if gUserID is set. ExpiryDays1 = 0 saves 0, and the application then exits.
                If objexpirydate.ExpiryDays1 <= 30 Then
                    Conn.Execute("Update syskeys set NoOfDaysToExpiry=" & objexpirydate.ExpiryDays1)
                    days1 = objexpirydate.ExpiryDays1
                    objexpirydate.ShowDialog()
                Else
                End If


            End If

            If days1 <= 0 Then
                gUserID = ""
                ' Application.Exit does not stop this method, so the next check still runs.
                Application.Exit()
            End If
            ' Because gUserID is late-bound, an unset (Nothing) gUserID also compares equal to "".
            If gUserID = "" Then Application.Exit()
        Catch
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Each call is checked against the schema first, so running AddColumns again adds only the
    ''' columns that are still missing.
    ''' </summary>
    Public Sub AddColumns()

        CheckandAddDatabaseColumn("EndDay_BalancingMst", "Payouts", "float")
        CheckandAddDatabaseColumn("EndDay_BalancingMst", "FloatCarriedFwd", "float")
        CheckandAddDatabaseColumn("TillSettings", "LastZReading", "datetime")
        CheckandAddDatabaseColumn("Sales_Mst", "PricingType", "nvarchar(20)")
        CheckandAddDatabaseColumn("Refund_Mst", "PricingType", "nvarchar(20)")
    End Sub

    ''' <summary>
    ''' Reads the point total from the database named by HODBSETTINGS when that is set, and from the
    ''' local database otherwise. Single quotes are doubled before being placed into the SQL text.
    ''' </summary>
    Public Function GetLoyaltyPts(ByVal CustomerAccNo As String) As Integer
        Dim RSCP As DataTable
        If HODBSETTINGS <> "" Then
            RSCP = LoadDataTable_otherdb("Select isnull(TotalLoyaltyPoints,0) from Customers where customer_acno='" & Replace(CustomerAccNo, "'", "''") & "'", HODBSETTINGS)
        Else
            RSCP = LoadDataTable("Select isnull(TotalLoyaltyPoints,0) from Customers where customer_acno='" & Replace(CustomerAccNo, "'", "''") & "'")
        End If
        ' If no customer matches, the function returns the Integer default of 0. isnull also maps
        ' a stored NULL to 0.
        If RSCP.Rows.Count > 0 Then
            GetLoyaltyPts = RSCP.Rows(0).Item(0)
        End If
        RSCP.Dispose()
        Return GetLoyaltyPts
    End Function

    Private _LoyalPtsExcludeCodes As String

    Public Property LoyalPtsExcludeCodes() As String
        Get
            Return _LoyalPtsExcludeCodes
        End Get
        Set(ByVal Value As String)
            _LoyalPtsExcludeCodes = Value
        End Set
    End Property

    ''' <summary>
    ''' Widens AdvNotes to nvarchar(1000). Every error is ignored, including a missing table.
    ''' </summary>
    Public Sub ModifyDBcolumns()
        Try
            ExcuteQry_SqlConn_Scalar("alter table obsatiaads alter column AdvNotes nvarchar(1000)")

        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The lookup matches on table name alone, not schema, so a table with the same name in any
    ''' schema counts. Example: ("Sales_Mst", "PricingType", "nvarchar(20)") runs "Alter Table
    ''' Sales_Mst add PricingType nvarchar(20)". An exception from the lookup is swallowed without a
    ''' message.
    ''' </summary>
    Public Sub CheckandAddDatabaseColumn(ByVal TableName As String, ByVal columnName As String, ByVal DataType As String)
        Try

            Dim RSCP As DataTable = LoadDataTable("SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = '" & Replace(TableName, "'", "''") & "' AND  COLUMN_NAME = '" & Replace(columnName, "'", "''") & "'")

            If RSCP.Rows.Count = 0 Then
                ' TableName, columnName and DataType are pasted in as SQL text, so they must be
                ' plain identifiers and a valid type. An error, such as a table that does not
                ' exist, is shown in a message box.
                If Not ExcuteQry_SqlConn_Scalar("Alter Table " & TableName & " add " & columnName & " " & DataType) Then
                    MsgBox("Error in adding the column " & columnName & " to " & TableName, MsgBoxStyle.Information, AppTitle)
                End If
            End If
            RSCP.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub OpenConnection1()
        ' An open connection is closed and replaced, so every call ends with a fresh connection
        ' built from Appinfo.
        If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn.Close()
            Conn = Nothing
        End If
        ' This covers both the branch above and a Conn that was Nothing on entry. A Conn that is
        ' closed but not Nothing is reused.
        If Conn Is Nothing Then Conn = New ADODB.Connection
        ' Uses the same Appinfo entries as Open_SqlConnection1, but through the ODBC SQL Server
        ' driver.
        Conn.Open("Driver={SQL Server};Server=" & Appinfo(15) & ";Database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3))
    End Sub

    ''' <summary>
    ''' Guards against clock tampering using the stored WorkedDate. A clock earlier than WorkedDate,
    ''' or more than 7 days after it, returns False. When no row exists, it returns True without
    ''' writing anything.
    ''' </summary>
    Public Function SetExpiry() As Boolean
        SetExpiry = True
        Dim RsADs As New ADODB.Recordset
        RsADs = FetchRs("Select * from ExpiryDateSettings")
        If RsADs.EOF = False Then
            ' Example: a WorkedDate 3 days ago passes and is moved to now. One 8 days ago fails as
            ' expired.
            If Now < CDate(RsADs.Fields("WorkedDate").Value) Then
                MsgBox("Your Product is expired as time settings are changed", MsgBoxStyle.Information, AppTitle)
                SetExpiry = False
                Exit Function
            ElseIf Now > DateAdd(DateInterval.Day, 7, CDate(RsADs.Fields("WorkedDate").Value)) Then
                MsgBox("Your Product is expired ", MsgBoxStyle.Information, AppTitle)
                SetExpiry = False
                Exit Function
            End If
            ' Stamping the current time moves the 7-day window forward, so the check keeps passing
            ' as long as the application runs at least once a week.
            RsADs.Fields("WorkedDate").Value = Now
            RsADs.Update()
        End If
        RsADs.Close()
        RsADs = Nothing
    End Function
End Module
