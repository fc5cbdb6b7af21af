Imports PelleTro.modTeldeNia
Imports System.IO
Imports System.Threading
Imports System.ComponentModel

Public Class frmMain
    ''' <summary>
    ''' TCP client for the local card payment software. Load connects it and LoginProcess writes to
    ''' its stream, so Load must connect it before LoginProcess runs.
    ''' </summary>
    Dim clientSocket_1 As New System.Net.Sockets.TcpClient
    Dim serverStream As System.Net.Sockets.NetworkStream
    ''' <summary>
    ''' Set to 1 while a gift card upload thread runs and back to 0 when it ends. It is only changed
    ''' through Interlocked, so a timer tick never starts a second upload while one is still
    ''' running.
    ''' </summary>
    Private giftCardPostRunning As Integer = 0

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Clears the shared NewMainScreen reference when this form closes, so other code that checks
    ''' it no longer reaches a closed main screen.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        NewMainScreen = Nothing
    End Sub
    ''' <summary>
    ''' Shows the biometric dialog modally only when both biometric settings are on. It runs just
    ''' before each login dialog, both at startup and after a log out.
    ''' </summary>
    Private Sub LoadBiometric()
        If HasBiometric = "Yes" And HasBiometricOnTill = True Then
            Dim frmbio As New frmBiometricCall
            frmbio.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Startup runs in two guarded stages. The first opens the database, applies colours, checks
    ''' activation, extends the schema and enforces a single instance; any failure there closes the
    ''' form. The second preloads reports, shows login and the expiry check, connects the card
    ''' terminal, sizes the window, opens sales and starts gift card uploads.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Application.DoEvents()
            OpenConnection()

            ModColorSchemes.PrcModeSetcolours()
            Dim dtcheckrows As DataTable
            ' Errors in the activation check are swallowed, so startup goes on even if syskeys
            ' cannot be read.
            Try
                dtcheckrows = LoadDataTable("Select * from syskeys")
                ' An empty syskeys table means the till is not activated. For example, with
                ' startup path C:\App\Bin the tool is looked for under C:\App\SOFTWARE ACTIVATION.
                ' If that folder exists, the tool starts hidden and the process ends. If it does
                ' not, startup simply continues.
                If dtcheckrows.Rows.Count = 0 Then
                    Dim str() = Application.StartupPath.Split("\")
                    Dim myPath As String = Application.StartupPath
                    Dim appPath As String
                    appPath = Application.StartupPath
                    myPath = System.IO.Directory.GetParent(appPath).ToString & "\SOFTWARE ACTIVATION"
                    If Directory.Exists(myPath) Then
                        Dim StartInfo As New ProcessStartInfo(myPath & "\POSConfig.exe", "Online,Retail,Obsatia")
                        StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                        Dim _Process As Process = Process.Start(StartInfo)
                        ' Environment.Exit ends the process at once, so none of the remaining Load
                        ' code runs.
                        Environment.Exit(0)
                    End If

                End If
                dtcheckrows.Dispose()
            Catch ex As Exception
            End Try
            ' Removes ServiceFailure rows uploaded more than 15 whole days before today, counted
            ' with datediff in days.
            ExcuteQry_SqlConn_Scalar("Delete from ServiceFailure where datediff(dd,UploadedDatetime,getdate())>15 ")
            ' Each call passes a table name, a column name and an SQL type. They run before login
            ' and the sales screen, so later queries that read these columns find them in place.
            CheckandAddDatabaseColumn("Branch_Information", "AddProductFromSalesScreen", "bit")
            CheckandAddDatabaseColumn("Branch_Information", "HasWeight", "Varchar(20)")
            CheckandAddDatabaseColumn("Branch_Information", "MiscellaneousButtons", "smallint")
            CheckandAddDatabaseColumn("TillSettings", "PrintTo", "bit")
            CheckandAddDatabaseColumn("HoldSales_Mst", "TableNo", "smallint")
            CheckandAddDatabaseColumn("Branch_Information", "HasTables", "bit")
            CheckandAddDatabaseColumn("Branch_Information", "HotKeysByBrand", "bit")
            CheckandAddDatabaseColumn("Product_Categories_Level2", "BackColor", "varchar(50)")
            CheckandAddDatabaseColumn("Product_Categories_Level2", "Forecolor", "varchar(50)")
            CheckandAddDatabaseColumn("Branch_Information", "LKA", "bit")
            CheckandAddDatabaseColumn("Branch_Information", "LK", "VARCHAR(50)")
            CheckandAddDatabaseColumn("TillSettings", "TillID", "smallint")
            CheckandAddDatabaseColumn("syskeys", "NoOfDaysToExpiry", "smallint")
            AddColumns()
            ModifyDBcolumns()

            ' Any resolution setting other than 1 rescales the form's controls through the
            ' resolution helper, using a 600 by 800 base and a factor of 0.78.
            If ScreenResolution <> 1 Then
                Dim objResolution As New Resolution.SResolution
                objResolution.ScreenResoultion(Me, 600, 800, 0.78)
            End If
            GetBranchCodeDefined()
            ' Unless the setting is exactly "Y", a second running RetailTillV2 process stops
            ' startup. Exit Sub is needed because Application.Exit alone would let the rest of
            ' Load run.
            If Morethen1_TillInstance <> "Y" Then
                If GetRunningInstance("RetailTillV2") IsNot Nothing Then
                    MsgBox("Process is already running,you cannot have 2 processes at the same time", MsgBoxStyle.Critical, AppTitle)
                    Application.Exit()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox("Error in Connecting to Database,Please check Connections, " & Err.Description, MsgBoxStyle.Information, AppTitle)
            Me.Close()
            Exit Sub
        End Try
        Try
            ' When the setting is "Yes", reports are preloaded on the UI thread before login.
            ' Otherwise they load on a background thread, so the login dialog appears without
            ' waiting.
            If IntialiseReportsFirst = "Yes" Then
                IntalisesalesReportThread()
            Else
                Dim tIntialiseSalesReport As New Thread(AddressOf IntalisesalesReportThread)
                tIntialiseSalesReport.Start()
            End If
            ' The system ID is fetched in the background only when it is still empty.
            ' LicenseDetails sends SystemUniqueID, so it can go out empty if that thread has not
            ' finished.
            If SystemUniqueID = "" Then
                Dim tGetSystemID As New Thread(AddressOf GetSystemID)
                tGetSystemID.Start()
            End If
            LoadBiometric()
            Me.Cursor = Cursors.WaitCursor
            ' The login dialog reports its result only through gUserID, which is checked further
            ' down.
            Dim frmLoginScreen As New frmLogin()
            frmLoginScreen.ShowDialog()
            Me.Cursor = Cursors.Default
            ' The expiry module receives the same server, database, user and password values, each
            ' under two field names.
            Dim frmExpiry As New GCV2.frmExpiryCheck()
            GCV2.modGenareteClient.dbserverName = dbserverName
            GCV2.modGenareteClient.DatabaseServer = dbserverName
            GCV2.modGenareteClient.dbDatabase = dbDatabase
            GCV2.modGenareteClient.Database = dbDatabase
            GCV2.modGenareteClient.dbUserName = dbUserName
            GCV2.modGenareteClient.UserID = dbUserName
            GCV2.modGenareteClient.dbPwd = dbPwd
            GCV2.modGenareteClient.Password = dbPwd
            ' For the six listed colour scheme IDs, the expiry module gets a branded company name.
            If ColorSchemeID = 2 Or ColorSchemeID = 3 Or ColorSchemeID = 4 Or ColorSchemeID = 121 Or ColorSchemeID = 122 Or ColorSchemeID = 123 Then
                GCV2.modGenareteClient.CompanyName1 = "QUARIREN"
            End If
            ' iExpiryDays starts at 100 and syskeys is reset to 100. Both are lowered only when
            ' CheckExpiry is False and ExpiryDays1 is 30 or less. For example, 12 stores 12, shows
            ' the dialog and continues, while 0 leads to exit below.
            Dim iExpiryDays As Integer = 100
            Try
                ExcuteQry_SqlConn_Scalar("Update syskeys set NoOfDaysToExpiry=100")
            Catch ex As Exception
                ' A failed update ends the application, but execution of Load still carries on
                ' past this point.
                Application.Exit()
            End Try
            Try
                ' When CheckExpiry returns True, the dialog is shown and iExpiryDays stays at 100.
                If frmExpiry.CheckExpiry() = True Then
                    frmExpiry.ShowDialog()
                Else
                    If frmExpiry.ExpiryDays1 <= 30 Then
                        Conn.Execute("Update syskeys set NoOfDaysToExpiry=" & frmExpiry.ExpiryDays1)
                        iExpiryDays = frmExpiry.ExpiryDays1
                        frmExpiry.ShowDialog()
                    End If
                End If
            Catch ex As Exception
                Application.Exit()
            End Try

            SoftwareExpiryDate = frmExpiry.ExpiryDate1
            ' Application.Exit does not leave this method, so the checks and code that follow
            ' still execute.
            If iExpiryDays <= 0 Then
                gUserID = ""
                Application.Exit()
            End If
            If gUserID = "" Then
                Application.Exit()
            End If
            ' Either of the two gateway values, together with chip and pin, needs the local
            ' payment software listening on loopback port 25000. If it cannot be reached, the user
            ' is told and the application exits. Only the second gateway value also sends the
            ' login line.
            If (UCase(PaymentGateway) = "COMMIDEA" Or UCase(PaymentGateway) = "SENTINEL") And ChipandPinActivated = True Then

                Try
                    clientSocket_1.Connect("127.0.0.1", 25000)
                Catch ex As Exception
                    If Not clientSocket_1.Connected Then
                        DialogScreen("You need to start Verifone software")
                        Application.Exit()
                        Exit Sub
                    End If
                End Try
                If UCase(PaymentGateway) = "SENTINEL" Then
                    LoginProcess()
                End If
            End If
            ' Height is set before the stop check and warning screen. It is set again with width
            ' and position so the form fills the primary working area.
            Me.Height = Screen.PrimaryScreen.WorkingArea.Size.Height
            CheckStopData()
            ' The warning screen appears when the stop flag is set or the stop notes are not
            ' empty, as refreshed by CheckStopData.
            If HasStop Or StopNotes <> "" Then
                CallWarningScreen()
            End If
            WindowState = FormWindowState.Normal
            Me.Width = Screen.PrimaryScreen.WorkingArea.Size.Width
            Me.Height = Screen.PrimaryScreen.WorkingArea.Size.Height
            Me.Left = 0
            Me.Top = 0

            NetResize1.Refresh()
            ' Users with the sales module go straight to the sales screen, which hides the main
            ' menu.
            If gSalesModule_Sales Then
                mnuSales_Click(Me, e)
            End If
            ' Uploads are enabled only when gift cards are on, a service URL is set and this
            ' till's number matches the configured gift card till. 600000 ms means a tick every 10
            ' minutes.
            If HASGIFTCARDS = "Yes" And GIFTCARDWEBSERVICE <> "" And Appinfo(4) = GIFTCARDSWEBSERVICE_TILL Then
                tmrPostGiftCards.Enabled = True
                tmrPostGiftCards.Interval = 600000
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Preloads the receipt and report layouts. The sales receipt file and its section names depend
    ''' on the two receipt flags and PriceType, and wholesale always uses the _Ev file with
    ''' PaymentDetails and VATSummary. Refund, end of day and sales summary layouts follow. This may
    ''' run on the UI thread or a background thread. Any error ends it silently, so layouts after
    ''' the failing one are skipped.
    ''' </summary>
    Public Sub IntalisesalesReportThread()
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If DisplayCustomisedSalesReceipt = "Yes" Then
                If PriceType = "Wholesale" Then
                    IntialiseSalesReport("..\crpt_ReceiptSize_ProductsReceipt_Ev.rpt", "PaymentDetails", "VATSummary", "", "", "")
                Else
                    IntialiseSalesReport("..\crpt_ReceiptSize_ProductsReceipt.rpt", "BranchDetails", "PaymentDetails", "", "", "")
                End If

            ElseIf DisplayNewSalesReceipt = "Yes" Then
                If PriceType = "Wholesale" Then
                    IntialiseSalesReport("..\crpt_ReceiptSize_ProductsReceipt_Ev.rpt", "PaymentDetails", "VATSummary", "", "", "")
                Else
                    IntialiseSalesReport("..\crpt_ReceiptSize_ProductsReceipt.rpt", "PaymentDetails", "VATSummary", "", "", "")
                End If
            Else
                If PriceType = "Wholesale" Then
                    IntialiseSalesReport("..\crpt_ReceiptSize_ProductsReceipt_Ev.rpt", "PaymentDetails", "VATSummary", "", "", "")
                Else
                    IntialiseSalesReport("..\crpt_ReceiptSize_ProductsReceipt.rpt", "BranchDetails", "PaymentDetails", "VATSummary", "", "")
                End If
            End If
            ' The refund receipt is chosen by PriceType alone; only the file differs between the
            ' two branches.
            If PriceType = "Wholesale" Then
                IntialiseSalesReport("..\crpt_ReceiptSize_refundReceipt_Ev.rpt", "BranchDetails", "PaymentDetails", "", "", "", ReceiptType.Refunds)
            Else
                IntialiseSalesReport("..\crpt_ReceiptSize_refundReceipt.rpt", "BranchDetails", "PaymentDetails", "", "", "", ReceiptType.Refunds)
            End If

            IntialiseSalesReport("..\crptEndOfDayBalancingDenominations_Receipt.rpt", "BranchDetails", "PayOut", "SalesVATReport", "", "", ReceiptType.EndofDay)
            ' The summary passes five section names, then the receipt type, then one more section
            ' name.
            IntialiseSalesReport("..\crptSalesSummaryReport.rpt", "BranchInformation", "CategoriesSummary", "Takings", "DiscountsSummary", "PayOut", ReceiptType.SalesSummaryorXZReadings, "SalesVAT")
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sends one ASCII line over the connected socket: code, customer ID, PIN ID and 4, separated
    ''' by commas and ended with CRLF. For example, IDs "12" and "345" give "L2,12,345,4" plus CRLF.
    ''' No reply is read. Both IDs must be 1 to 4 characters long; otherwise, or on a socket error,
    ''' the user is told and the form closes.
    ''' </summary>
    Public Sub LoginProcess()
        Dim serverStream As System.Net.Sockets.NetworkStream
        Try
            serverStream = clientSocket_1.GetStream()
            Dim inStream As String
            Dim Code As String
            Code = "L2"
            Dim Custid As String = GCommidealoginid
            Dim Software As String = GCommideapinid
            ' Len returns 0 for a Nothing string, so an unset ID fails this check rather than
            ' throwing.
            If Len(Custid) = 0 Or Len(Custid) > 4 Then
                DialogScreen("Invalid Sentinel Login Details. Please contact your software provider for help")
                Me.Close()
                Exit Sub
            End If
            If Len(Software) = 0 Or Len(Software) > 4 Then
                DialogScreen("Invalid Sentinel Login Details. Please contact your software provider for help")
                Me.Close()
                Exit Sub
            End If
            inStream = Code & "," & Custid & "," & Software & "," & "4" & vbCrLf
            Dim outStream As Byte() = System.Text.Encoding.ASCII.GetBytes(inStream)
            serverStream.Write(outStream, 0, outStream.Length)
            serverStream.Flush()
            inStream = ""
        Catch ex As Exception
            DialogScreen("Unable to log in to the payment terminal. " & ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stamps the logout time before closing the form.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        UpdateLoginHistory()
        Me.Close()
    End Sub

    Private Sub mnuChangepassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangepassword.Click
        Dim frmChange As New frmChangePassword
        frmChange.Top = 0
        frmChange.Left = 0
        frmChange.ShowDialog()
    End Sub

    ''' <summary>
    ''' Records the logout, closes every MDI child, clears the user and shuts the weighing scale
    ''' process. It then repeats the biometric and login steps. An empty gUserID after login exits
    ''' the application; otherwise sales users return to the sales screen.
    ''' </summary>
    Public Sub mnuLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogOut.Click
        Dim Cnt As Integer
        UpdateLoginHistory()
        gUserID = ""
        ' The outer loop repeats because closing a child shrinks MdiChildren, while the inner
        ' count is fixed when it starts.
        Do While (Me.MdiChildren.Length >= 1)
            For Cnt = 1 To Me.MdiChildren.Length
                Me.ActiveMdiChild.Close()
            Next
        Loop
        gUserID = ""
        CloseWeighingscaleprocess()
        LoadBiometric()
        Dim frmLoginScreen As New frmLogin()
        frmLoginScreen.ShowDialog()
        If (gUserID = "") Then
            Application.Exit()
            Me.Close()
        Else
            If gSalesModule_Sales Then
                mnuSales_Click(Me, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds the current user's Login_History row with the highest Login_Id and sets its
    ''' LogOut_DateTime to Now through a keyset cursor with optimistic locking. When no row matches,
    ''' nothing changes. The same user ID is bound to both placeholders.
    ''' </summary>
    Private Sub UpdateLoginHistory()
        Dim rsLoginHistory As New ADODB.Recordset : Dim iLoginId As Integer
        ' Appending "" turns a Nothing user ID into an empty string, so .Length below cannot fail.
        ' Math.Max then keeps the parameter size at least 1.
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

    Private Sub mnuTillSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTillSettings.Click
        openForm(Me, "TillSettings")
    End Sub

    Private Sub mnuCustomerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerList.Click
        openForm(Me, "CustomerList")
    End Sub

    Public Sub mnuAppointments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAppointments.Click
        openForm(Me, "BookingScreen")
    End Sub

    ''' <summary>
    ''' Hides every top-level menu before opening the sales screen. The admin mode item makes them
    ''' visible again.
    ''' </summary>
    Private Sub mnuSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSales.Click
        Dim i As Integer
        For i = 0 To mnuMainMenu.MenuItems.Count - 1
            mnuMainMenu.MenuItems(i).Visible = False
        Next

        openForm(Me, "SalesMain")
    End Sub

    ''' <summary>
    ''' Shows all top-level menus but keeps the appointments bookings item on the shared
    ''' NewMainScreen hidden. That item is set on each pass of the loop.
    ''' </summary>
    Private Sub mnuAdminModeVisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdminModeVisible.Click
        Dim i As Integer
        For i = 0 To mnuMainMenu.MenuItems.Count - 1
            mnuMainMenu.MenuItems(i).Visible = True

            NewMainScreen.mnuAppointmentsBookings.Visible = False
        Next
        Me.Show()
    End Sub

    ''' <summary>
    ''' Hides every top-level menu again and keeps the form shown.
    ''' </summary>
    Private Sub mnuMenuInvisibleMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMenuInvisibleMode.Click
        Dim i As Integer
        For i = 0 To mnuMainMenu.MenuItems.Count - 1
            mnuMainMenu.MenuItems(i).Visible = False

        Next
        Me.Show()
    End Sub

    Private Sub mnuPettyCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPettyCash.Click
        Dim frmPetty As New frmPettyCash
        frmPetty.ShowDialog()
    End Sub

    Private Sub mnuSalesEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalesEnquiry.Click
        Dim frmSalesEnquiry As New frmSalesEnquiry
        frmSalesEnquiry.ShowDialog()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefunds.Click
        Dim frmSalesReturns As New frmSalesReturns
        frmSalesReturns.ShowDialog()
    End Sub

    Private Sub mnuCustomerPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomerPayments.Click
        Dim frmCustomerPayment As New frmCustomerSalesPayments
        frmCustomerPayment.ShowDialog()
    End Sub

    Private Sub mnuCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCashDrawer.Click
        openForm(Me, "CashDrawer")
    End Sub

    Private Sub mnuEndOfDayBalancing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEndOfDayBalancing.Click

        openForm(Me, "EndOfDay")
    End Sub

    Private Sub mnuEndOfDayDenominations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEndOfDayDenominations.Click
        Dim frmDenominations As New frmDenominationsList
        frmDenominations.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reuses the general reason list form, with TableLinked choosing which list it edits.
    ''' </summary>
    Private Sub mnu_DiscountReasonLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_DiscountReasonLists.Click
        Dim frmDiscountReasons As New frmGeneralReasonList
        frmDiscountReasons.TableLinked = "Discount Reason List"
        frmDiscountReasons.ShowDialog()
    End Sub

    ''' <summary>
    ''' License reporting runs on the UI thread, so its network calls block the screen until they
    ''' finish or time out.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LicenseDetails()
    End Sub
    ''' <summary>
    ''' Reports this till only when a connection is available. It first sends a GET carrying the
    ''' branch name, address, postcode, licence company, till number, version and system ID, and
    ''' ignores the response. It then asks the SOAP service for activation details. A returned
    ''' activation with no matching local row is inserted, biometrics are switched on and stop data
    ''' is refreshed. Every error is swallowed.
    ''' </summary>
    Private Sub LicenseDetails()
        If IsConnectionAvailable() = True Then
            Dim dtActivation As DataTable
            ' noofsales is always 0, and the licence company falls back to ''. Only the first
            ' branch row is used below.
            dtActivation = LoadDataTable("Select br_name,BR_Address,Br_PostCode,0 as noofsales,isNull((Select C2 from Syskeys),'') as LicenseCompany  from Branch_Information")
            Try
                Dim smeleft As String = ""
                ' When the title contains the brand marker, the version value gets a "WS-" prefix.
                ' The same test picks the URL and the SOAP endpoint.
                If InStr(AppTitle, "QUARIREN") > 0 Then
                    smeleft = "WS-"
                End If
                Dim licenseUri As Uri
                If InStr(AppTitle, "QUARIREN") > 0 Then
                    licenseUri = New Uri("http://www.brandpos.example/et/?C=" & FixQuotes(dtActivation.Rows(0)("Br_Name")) & "&A=" & FixQuotes(dtActivation.Rows(0)("Br_Address")) & "&P=" & FixQuotes(dtActivation.Rows(0)("Br_PostCode")) & "&T=" & dtActivation.Rows(0)("noofsales") & "&L=" & FixQuotes(dtActivation.Rows(0)("LicenseCompany")) & "&Ap=RetailHotKeysV2" & "&TillNo=" & Appinfo(4) & "&V=" & smeleft & getStringValue(SOFTWAREVERSION, True) & "&sid=" & SystemUniqueID)

                Else
                    licenseUri = New Uri("http://www.tillvendor.example/et/?C=" & FixQuotes(dtActivation.Rows(0)("Br_Name")) & "&A=" & FixQuotes(dtActivation.Rows(0)("Br_Address")) & "&P=" & FixQuotes(dtActivation.Rows(0)("Br_PostCode")) & "&T=" & dtActivation.Rows(0)("noofsales") & "&L=" & FixQuotes(dtActivation.Rows(0)("LicenseCompany")) & "&Ap=RetailHotKeysV2" & "&TillNo=" & Appinfo(4) & "&V=" & smeleft & getStringValue(SOFTWAREVERSION, True) & "&sid=" & SystemUniqueID)

                End If
                Dim request As System.Net.WebRequest
                Dim response As System.Net.WebResponse = Nothing
                request = System.Net.WebRequest.Create(licenseUri)
                ' A failed GET is caught here, so the SOAP step still runs.
                Try
                    response = request.GetResponse()
                    response.Close()
                    request = Nothing
                Catch ex As Exception
                    If response IsNot Nothing Then response.Close()
                    request = Nothing
                End Try
                Dim objspr As New SPR.ObsatiaSprSoapClient
                'set soap endpoint
                If InStr(AppTitle, "QUARIREN") > 0 Then
                    objspr.Endpoint.Address = New System.ServiceModel.EndpointAddress("http://lk.brandpos.example/v2/ObsatiaSpr.asmx")
                    objspr.ClientCredentials.UserName.UserName = "BRAND_ACTIVATION_USER"
                    objspr.ClientCredentials.UserName.Password = "BRAND_ACTIVATION_PASSWORD"
                Else
                    objspr.Endpoint.Address = New System.ServiceModel.EndpointAddress("http://lk.tillvendor.example/v2/ObsatiaSpr.asmx")
                    objspr.ClientCredentials.UserName.UserName = "VENDOR_ACTIVATION_USER"
                    objspr.ClientCredentials.UserName.Password = "VENDOR_ACTIVATION_PASSWORD"
                End If

                ' TimeSpan(1, 10, 10) is 1 hour, 10 minutes and 10 seconds for each of the three
                ' timeouts.
                objspr.Endpoint.Binding.SendTimeout = New TimeSpan(1, 10, 10)
                objspr.Endpoint.Binding.OpenTimeout = New TimeSpan(1, 10, 10)
                objspr.Endpoint.Binding.ReceiveTimeout = New TimeSpan(1, 10, 10)

                Dim dsData1 As System.Data.DataSet
                ' Spaces are stripped from the postcode before the lookup, so "X1 2Y" is sent as
                ' "X12Y". A Nothing dataset skips the whole block.
                dsData1 = objspr.GetActivationDtls(FixQuotes(dtActivation.Rows(0)("Br_Name")), Replace(FixQuotes(dtActivation.Rows(0)("Br_PostCode")), " ", ""))
                If Not dsData1 Is Nothing Then
                    Dim dt As DataTable = dsData1.Tables(0)
                    ' Single quotes in ActivationRef are doubled for the SQL literal. The insert
                    ' below happens only when no existing row matches this value.
                    Dim dtspr As DataTable = LoadDataTable("Select * from Obsatiaads where AdvLink='" & Replace(dt.Rows(0)("ActivationRef") & "", "'", "''") & "'")
                    If dtspr.Rows.Count = 0 Then
                        Dim strAdvNotesNew As String
                        ' A positive balance is appended to the notes with two decimals; for
                        ' example, notes "Due" with balance 12.5 become "Due 12.50".
                        If getDecimalValue(dt.Rows(0)("Balance")) > 0 Then
                            strAdvNotesNew = getStringValue(dt.Rows(0)("Notes"), True) & " " & FormatNumber(dt.Rows(0)("Balance"), 2).ToString
                        Else
                            strAdvNotesNew = getStringValue(dt.Rows(0)("Notes"), True)
                        End If
                        ' CustomerStopID is formatted with the invariant culture, so the numeric
                        ' literal has no group separators. Substring(0, 1) takes the first
                        ' character of the update type and throws on an empty value, which the
                        ' outer Catch absorbs.
                        ExcuteQry_SqlConn_Scalar("Insert into ObsatiaAds(advid,AdvNotes,AdvLink,AdvImageURL,I,AdvConfirmedAt,Bal) values (" & CLng(dt.Rows(0)("CustomerStopID")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & FixQuotes(strAdvNotesNew) & "','" & Replace(getStringValue(dt.Rows(0)("StoreUpdateType"), True).Substring(0, 1), "'", "''") & "','" & Replace(getStringValue(dt.Rows(0)("ActivationRef"), True), "'", "''") & "',1,getdate()," & getDecimalValue(dt.Rows(0)("Balance")) & ")")
                        CheckandAddDatabaseColumn("Branch_Information", "HasBio", "bit")
                        ExcuteQry_SqlConn_Scalar("Update Branch_Information set HasBio=1")
                        CheckStopData()
                    End If
                    dtspr.Dispose()
                    dt = Nothing
                End If
                dsData1 = Nothing

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' CompareExchange sets the flag to 1 only if it is 0. If an upload is already running, the
    ''' tick returns without starting a new one. If starting the thread throws, the flag is reset so
    ''' later ticks can try again.
    ''' </summary>
    Private Sub tmrPostGiftCards_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPostGiftCards.Tick
        Try
            If Interlocked.CompareExchange(giftCardPostRunning, 1, 0) <> 0 Then Exit Sub
            Dim tPostGiftCards As New Thread(AddressOf PostGiftCards)
            tPostGiftCards.Start()
        Catch ex As Exception
            Interlocked.Exchange(giftCardPostRunning, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Counts untransferred GiftCardLog rows and, if there are any, loads them and sends the whole
    ''' set with the branch code to the service. When the service returns False, the rows stay
    ''' untransferred for the next tick. Otherwise, each loaded row is marked Transferred=1 by its
    ''' ID, so rows added meanwhile wait for a later run. The Finally block always clears the
    ''' running flag.
    ''' </summary>
    Private Sub PostGiftCards()
        Try
            Dim dt As DataTable = LoadDataTable("Select isnull(count(*),0) from GiftCardLog where isnull(Transferred,0)=0")
            If dt.Rows(0).Item(0) > 0 Then
                Dim dsCards As DataSet = GetDataSet("Select * from GiftCardLog where isnull(Transferred,0)=0")
                Try
                    ' With an empty service URL, no upload happens, but the loaded rows are still
                    ' marked as transferred below.
                    If GIFTCARDWEBSERVICE <> "" Then
                        Dim objSales As New WebReference.ObsatiaStockService()
                        objSales.Url = GIFTCARDWEBSERVICE
                        objSales.Timeout = 14400000 '240 minutes
                        If objSales.PUGC(dsCards, gBranchCode) = False Then
                            objSales.Dispose()
                            Exit Sub
                        End If
                        objSales.Dispose()
                    End If

                    Dim dtGiftCards As DataTable = dsCards.Tables(0)
                    For i As Integer = 0 To dtGiftCards.Rows.Count - 1
                        ' Each update concatenates the row's GiftCardLogID into the SQL, one
                        ' statement per row.
                        ExcuteQry_SqlConn_Scalar("Update GiftCardLog set Transferred=1 where GiftCardLogID=" & dtGiftCards.Rows(i).Item("GiftCardLogID"))
                    Next
                    dtGiftCards.Dispose()
                Catch ex As Exception

                End Try
            End If
            dt.Dispose()
        Catch ex As Exception

        Finally
            Interlocked.Exchange(giftCardPostRunning, 0)
        End Try
    End Sub

End Class
