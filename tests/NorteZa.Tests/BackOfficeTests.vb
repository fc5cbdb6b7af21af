Imports NorteZa
Imports Xunit

''' <summary>
''' The back office's start and jobs through its own screens, against the SQL Server stand-in,
''' database NorteZaTest (the test host's config). Seeded user: 1001, pass code 1234 (database/schema/00_core.sql).
''' </summary>
Public Class BackOfficeTests
    Implements IClassFixture(Of SqlStandInFixture)

    Private Function Scalar(ByVal sql As String) As Object
        Return LoadDataTable(sql).Rows(0)(0)
    End Function

    ''' <summary>Fills the login dialog with the seeded user and presses O.K.</summary>
    Private Sub LogIn(ByVal dlg As Form, ByVal passcode As String)
        Ctl(dlg, "txtUserCode").Text = "1001"
        Ctl(dlg, "txtPasscode").Text = passcode
        CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
    End Sub

    ''' <summary>Starts the main screen (its Load connects and asks for the login), unless it is showing.</summary>
    Private Function Start(Optional ByVal onLogin As Action(Of Form) = Nothing) As List(Of String)
        If NewMainScreen IsNot Nothing AndAlso NewMainScreen.Visible Then Return New List(Of String)
        If NewMainScreen IsNot Nothing Then NewMainScreen.Dispose()
        If Conn.State = 1 Then Conn.Close()
        If onLogin Is Nothing Then onLogin = Sub(dlg) LogIn(dlg, "1234")
        Return Answering(Sub()
                             NewMainScreen = New frmMain
                             NewMainScreen.Show()
                         End Sub, onLogin)
    End Function

    <Fact>
    Public Sub StartRefusesWrongPasscodeThenShowsTheMenusOfTheSeededUser()
        ' As at the back office's start: no main screen and nobody signed in (a class before may leave its user).
        If NewMainScreen IsNot Nothing Then NewMainScreen.Close()
        gUserID = ""
        Dim refusedUser As Object = Nothing
        Dim seen As List(Of String) = Start(Sub(dlg)
                                                LogIn(dlg, "9999")
                                                refusedUser = gUserID
                                                LogIn(dlg, "1234")
                                            End Sub)
        Assert.Equal(New String() {AppTitle & ": Not a Valid User"}, seen.ToArray())
        Assert.True(String.IsNullOrEmpty(refusedUser))
        Assert.Equal("1001", gUserID)
        Assert.True(gCompany_CompanyInfo)
        Assert.True(NewMainScreen.mnuCompanyInformation.Enabled)
        Assert.Equal(8, NewMainScreen.lstVwMenu.Items.Count)
        Assert.Equal("Company Information", NewMainScreen.lstVwMenu.Items(0).Tag)
    End Sub

    <Fact>
    Public Sub ConnectingToAServerThatDoesNotAnswerGivesUpWithinSeconds()
        ' A server that answers after 40 seconds: only then is what it was sent handed on to the stand-in.
        Dim slow As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        slow.Start()
        Threading.Tasks.Task.Run(Sub()
                                     Dim client As Net.Sockets.NetworkStream = slow.AcceptTcpClient().GetStream()
                                     Threading.Thread.Sleep(40000)
                                     Dim standIn As Net.Sockets.NetworkStream = New Net.Sockets.TcpClient("127.0.0.1", 1433).GetStream()
                                     standIn.CopyToAsync(client)
                                     client.CopyTo(standIn)
                                 End Sub)
        ' The server named in the test host's settings (as GetAppInfo reads them) is the slow one meanwhile.
        Dim settings As Object = GetType(Configuration.ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Dim serverName As Configuration.KeyValueConfigurationElement = CType(settings.GetType().GetField("cfg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(settings), Configuration.Configuration).AppSettings.Settings("ServerName")
        Dim server As String = serverName.Value
        If Conn.State = 1 Then Conn.Close()
        serverName.Value = "127.0.0.1," & CType(slow.LocalEndpoint, Net.IPEndPoint).Port
        Dim took As Stopwatch = Stopwatch.StartNew()
        Dim seen As List(Of String)
        Try
            seen = Answering(Sub() OpenConnection())
            took.Stop()
        Finally
            serverName.Value = server
            slow.Stop()
            If Conn.State = 1 Then Conn.Close()
            OpenConnection()
        End Try
        Assert.Equal(1, seen.Count)
        Assert.InRange(took.Elapsed.TotalSeconds, 0, 20)
    End Sub

    <Fact>
    Public Sub CompanyInformationSavesAChangedBranchName()
        Start()
        NewMainScreen.mnuCompanyInformation.PerformClick()
        Dim frm As Form = NewCompanyInfo
        Dim oldName As String = Ctl(frm, "txtBranchName").Text
        Ctl(frm, "txtBranchName").Text = "Renamed Branch"
        Dim seen As List(Of String) = Answering(Sub() CType(Ctl(frm, "cmdSave"), Button).PerformClick())
        Assert.Equal(New String() {AppTitle & ": " & RecordUpdated}, seen.ToArray())
        Assert.Equal("Renamed Branch", Scalar("Select Br_Name from Branch_Information"))
        Assert.Equal("Renamed Branch", NewMainScreen.lblCompany.Text)
        Ctl(frm, "txtBranchName").Text = oldName
        Answering(Sub() CType(Ctl(frm, "cmdSave"), Button).PerformClick())
        frm.Close()
    End Sub

    ''' <summary>Fills the new employee screen with a valid employee whose user code is code (pass code 5678).</summary>
    Private Sub FillEmployee(ByVal dlg As Form, ByVal code As String)
        Ctl(dlg, "cmbTitle").Text = "Mr"
        Ctl(dlg, "txtFirstName").Text = "New"
        Ctl(dlg, "txtLastName").Text = "Employee"
        Ctl(dlg, "txtAddress").Text = "1 Example Street"
        Ctl(dlg, "txtTown").Text = "Sampleton"
        Ctl(dlg, "txtCounty").Text = "Exampleshire"
        Ctl(dlg, "txtPostCode").Text = "ZZ1 1AA"
        Ctl(dlg, "txtAmount").Text = "9"
        Ctl(dlg, "txtUserName").Text = code
        Ctl(dlg, "txtPassword").Text = "5678"
    End Sub

    <Fact>
    Public Sub EmployeesListsTheUsersAndAddsOne()
        Start()
        NewMainScreen.mnuEmployees.PerformClick()
        Dim list As Form = NewEmployeeList
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(list, "grdEmployeesList")
        Assert.Equal("1001", grid(1, 2))
        Dim code As String = "E" & (DateTime.Now.Ticks Mod 100000).ToString()
        Dim seen As List(Of String) = Answering(Sub() CType(Ctl(list, "btnAdd"), Button).PerformClick(),
            Sub(dlg)
                FillEmployee(dlg, code)
                CType(Ctl(dlg, "cmdSave"), Button).PerformClick()
                dlg.Close()
            End Sub)
        Assert.Equal(New String() {AppTitle & ": " & RecordAdded}, seen.ToArray())
        Assert.Equal(1, CInt(Scalar("Select count(*) from User_Logins where Usr_Code='" & code & "' and Usr_Password='5678' and Is_Deleted='N'")))
        Assert.Contains(code, Enumerable.Range(1, grid.Rows.Count - 1).Select(Function(r) CStr(grid(r, 2))))
        list.Close()
    End Sub

    <Fact>
    Public Sub EmployeeWhoseSaveFailsIsAddedByTheNextSave()
        Start()
        NewMainScreen.mnuEmployees.PerformClick()
        Dim list As Form = NewEmployeeList
        Dim code As String = "F" & (DateTime.Now.Ticks Mod 100000).ToString()
        Dim seen As List(Of String) = Answering(Sub() CType(Ctl(list, "btnAdd"), Button).PerformClick(),
            Sub(dlg)
                FillEmployee(dlg, code)
                ' The connection is lost during the first save and back for the second.
                Conn.Close()
                CType(Ctl(dlg, "cmdSave"), Button).PerformClick()
                OpenConnection()
                CType(Ctl(dlg, "cmdSave"), Button).PerformClick()
                dlg.Close()
            End Sub)
        Assert.Equal(AppTitle & ": " & RecordAdded, seen.Last())
        Assert.Equal(1, CInt(Scalar("Select count(*) from User_Logins where Usr_Code='" & code & "'")))
        list.Close()
    End Sub

    <Fact>
    Public Sub ModifyOpensTheSeededEmployeeWithNoAddressOnFile()
        Start()
        NewMainScreen.mnuEmployees.PerformClick()
        Dim list As Form = NewEmployeeList
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(list, "grdEmployeesList")
        grid.Select(Enumerable.Range(1, grid.Rows.Count - 1).First(Function(r) CStr(grid(r, 0)) = "1001"), 2)
        Dim codeLocked As Boolean
        Dim seen As List(Of String) = Answering(Sub() CType(Ctl(list, "btnModify"), Button).PerformClick(),
            Sub(dlg)
                If TypeOf dlg Is frmNewEmployee Then codeLocked = Not Ctl(dlg, "txtUserName").Enabled
                dlg.Close()
            End Sub)
        Assert.Empty(seen)
        Assert.True(codeLocked)
        list.Close()
    End Sub

    <Fact>
    Public Sub EmployeeAmountRefusesASecondDecimalPoint()
        Start()
        NewMainScreen.mnuEmployees.PerformClick()
        Dim list As Form = NewEmployeeList
        Dim secondDot As New KeyPressEventArgs("."c)
        Answering(Sub() CType(Ctl(list, "btnAdd"), Button).PerformClick(),
            Sub(dlg)
                Ctl(dlg, "txtAmount").Text = "9.5"
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl(dlg, "txtAmount"), New Object() {secondDot})
                dlg.Close()
            End Sub)
        ' "9.5." would reach the save's amount check, which cannot read it as a number and throws.
        Assert.True(secondDot.Handled)
        list.Close()
    End Sub

    <Fact>
    Public Sub NewEmployeeListsTheScreensOfAModuleWhoseFirstRowHasNoScreen()
        Start()
        ' The module's row with no screen sorts before its screen.
        ExcuteQry_SqlConn_Scalar("Insert into AccessRightsScreen (AccessRightID,AccessModule,AccessScreen,DisplayOnRetail,DisplayOnSizes) values (901,'Extras','',1,1)")
        ExcuteQry_SqlConn_Scalar("Insert into AccessRightsScreen (AccessRightID,AccessModule,AccessScreen,DisplayOnRetail,DisplayOnSizes) values (902,'Extras','Extra Screen',1,1)")
        Try
            NewMainScreen.mnuEmployees.PerformClick()
            Dim list As Form = NewEmployeeList
            Dim screens As TreeNode() = Nothing
            Answering(Sub() CType(Ctl(list, "btnAdd"), Button).PerformClick(),
                Sub(dlg)
                    Dim tree As TreeView = Ctl(dlg, "tvwAccessRights")
                    screens = tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Extras").Nodes.Cast(Of TreeNode).ToArray()
                    dlg.Close()
                End Sub)
            list.Close()
            Assert.Equal("Extra Screen", screens.Single().Text)
            Assert.EndsWith(" 902", CStr(screens.Single().Tag))
        Finally
            ExcuteQry_SqlConn_Scalar("Delete from AccessRightsScreen where AccessRightID in (901,902)")
        End Try
    End Sub

    <Fact>
    Public Sub NewProductTakesAMarginAndABranchPackPriceBeforeItsCost()
        Start()
        NewMainScreen.mnuProducts.PerformClick()
        Dim list As Form = NewProductsList
        Dim packUnitPrice As Object = Nothing
        Dim settingsBefore As String() = {ProductMasterBranchwise, DisplayMarkuponProductScreen}
        ProductMasterBranchwise = "Yes"
        DisplayMarkuponProductScreen = "Yes"
        Try
            ' The cost box is left empty.
            Dim seen As List(Of String) = AnsweringYes(Sub() CType(Ctl(list, "btnAdd"), Button).PerformClick(),
                Sub(dlg)
                    Dim prices As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(dlg, "grdProductPricing")
                    prices(1, 2) = 1
                    Edit(prices, 1, 5, "20")
                    Dim branches As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(dlg, "grdBranchwisePricing")
                    branches(1, 2) = "B1-Branch"
                    branches(1, 3) = 2
                    Edit(branches, 1, 6, "5")
                    packUnitPrice = branches(1, 4)
                End Sub)
            Assert.Empty(seen)
            Assert.Equal(2.5D, CDec(packUnitPrice))
        Finally
            ProductMasterBranchwise = settingsBefore(0)
            DisplayMarkuponProductScreen = settingsBefore(1)
            list.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReconciliationDeletesATickedSaleAndSaysSoWhenItsLinkedTillCannotBeReached()
        Start()
        Dim sale As Integer = 700000 + CInt(DateTime.Now.Ticks \ 10000 Mod 100000)
        ParamExecute("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,TotalBillAmount,ActuallyPaidExcludingCredit,PaidAmount,AppointmentID,TillNo) values (@p0,@p1,5,5,5,0,'Till01')", sale, Now)
        ParamExecute("Insert into Payment_Details(Sales_OrderID,PaymentType,Payment_Amount,Payment_Date,TillNo,PaymentFor) values (@p0,'Cash',5,@p1,'Till01','Sales')", sale, Now)
        ' The till whose database keeps a copy of the sales is switched off.
        ParamExecute("Insert into GMSBTillLinking (TillNo,IPAddress,DbName,UserID,PWD) values ('Till01','127.0.0.1,1','TillDb','sa','x')")
        Dim resilienceBefore As String = UPDATE_RECONCILIATION_RESILIENCE_TILLS
        UPDATE_RECONCILIATION_RESILIENCE_TILLS = "Yes"
        Try
            NewMainScreen.mnuReconciliation.PerformClick()
            Dim frm As frmSalesEnquiry_1 = Child(Of frmSalesEnquiry_1)()
            Ctl(frm, "ComboBox1").Text = "Till01"
            Click(frm, "cmdSearch")
            Dim sales As C1.Win.C1FlexGrid.C1FlexGrid = Grid(frm, "grdSales")
            sales(Enumerable.Range(1, sales.Rows.Count - 1).First(Function(r) CInt(sales(r, 11)) = sale), 13) = True
            Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdPrint"))
            frm.Close()
            Assert.Single(seen)
            Assert.Equal(0, CInt(Scalar("Select count(*) from Payment_Details where Sales_OrderID=" & sale)) + CInt(Scalar("Select count(*) from Sales_Mst where Sales_OrderID=" & sale)))
        Finally
            UPDATE_RECONCILIATION_RESILIENCE_TILLS = resilienceBefore
            ParamExecute("Delete from GMSBTillLinking where IPAddress='127.0.0.1,1'")
        End Try
    End Sub

    <Fact>
    Public Sub ChangePasswordChangesTheUsersPasscode()
        Start()
        For Each change As String() In {New String() {"1234", "4321"}, New String() {"4321", "1234"}}
            Dim seen As List(Of String) = Answering(Sub() NewMainScreen.mnuChangepassword.PerformClick(),
                Sub(dlg)
                    Ctl(dlg, "txtOldPassword").Text = change(0)
                    Ctl(dlg, "txtNewPassword").Text = change(1)
                    Ctl(dlg, "txtConfirmPassword").Text = change(1)
                    CType(Ctl(dlg, "cmdSave"), Button).PerformClick()
                End Sub)
            Assert.Equal(New String() {AppTitle & ": " & RecordUpdated}, seen.ToArray())
            Assert.Equal(change(1), Scalar("Select Usr_Password from User_Logins where Usr_Code='1001'"))
        Next
    End Sub

    <Fact>
    Public Sub LogOutStampsTheLogoutAndReturnsToTheLogin()
        Start()
        Dim stampedBefore As Integer = Scalar("Select count(*) from Login_History where User_Id='1001' and LogOut_DateTime is not null")
        Dim loginForm As String = Nothing
        Dim userAtLogin As Object = Nothing
        Answering(Sub() NewMainScreen.mnuLogOut.PerformClick(),
            Sub(dlg)
                loginForm = dlg.Name
                userAtLogin = gUserID
                LogIn(dlg, "1234")
            End Sub)
        Assert.Equal("frmLogin", loginForm)
        Assert.Equal("", userAtLogin)
        Assert.Equal("1001", gUserID)
        Assert.Equal(stampedBefore + 1, CInt(Scalar("Select count(*) from Login_History where User_Id='1001' and LogOut_DateTime is not null")))
    End Sub
    <Fact>
    Public Sub AddressLookupFindsAPostcodeAndFillsTheChosenAddress()
        ' In the test domain, Mono's web service proxy hands the settings over to System.Web's, which has none of the
        ' test host's: every later start (GetAppInfo) would read no till and no database. They are handed back after.
        Dim systems As Reflection.FieldInfo() = {GetType(System.Configuration.ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static),
                                                 GetType(System.Configuration.ConfigurationSettings).GetField("config", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)}
        Dim before As Object() = systems.Select(Function(f) f.GetValue(Nothing)).ToArray()
        Using Serving(8089, "stubs/PostcodeLookup/bin/Debug/PostcodeLookup.exe", "8089")
            If Conn.State = 0 Then OpenConnection()
            Dim frm As New Form1
            frm.Show()
            Ctl(frm, "txtPostcode").Text = "ZZ1 2AB"
            CType(Ctl(frm, "btnFind"), Button).PerformClick()
            Dim finder As FinderUK = Ctl(frm, "objFinder")
            Assert.Equal(2, finder.Items.Count)
            finder.SelectedIndex = 1
            finder.FindNext()
            Assert.Equal("12 Test Road", frm.Address1)
            Assert.Equal("Sampleton", frm.Town)
            Assert.Equal("ZZ1 2AB", frm.PostCode)
            frm.Close()
        End Using
        systems(0).SetValue(Nothing, before(0))
        systems(1).SetValue(Nothing, before(1))
    End Sub
End Class
