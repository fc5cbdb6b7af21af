Option Strict Off
''' <summary>
''' Login screen for the till. It signs a user in by card swipe, by typed user code and pass code,
''' or by a biometric ID set before the form loads, then loads that user's access rights into global
''' flags and NewMainScreen menu states before closing. Load and Activated set up colours, the
''' customer line display and the starting focus. Every login path ends in ValidateUser: OK, Enter
''' in the swipe or pass code box, or biometric auto-login. ValidateUser sets gUserID and gUserName,
''' adds a Login_History row, then resets and grants permissions, so the main screen reflects only
''' the user who last signed in. Paint draws an optional gradient and a scaled logo above Panel1.
''' </summary>
Public Class frmLogin
    Inherits frmNumPad1
    Dim gridimageloaded As Boolean = False
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As _
                System.EventArgs) Handles cmdOK.Click


        ValidateUser()


    End Sub

    Private Sub txtUserCode_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.GotFocus
        ' Stores the focused box in CtrlDisplayAt, so code that reads CtrlDisplayAt works on the
        ' user-code field; the pass code and swipe handlers do the same for their own boxes.
        CtrlDisplayAt = txtUserCode
    End Sub

    Private Sub txtPasscode_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasscode.GotFocus
        CtrlDisplayAt = txtPasscode
    End Sub

  
    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Softgroup.NetResize.License.LicenseName = "Sample Retail Systems Ltd"
        Softgroup.NetResize.License.LicenseUser = "licensing@vendor.example"
        Softgroup.NetResize.License.LicenseKey = "YOUR_NETRESIZE_LICENSE_KEY"


        ' Colours are applied before any fields are filled, so the scheme covers the form as it
        ' first appears.
        ModColorSchemes.PrcModeSetcolours()
        ModColorSchemes.SetFormColors(Me)
        ' Sends Appinfo(10) to the customer line display; the second line is empty, so
        ' LineDisplayText sends only this one.
        LineDisplayText(Appinfo(10), "")
        If HasBiometric = "Yes" Then
            cmdClockIn.Visible = False
        End If
        ' Calls the Activated handler directly so the branch code and initial focus are set before
        ' the biometric auto-login below may submit the form.
        frmLogin_Activated(Me, e)
        ' Biometric auto-login looks up the stored password for BiometricLoginID, fills both boxes
        ' and runs the same OK path as a manual login. If no row matches, the boxes stay empty,
        ' though Panel1 stays hidden.
        If BiometricLoginID <> "" And HasBiometric = "Yes" Then
            Panel1.Visible = False
            Dim dt As DataTable = LoadDataTable("Select * from User_Logins where Usr_Code='" & stripQuotes(BiometricLoginID) & "'")
            If dt.Rows.Count > 0 Then
                txtUserCode.Text = BiometricLoginID
                txtPasscode.Text = dt.Rows(0).Item("Usr_password")
                cmdOk_Click(Me, e)
            End If
            dt.Dispose()
        End If
        Try
            ' Replaces control text with the 'Login' rows of DTMULTLANGCTRLS when multi-language
            ' controls are on; any error here is swallowed so the form still opens.
            If SHOWMULTILANGUAGECTRLS = "Yes" Then
                Dim rows() As DataRow = DTMULTLANGCTRLS.Select("ScreenName='Login'")
                If rows.Length > 0 Then
                    AddMultiLang_Form(Me, rows)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub LineDisplayText(ByVal Line1 As String, ByVal Line2 As String)

        ' Each line is passed to GetLineDisplayText only when it has a length above zero, so an
        ' empty line is never sent.
        If Len(Line1) > 0 Then
            Dim LineDisplayRet As String = GetLineDisplayText(Line1)
        End If
        If Len(Line2) > 0 Then
            Dim LineDisplayRet As String = GetLineDisplayText(Line2)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub
    Function stripQuotes(ByVal strWords As Object)

        ' Doubles single quotes so a value can sit inside a SQL string literal, e.g. O'Neil
        ' becomes O''Neil. With no As clause and Option Strict Off, the result is returned as
        ' Object.
        stripQuotes = Replace(strWords, "'", "''")

    End Function
    Private Sub ValidateUser()
        Try

            Dim rs As New ADODB.Recordset
            Dim DMItem As MenuItem
            ' A non-blank swipe ID takes precedence: the matching non-deleted user's code and
            ' password are copied into the boxes, and the normal code and pass code check below
            ' then runs on them. An unknown card clears the swipe box, refocuses it and stops.
            If Len(Trim(txtSwipeID.Text)) > 0 Then
                rs = Conn.Execute("Select Usr_Code,Usr_Password from User_Logins where Is_Deleted='N' and SwipeID='" & FixQuotes(txtSwipeID.Text) & "'")
                If Not rs.EOF Then
                    txtUserCode.Text = rs.Fields("Usr_Code").Value
                    txtPasscode.Text = rs.Fields("Usr_Password").Value
                    rs.Close()

                    DisableCard()

                Else
                    rs.Close()
                    MsgBox("Not a Valid User", MsgBoxStyle.Information, AppTitle)
                    txtSwipeID.Text = ""
                    txtSwipeID.Focus()
                    Exit Sub
                End If
            End If
            ' Both boxes must be non-empty before the database is queried; each missing value gets
            ' its own message and stops the login.
            If Len(txtUserCode.Text) = 0 Then
                MsgBox("Please enter User Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Exit Sub
            End If
            If Len(txtPasscode.Text) = 0 Then
                MsgBox("Please enter Pass Code", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Exit Sub
            End If
        

        ' Matches code, password and Is_Deleted='N' together. EmpName joins title, first, optional
        ' middle and last name, e.g. Ms, Ann, empty middle, Lee gives "Ms Ann Lee". The CASE keeps
        ' an empty middle name from adding a second space.
        rs = Conn.Execute("Select *,Usr_Title + ' ' + Usr_FName + ' ' + CASE WHEN Usr_MName <> '' THEN Usr_MName + ' ' ELSE '' END + Usr_LName AS EmpName from User_Logins where usr_code='" & stripQuotes(txtUserCode.Text) & "' and Usr_Password='" & stripQuotes(txtPasscode.Text) & "' and Is_Deleted='N'")

        If Not rs.EOF Then
            gUserID = txtUserCode.Text
            gUserName = rs.Fields("EmpName").Value
            ' A Login_History row is added through a keyset, optimistic-lock recordset; AddNew
            ' followed by Update writes the user ID and current time. The SELECT TOP 1 only opens
            ' the table for insertion.
            Dim rsInsertLoginHistory As New ADODB.Recordset
            rsInsertLoginHistory.Open("Select Top 1 * from Login_History", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            rsInsertLoginHistory.AddNew()
            rsInsertLoginHistory.Fields("User_Id").Value = gUserID
            rsInsertLoginHistory.Fields("Login_DateTime").Value = Now()
            rsInsertLoginHistory.Update()
            rsInsertLoginHistory.Close()
            rsInsertLoginHistory = Nothing
           
        Else
            rs.Close()
            ' A failed login clears only the pass code and keeps the user code, then returns focus
            ' to the user-code box for another try.
            MsgBox("Not a Valid User", MsgBoxStyle.Information, AppTitle)
              txtPasscode.Text = ""
            txtUserCode.Focus()
            Exit Sub
        End If
        rs.Close()
        ' Rights are read only after a successful login, keyed on gUserID rather than the typed
        ' text.
        rs = FetchRs("Select * from AccessRights_Employees where User_Code='" & FixQuotes(gUserID) & "'")


            ' Every item in the three menus, till settings and every permission flag is reset
            ' first. Without this, rights from a previous user in the same session would carry
            ' over to the next one.
            For Each DMItem In NewMainScreen.mnu_Sales_Main.MenuItems
                DMItem.Enabled = False
            Next
            For Each DMItem In NewMainScreen.mnuCustomers.MenuItems
                DMItem.Enabled = False
            Next
            For Each DMItem In NewMainScreen.mnuAppointmentsBookings.MenuItems
                DMItem.Enabled = False
            Next
            NewMainScreen.mnuTillSettings.Enabled = False
            gSalesModule_Sales = False
            gSalesModule_Appointments = False
            gSalesModule_PettyCash = False
            gSalesModule_DiscountReasonsList = False
            gSalesModule_SalesEnquiry = False
            gSalesModule_Refunds = False
            gSalesModule_CashDrawer = False
            gSalesModule_EndOfDayBalancing = False
            gSalesModule_EndOfDayBalancingDenominations = False
            gSalesModule_Discount = False
            gSalesModule_AddMiscellaneous = False
            gCompany_TillSettings = False
            gCustomers_CustomerList = False
            gCustomers_CustomerPayments = False
            gReports_Sales = False
            gSalesModule_NoSale = False
            gsalesModule_DisableXReading = False
            gProducts_Products = False
            gDisableViewingCurrentstocks = False

        ' Each row grants one right only when AccessRightScreen matches a listed name exactly and
        ' AccessTrue is True. For example, rows Sales/True and Refunds/False set
        ' gSalesModule_Sales and enable mnuSales, while refunds stay off. Names that appear in no
        ' branch are ignored.
        If Not rs.EOF Then

            While Not rs.EOF
                If rs.Fields("AccessRightScreen").Value = "Till Settings" And rs.Fields("AccessTrue").Value = True Then
                    gCompany_TillSettings = True
                    NewMainScreen.mnuTillSettings.Enabled = True
                End If

                If rs.Fields("AccessRightScreen").Value = "Customer List" And rs.Fields("AccessTrue").Value = True Then
                    gCustomers_CustomerList = True
                    NewMainScreen.mnuCustomerList.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Customer Payments" And rs.Fields("AccessTrue").Value = True Then
                    gCustomers_CustomerPayments = True
                    NewMainScreen.mnuCustomerPayments.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Sales" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_Sales = True
                    NewMainScreen.mnuSales.Enabled = True
                End If

                ' Some rights, such as Reports Sales, Products, Discount, Add Miscellaneous, No
                ' Sale and the two Disable rights, set only a global flag and change no menu item
                ' here.
                If rs.Fields("AccessRightScreen").Value = "Reports Sales" And rs.Fields("AccessTrue").Value = True Then
                    gReports_Sales = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Products" And rs.Fields("AccessTrue").Value = True Then
                    gProducts_Products = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Appointments" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_Appointments = True
                    NewMainScreen.mnuAppointments.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Discount" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_Discount = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Add Miscellaneous" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_AddMiscellaneous = True
                End If

                If rs.Fields("AccessRightScreen").Value = "Customer Payments" And rs.Fields("AccessTrue").Value = True Then
                    gCustomers_CustomerPayments = True
                    NewMainScreen.mnuCustomerPayments.Enabled = True
                End If

                If rs.Fields("AccessRightScreen").Value = "Refunds" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_Refunds = True
                    NewMainScreen.mnuRefunds.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Discount Reason Lists" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_DiscountReasonsList = True
                    NewMainScreen.mnu_DiscountReasonLists.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Petty Cash" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_PettyCash = True
                    NewMainScreen.mnuPettyCash.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Sales Enquiry" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_SalesEnquiry = True
                    NewMainScreen.mnuSalesEnquiry.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Cash Drawer" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_CashDrawer = True
                    NewMainScreen.mnuCashDrawer.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "End Of Day Balancing" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_EndOfDayBalancing = True
                    NewMainScreen.mnuEndOfDayBalancing.Enabled = True
                End If
                If rs.Fields("AccessRightScreen").Value = "End Of Day Denominations" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_EndOfDayBalancingDenominations = True
                    NewMainScreen.mnuEndOfDayDenominations.Enabled = True
                End If

                If rs.Fields("AccessRightScreen").Value = "No Sale" And rs.Fields("AccessTrue").Value = True Then
                    gSalesModule_NoSale = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Disable X Reading" And rs.Fields("AccessTrue").Value = True Then
                    gsalesModule_DisableXReading = True
                End If
                If rs.Fields("AccessRightScreen").Value = "Disable Viewing Current stocks" And rs.Fields("AccessTrue").Value = True Then
                    gDisableViewingCurrentstocks = True
                End If
                rs.MoveNext()

            End While
        End If
            rs.Close()
            rs = Nothing

            ' Closing the form is the success signal. Every failure path exits earlier and leaves
            ' the form open.
            Me.Close()
        Catch ex As Exception
            ' Any exception inside ValidateUser ends the login with a message box showing
            ' Err.Description, and the form stays open.
            MsgBox(Err.Description)

        End Try

    End Sub

    Private Sub txtPasscode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipeID.KeyPress, txtPasscode.KeyPress
        ' Enter, character code 13, in either the swipe or pass code box submits the login.
        ' Newlines are stripped from the swipe text first, since card readers can append one to
        ' the ID.
        If Asc(e.KeyChar()) = Keys.Enter Then
            txtSwipeID.Text = Removenewline(txtSwipeID.Text)
            ValidateUser()
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try

            ' The closing message is sent to the line display only when it is non-empty. Any error
            ' here is swallowed, so the application still exits.
            If getStringValue(CustomerDisplayClosingMessage, True) <> "" Then
                LineDisplayText(GetLineDisplayText(CustomerDisplayClosingMessage), "")
            End If
            Application.Exit()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on each activation, including after the clock-in dialog closes. It refreshes the
        ' branch code and puts focus in the swipe box when swiping is enabled, otherwise in the
        ' user-code box.
        GetBranchCodeDefined()

        If gHasSwipeFeature = True Then

            txtSwipeID.Focus()

        Else
            txtUserCode.Focus()
        End If

    End Sub

    Private Sub txtSwipeID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSwipeID.GotFocus
        CtrlDisplayAt = txtSwipeID
    End Sub
    Private Sub DisableCard()

    End Sub

    Private Sub txtSwipeID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSwipeID.TextChanged

    End Sub

    Private Sub cmdClockIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClockIn.Click
        ' Clock-in opens modally, so the login form waits until that dialog closes and is
        ' activated again.
        Dim frmclock As New frmClockIn
        frmclock.ShowDialog()
    End Sub
    Private Sub frmLogin_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

  
    Private Sub frmLogin_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            ' The gradient is drawn only when the colour scheme table has a Formgradient row for
            ' this form. Its BackColor and ForeColor strings are converted to colours and blended
            ' at an angle of -37 degrees across the client area.
            Dim rows() As DataRow = dt_ColorScheme_Control.Select("FormName='" & Me.Name & "' and ControlName='Formgradient'")
            If rows.Length > 0 Then
                Dim rect As Rectangle = Me.ClientRectangle
                Dim g As Graphics = e.Graphics
                Dim linearBrush As New Drawing2D.LinearGradientBrush( _
                    rect, _
                    DirectCast(New ColorConverter().ConvertFromString(rows(0).Item("BackColor")), Color), _
                    DirectCast(New ColorConverter().ConvertFromString(rows(0).Item("ForeColor")), Color), _
                    -37.0F)
                g.FillRectangle(linearBrush, rect)
                linearBrush.Dispose()


            End If
            ' The logo is loaded from Images\login.png under the startup folder. If it fails to
            ' load, the exception is swallowed and only the gradient, if any, is shown.
            Dim img As New Bitmap(Application.StartupPath & "\Images\login.png")

            ' The logo is shrunk only when it is taller than the space above Panel1. For example,
            ' Panel1.Top 200 and an image height 400 give ratio 0.5; a shorter image keeps ratio 1
            ' and is drawn at full size.
            Dim ratio As Decimal = 1
            If Panel1.Top < img.Height Then

                ratio = Panel1.Top / img.Height
            End If

            Dim imgscale As New Bitmap(CInt(img.Width * ratio), CInt(img.Height * ratio))

            ' Centres the scaled logo horizontally on the form and vertically within the band
            ' above Panel1. For example, a form 800 wide and a logo 300 wide give x = 250.
            Dim x As Integer = (Me.Width / 2 - imgscale.Width / 2)
            Dim y As Integer = (Panel1.Top / 2 - imgscale.Height / 2)
            Dim g1 As Graphics = Graphics.FromImage(imgscale)
            ' The original image is drawn at the scaled bitmap's width and height, so the resize
            ' happens here in DrawImage.
            e.Graphics.DrawImage(img, x, y, imgscale.Width, imgscale.Height)
            g1.Dispose()
            imgscale.Dispose()
            img.Dispose()

        Catch

        End Try
    End Sub


    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click

    End Sub

End Class
