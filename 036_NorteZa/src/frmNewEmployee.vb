''' <summary>
''' Creates or edits one employee login row in User_Logins, depending on Mode, which the caller sets
''' along with SelectedUserCode before the form loads. Load reads the branch, biometric and
''' group-access settings, then either clears the fields for Add or fills them from the database for
''' Modify, and builds the access-rights tree. Save runs ValidateForm and then AddNewRecord or
''' UpdateRecord. Each of these logs a salary entry when the type or amount differs from the values
''' kept in control Tags, adds an unseen title to Titles_Master, and applies a chosen access group.
''' The shared rsUser recordset is reused by all three data methods, so each checks its state and
''' closes it before opening it again.
''' </summary>
Public Class frmNewEmployee
    ''' <summary>
    ''' Shared by FillRecord, AddNewRecord and UpdateRecord. Conn.Execute results are also assigned
    ''' to it, which is why its state is checked before each Open.
    ''' </summary>
    Dim rsUser As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' Expected to be "Add" or "Modify"; any other value skips the mode setup on load, and Save
    ''' then does nothing. A successful add switches it to "Modify" so later saves update the same
    ''' row.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' FillRecord's query reads this field, not the argument passed to FillRecord.
    ''' </summary>
    Public SelectedUserCode As String
    Dim verificationcode As String

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub frmNewEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no branch code the form stays blank: the mode setup and the access-rights tree are
        ' both skipped.
        If GetBranchCodeDefined() = False Then
            Exit Sub
        End If
        prcSetColours(Me)
        ' This is the default for new employees; in Modify mode FillRecord overwrites it with the
        ' stored type, or with "Permanent" when that is null.
        cmbEmployeeType.Text = "Permanent"
        ' The fingerprint buttons are made visible here only when the biometric setting is "Yes";
        ' FillRecord hides the clear button again when it is not.
        If HasBiometric = "Yes" Then
            cmdClearFingerPrints.Visible = True
            cmdFingerPrint1.Visible = True
            cmdFingerPrint2.Visible = True
        End If

        If AccessRightsbyGroup = "Yes" Then
            cmbAccessGroup.Visible = True
            lblstaffgroup.Visible = True

            ' Offers only group codes listed in AccessRights_Employees that are not themselves
            ' login user codes.
            FillCombo1(cmbAccessGroup, "Select distinct User_Code from AccessRights_Employees where User_Code not in (select Usr_Code  from User_Logins)")

        Else
            cmbAccessGroup.Visible = False
            lblstaffgroup.Visible = False

        End If

        ' In Add mode, enrolment stays off until the first save succeeds; cmdSave_Click_1 then
        ' enables the buttons.
        If Mode = "Add" Then
            IntialiseAdd()
            cmdClearFingerPrints.Visible = False
            cmdFingerPrint1.Enabled = False
            cmdFingerPrint2.Enabled = False

        ElseIf Mode = "Modify" Then
            ' The title list is filled before FillRecord sets cmbTitle.Text, so the stored title
            ' appears among the choices.
            FillCombo(cmbTitle, "Select Distinct(Title_Name) from Titles_Master")
            FillRecord(SelectedUserCode)
            ' The user code is the key UpdateRecord uses to find the row, so it cannot be changed
            ' here.
            txtUserName.Enabled = False
        End If
        ' The tree is built in both modes, and also when Mode is neither value.
        LoadAccessRights()
        NetResize1.Refresh()
    End Sub

    ''' <summary>
    ''' Builds a two-level tree: one top node per AccessModule and one child per non-empty
    ''' AccessScreen. It relies on the ORDER BY keeping each module's rows together; unsorted rows
    ''' would give the same module several top nodes. ModIndex can stand for a node's position
    ''' because the tree is cleared first and modules are only ever appended.
    ''' </summary>
    Private Sub LoadAccessRights()
        Dim rsAccess As New ADODB.Recordset
        ' A static, read-only cursor is used because the rows are only read forward once.
        rsAccess.Open("SELECT * from AccessRightsScreen ORDER BY AccessModule,AccessScreen", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Dim ModIndex, ScrIndex As Integer
        ' strModule starts as Nothing, which VB treats as equal to "", so the first row always
        ' takes the first branch below.
        Dim strModule As String
        If Not rsAccess.EOF Then


            tvwAccessRights.Nodes.Clear()
            Do While Not rsAccess.EOF

                ' Worked example: rows (Sales, Invoice), (Sales, Returns), (Stock, "") give node 0
                ' "Sales" with two children and node 1 "Stock" with none. Each module node's Tag
                ' takes the AccessRightID of that module's first row.
                If strModule = "" Then
                    ModIndex = 0
                    tvwAccessRights.Nodes.Add(rsAccess.Fields("AccessModule").Value)
                    tvwAccessRights.Nodes(ModIndex).Tag = rsAccess.Fields("AccessRightID").Value
                    ScrIndex = 0
                ElseIf strModule <> rsAccess.Fields("AccessModule").Value Then
                    ModIndex = ModIndex + 1
                    tvwAccessRights.Nodes.Add(rsAccess.Fields("AccessModule").Value)
                    tvwAccessRights.Nodes(ModIndex).Tag = rsAccess.Fields("AccessRightID").Value
                    ScrIndex = 0
                ElseIf strModule = rsAccess.Fields("AccessModule").Value Then

                    ' The next screen's index is the number of screens the module holds so far: a row
                    ' with no screen adds none.
                    ScrIndex = tvwAccessRights.Nodes(ModIndex).Nodes.Count
                End If

                ' A row with an empty screen adds only its module. Its AccessRightID is kept only
                ' if it is the module's first row.
                If rsAccess.Fields("AccessScreen").Value <> "" Then
                    tvwAccessRights.Nodes(ModIndex).Nodes.Add(rsAccess.Fields("AccessScreen").Value)
                    ' The child Tag carries the screen name and its AccessRightID in one string,
                    ' joined by a fixed separator.
                    tvwAccessRights.Nodes(ModIndex).Nodes(ScrIndex).Tag = rsAccess.Fields("AccessScreen").Value & "¬~ " & rsAccess.Fields("AccessRightID").Value
                End If

                strModule = rsAccess.Fields("AccessModule").Value
                rsAccess.MoveNext()

            Loop

        End If


    End Sub

    ''' <summary>
    ''' Returns True only after the insert has run. A user code that already exists, or a swipe ID
    ''' used by a non-deleted user, is refused first with a message and False.
    ''' </summary>
    Private Function AddNewRecord() As Boolean
        Try
            Dim rsDetails As ADODB.Recordset
            ' This check has no Is_Deleted filter, so a deleted user's code still blocks reuse.
            ' The swipe check below skips deleted rows.
            rsUser = Conn.Execute("Select usr_code from User_Logins where usr_Code='" & FixQuotes(txtUserName.Text) & "'")
            If Not rsUser.EOF Then
                MsgBox("User Code already Exists,Please enter different User Code", MsgBoxStyle.Information, AppTitle)
                AddNewRecord = False
                Exit Function
            End If
            ' A blank swipe ID skips the uniqueness check, so any number of users may have none.
            If Len(Trim(txtSwipeID.Text)) > 0 Then
                rsUser = Conn.Execute("Select usr_code from User_Logins where SwipeId='" & FixQuotes(txtSwipeID.Text) & "' and Is_Deleted='N'")
                If Not rsUser.EOF Then
                    MsgBox("Swipe Code already Exists,Please enter different Swipe Code", MsgBoxStyle.Information, AppTitle)
                    AddNewRecord = False
                    Exit Function
                End If
            End If
            ' Closes whichever recordset the checks above left open, before rsUser is reopened for
            ' writing.
            If rsUser.State = ADODB.ObjectStateEnum.adStateOpen Then
                rsUser.Close()
            End If


            ' Top 1 only opens an updatable recordset for AddNew; the existing row it returns is
            ' not changed.
            rsUser.Open("Select Top 1 * from User_Logins", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsUser.AddNew()
            rsUser.Fields("Usr_Code").Value = txtUserName.Text
            rsUser.Fields("Usr_password").Value = txtPassword.Text
            rsUser.Fields("Usr_Title").Value = cmbTitle.Text
            rsUser.Fields("Usr_FName").Value = txtFirstName.Text
            rsUser.Fields("Usr_MName").Value = txtMiddleName.Text
            rsUser.Fields("Usr_LName").Value = txtLastName.Text
            rsUser.Fields("Usr_Address").Value = txtAddress.Text
            rsUser.Fields("Usr_Town").Value = txtTown.Text
            rsUser.Fields("Usr_County").Value = txtCounty.Text
            rsUser.Fields("Usr_PostCode").Value = txtPostCode.Text
            ' Line breaks, such as a scanner's trailing Enter, are removed before the swipe ID is
            ' stored.
            rsUser.Fields("SwipeID").Value = Removenewline(txtSwipeID.Text)
            rsUser.Fields("Usr_PhoneNo").Value = txtPhoneNo.Text
            rsUser.Fields("Usr_MobileNo").Value = txtMobileNo.Text
            rsUser.Fields("Usr_emailID").Value = txtEmail.Text
            rsUser.Fields("ExternalEmployee").Value = IIf(chkExternal.Checked, 1, 0)
            rsUser.Fields("CreatedBy").Value = gUserID
            rsUser.Fields("CreatedDateTime").Value = Now
            rsUser.Fields("ModifiedBy").Value = gUserID
            rsUser.Fields("ModifiedDateTime").Value = Now
            ' Called while the new row is still pending and before SalaryType and Amount are set.
            ' It compares the form values with the Tags, which only FillRecord assigns in this
            ' form.
            CheckandUpdatePaymentLog()
            rsUser.Fields("SalaryType").Value = cmbEmployeeType.Text
            rsUser.Fields("Amount").Value = txtAmount.Text
            rsUser.Fields("Br_Code").Value = gBranchCode
            rsUser.Fields("AccessGroup").Value = FixQuotes(cmbAccessGroup.Text)
            rsUser.Update()
            ' True only once the employee is written: an error before this returns False, so the screen stays adding.
            AddNewRecord = True
            rsDetails = New ADODB.Recordset
            ' Any title typed that is not yet in Titles_Master is added, so the next load offers
            ' it in the list.
            rsDetails = Conn.Execute("Select * from Titles_Master where Title_Name='" & FixQuotes(cmbTitle.Text) & "'")
            If rsDetails.EOF = True Then
                Conn.Execute("Insert into Titles_Master values('" & FixQuotes(cmbTitle.Text) & "')")
            End If

            rsDetails.Close()
            rsUser.Close()
            ' The group is applied only when one is chosen; the procedure receives the group first
            ' and the user code second.
            If cmbAccessGroup.Text <> "" Then
                ExcuteQry_SqlConn_Scalar("InsertorUpdateccessRightsGroup '" & FixQuotes(cmbAccessGroup.Text) & "','" & FixQuotes(txtUserName.Text) & "'")

            End If

            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try


    End Function

    ''' <summary>
    ''' Checks run in screen order and stop at the first failure, so only one problem is reported at
    ''' a time. The result is True only when every check passes.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True

        If Not Vldn_CheckNotNull(cmbTitle, "Title") Then
            ValidateForm = False
            Exit Function
        End If
        If Not Vldn_JnkData("Name", "Title", cmbTitle.Text, cmbTitle) Then
            ValidateForm = False
            Exit Function
        End If
        If Not Vldn_CheckNotNull(txtFirstName, "First Name") Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_JnkData("Name", "First Name", txtFirstName.Text, txtFirstName) Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_JnkData("Name", "Middle Name", txtMiddleName.Text, txtMiddleName) Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_CheckNotNull(txtLastName, "Last Name") Then
            ValidateForm = False
            Exit Function
        End If
        If Not Vldn_JnkData("Name", "Last Name", txtLastName.Text, txtLastName) Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_CheckNotNull(txtAddress, "Address") Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_CheckNotNull(txtTown, "Town") Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_JnkData("Name", "Town", txtTown.Text, txtTown) Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_CheckNotNull(txtCounty, "County") Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_JnkData("Name", "County", txtCounty.Text, txtCounty) Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_CheckNotNull(txtPostCode, "PostCode") Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_JnkData("Name", "Post Code", txtPostCode.Text, txtPostCode) Then
            ValidateForm = False
            Exit Function
        End If

        ' Email is optional; it is checked only when something has been entered.
        If Len(txtEmail.Text) > 0 Then
            If Not ValidateForEMail(txtEmail.Text) Then
                MsgBox("Please enter Valid Email", vbInformation, AppTitle)
                txtEmail.Focus()
                ValidateForm = False
                Exit Function
            End If
        End If

        ' Blank and zero amounts are both refused. The second test compares the text with the
        ' number 0 using VB conversion, so "0.00" is refused and "5" passes.
        If Trim(txtAmount.Text) = "" Then
            MsgBox("Please enter Amount greater than 0", vbInformation, AppTitle)
            txtAmount.Focus()
            ValidateForm = False
            Exit Function

        ElseIf Len(txtAmount.Text) > 0 And txtAmount.Text = 0 Then
            MsgBox("Please enter Amount greater than 0", vbInformation, AppTitle)
            txtAmount.Focus()
            ValidateForm = False
            Exit Function
        End If

        ' User id and passcode come last, after the personal details.
        If Not Vldn_CheckNotNull(txtUserName, "User Id") Then
            ValidateForm = False
            Exit Function
        End If

        If Not Vldn_CheckNotNull(txtPassword, "PassCode") Then
            ValidateForm = False
            Exit Function
        End If

        ' The access group is asked for only where access rights go by group; otherwise its box is hidden.
        If AccessRightsbyGroup = "Yes" AndAlso Not Vldn_CheckNotNull(cmbAccessGroup, "Access Group") Then
            ValidateForm = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' The passcode is limited by onlyNumbers with the same arguments as the user code below.
    ''' </summary>
    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress

        onlyNumbers(txtPassword, e, False, False) 'Send False for additional periods' & commas
    End Sub

    Private Sub txtUserName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserName.KeyPress
        onlyNumbers(txtUserName, e, False, False) 'Send False for additional periods' & commas
    End Sub

    ''' <summary>
    ''' Clears only the text boxes and combo boxes directly inside GroupBox1; controls elsewhere
    ''' keep their values. The access checkboxes are reset one by one below.
    ''' </summary>
    Private Sub IntialiseAdd()
        Dim ctrl As Control
        For Each ctrl In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
                ctrl.Enabled = True

            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        ' The amount starts at "0", so ValidateForm forces the user to enter a positive amount
        ' before the first save.
        txtAmount.Text = "0"
        chkAdmin.Checked = False
        chkDiscount.Checked = False
        chkProducts.Checked = False
        chkPurchaseOrders.Checked = False
        chkReports.Checked = False
        chkSales.Checked = False
        chkStockMaintainace.Checked = False

        FillCombo(cmbTitle, "Select Distinct(Title_Name) from Titles_Master")
        cmbTitle.Focus()
    End Sub

    ''' <summary>
    ''' The UserCode argument is not read here; the row is found by SelectedUserCode.
    ''' </summary>
    Private Sub FillRecord(ByVal UserCode As VariantType)
        cmdFingerPrint1.Enabled = True
        cmdFingerPrint2.Enabled = True
        cmdClearFingerPrints.Enabled = True
        If rsUser.State = ADODB.ObjectStateEnum.adStateOpen Then
            rsUser.Close()
        End If
        rsUser.Open("Select * from User_Logins where Usr_Code='" & FixQuotes(SelectedUserCode) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsUser.EOF Then
            ' These first six fields are assigned directly, while the address and contact fields
            ' below go through getStringValue.
            txtUserName.Text = rsUser.Fields("Usr_Code").Value
            txtPassword.Text = rsUser.Fields("Usr_password").Value
            cmbTitle.Text = rsUser.Fields("Usr_Title").Value
            txtFirstName.Text = rsUser.Fields("Usr_FName").Value
            txtMiddleName.Text = rsUser.Fields("Usr_MName").Value
            txtLastName.Text = rsUser.Fields("Usr_LName").Value

            txtAddress.Text = getStringValue(rsUser.Fields("Usr_Address").Value, True)
            txtTown.Text = getStringValue(rsUser.Fields("Usr_Town").Value, True)
            txtCounty.Text = getStringValue(rsUser.Fields("Usr_County").Value, True)
            txtPostCode.Text = getStringValue(rsUser.Fields("Usr_PostCode").Value, True)
            txtPhoneNo.Text = getStringValue(rsUser.Fields("Usr_PhoneNo").Value, True)
            txtMobileNo.Text = getStringValue(rsUser.Fields("Usr_MobileNo").Value, True)
            txtEmail.Text = getStringValue(rsUser.Fields("Usr_emailID").Value, True)

            ' Null values fall back to defaults: SalaryType becomes "Permanent", Amount becomes
            ' "0" and SwipeID becomes "0".
            cmbEmployeeType.Text = IIf(IsDBNull(rsUser.Fields("SalaryType").Value), "Permanent", rsUser.Fields("SalaryType").Value)
            txtAmount.Text = IIf(IsDBNull(rsUser.Fields("Amount").Value), "0", rsUser.Fields("Amount").Value)
            txtSwipeID.Text = IIf(IsDBNull(rsUser.Fields("SwipeID").Value), "0", rsUser.Fields("SwipeID").Value)
            'The following are for audit purposes
            cmbEmployeeType.Tag = IIf(IsDBNull(rsUser.Fields("SalaryType").Value), "Permanent", rsUser.Fields("SalaryType").Value)
            txtAmount.Tag = IIf(IsDBNull(rsUser.Fields("Amount").Value), "0", rsUser.Fields("Amount").Value)

            ' The checkbox follows the stored ExternalEmployee flag; AddNewRecord and UpdateRecord
            ' write it back as 1 or 0.
            chkExternal.Checked = IIf(rsUser.Fields("ExternalEmployee").Value = True, 1, 0)
            cmbAccessGroup.Text = getStringValue(rsUser.Fields("AccessGroup").Value, True)
            ' A fingerprint button turns green when its template column holds data. A null column
            ' leaves the button's colour as it was.
            If HasBiometric = "Yes" Then
                If Not IsDBNull(rsUser.Fields("UserBiometric1").Value) Then
                    cmdFingerPrint1.BackColor = Color.Green
                End If
                If Not IsDBNull(rsUser.Fields("UserBiometric2").Value) Then
                    cmdFingerPrint2.BackColor = Color.Green
                End If
            Else
                cmdClearFingerPrints.Visible = False
                cmdFingerPrint1.Enabled = False
                cmdFingerPrint2.Enabled = False
            End If
        End If
        ' The recordset is closed after reading, so UpdateRecord always opens a fresh copy of the
        ' row.
        rsUser.Close()
    End Sub

    ''' <summary>
    ''' Finds the row by the locked user code and writes every field back. On success it closes the
    ''' form; after a swipe clash or an error the form stays open.
    ''' </summary>
    Private Sub UpdateRecord()
        Try

            If Len(Trim(txtSwipeID.Text)) > 0 Then
                ' The current user is left out of this check, so keeping your own swipe ID passes.
                rsUser = Conn.Execute("Select usr_code from User_Logins where SwipeId='" & FixQuotes(txtSwipeID.Text) & "' and Is_Deleted='N' and Usr_Code<>'" & FixQuotes(txtUserName.Text) & "'")
                If Not rsUser.EOF Then
                    MsgBox("Swipe Code already Exists,Please enter different Swipe Code", MsgBoxStyle.Information, AppTitle)

                    Exit Sub
                End If
            End If


            If rsUser.State = ADODB.ObjectStateEnum.adStateOpen Then
                rsUser.Close()
            End If
            rsUser.Open("Select * from User_Logins where Usr_Code='" & FixQuotes(txtUserName.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' If no row matches, nothing is written to User_Logins, but the title, group and
            ' success steps below still run.
            If Not rsUser.EOF Then
                rsUser.Fields("Usr_password").Value = txtPassword.Text
                rsUser.Fields("Usr_Title").Value = cmbTitle.Text
                rsUser.Fields("Usr_FName").Value = txtFirstName.Text
                rsUser.Fields("Usr_MName").Value = txtMiddleName.Text
                rsUser.Fields("Usr_LName").Value = txtLastName.Text
                rsUser.Fields("Usr_Address").Value = txtAddress.Text
                rsUser.Fields("Usr_Town").Value = txtTown.Text
                rsUser.Fields("Usr_County").Value = txtCounty.Text
                rsUser.Fields("Usr_PostCode").Value = txtPostCode.Text
                rsUser.Fields("Usr_PhoneNo").Value = txtPhoneNo.Text
                rsUser.Fields("Usr_MobileNo").Value = txtMobileNo.Text
                rsUser.Fields("Usr_emailID").Value = txtEmail.Text
                rsUser.Fields("ExternalEmployee").Value = IIf(chkExternal.Checked, 1, 0)
                rsUser.Fields("Br_Code").Value = gBranchCode
                ' Runs before SalaryType and Amount are overwritten. It compares the new form
                ' values with the Tags FillRecord stored from the database.
                CheckandUpdatePaymentLog()
                rsUser.Fields("SalaryType").Value = cmbEmployeeType.Text
                rsUser.Fields("Amount").Value = txtAmount.Text
                rsUser.Fields("SwipeID").Value = Removenewline(txtSwipeID.Text)
                rsUser.Fields("ModifiedBy").Value = gUserID
                rsUser.Fields("ModifiedDateTime").Value = Now
                rsUser.Fields("AccessGroup").Value = FixQuotes(cmbAccessGroup.Text)
                rsUser.Update()
            End If
            Dim rsDetails As New ADODB.Recordset
            rsDetails = Conn.Execute("Select * from Titles_Master where Title_Name='" & FixQuotes(cmbTitle.Text) & "'")
            If rsDetails.EOF = True Then
                Conn.Execute("Insert into Titles_Master values('" & FixQuotes(cmbTitle.Text) & "')")
            End If

            rsDetails.Close()
            rsUser.Close()

            If cmbAccessGroup.Text <> "" Then
                ExcuteQry_SqlConn_Scalar("InsertorUpdateccessRightsGroup '" & FixQuotes(cmbAccessGroup.Text) & "','" & FixQuotes(txtUserName.Text) & "'")

            End If


            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            ' Modify closes the form after saving, while Add keeps it open in Modify mode.
            Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Save dispatches on Mode, and ValidateForm must pass before anything is written.
    ''' </summary>
    Private Sub cmdSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Mode = "Add" Then
            If ValidateForm() Then
                If AddNewRecord() Then
                    ' Later saves on this form update the new user, and fingerprint enrolment
                    ' becomes available now that the user code exists.
                    Mode = "Modify"
                    txtUserName.Enabled = False
                    cmdClearFingerPrints.Enabled = True
                    cmdFingerPrint1.Enabled = True
                    cmdFingerPrint2.Enabled = True
                End If
            End If
        ElseIf Mode = "Modify" Then
            If ValidateForm() Then
                UpdateRecord()
            End If
        End If

    End Sub

    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The form closes only when the user confirms.
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Checking Admin greys out every individual right without changing whether each one is ticked.
    ''' </summary>
    Private Sub chkAdmin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdmin.CheckedChanged
        If chkAdmin.Checked = True Then
            chkSales.Enabled = False
            chkDiscount.Enabled = False
            chkProducts.Enabled = False
            chkPurchaseOrders.Enabled = False
            chkReports.Enabled = False
            chkStockMaintainace.Enabled = False
            chkCustomers.Enabled = False
        Else
            chkSales.Enabled = True
            chkDiscount.Enabled = True
            chkProducts.Enabled = True
            chkPurchaseOrders.Enabled = True
            chkReports.Enabled = True
            chkStockMaintainace.Enabled = True
            chkCustomers.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds one User_Salary_Log row when the salary type or amount differs from its Tag. For
    ''' example, Tag "Permanent"/"25000" against form "Temp"/"25000" logs Temp, 25000. A separate
    ''' recordset is used, so rsUser's pending edit is left alone.
    ''' </summary>
    Private Sub CheckandUpdatePaymentLog()
        Dim rsLog As New ADODB.Recordset
        If cmbEmployeeType.Tag <> cmbEmployeeType.Text Or txtAmount.Tag <> txtAmount.Text Then
            rsLog.Open("Select * from User_Salary_Log", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsLog.AddNew()
            ' The log ID comes from GetMaxID for this table and is converted to Decimal.
            rsLog.Fields("UserPaymentLogID").Value = CDec(GetMaxID("User_Salary_Log"))
            rsLog.Fields("UserCode").Value = txtUserName.Text
            rsLog.Fields("SalaryType").Value = cmbEmployeeType.Text
            rsLog.Fields("Amount").Value = txtAmount.Text
            rsLog.Fields("ModifiedBy").Value = gUserID
            rsLog.Update()
            rsLog.Close()
        End If
    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        ' This call differs from the passcode and user id calls only in its last argument.
        onlyNumbers(txtAmount, e, False, True) 'Send False for additional periods' & commas
    End Sub

    ''' <summary>
    ''' Only "Permanent" and "Temp" change the label; any other type leaves the previous text.
    ''' </summary>
    Private Sub cmbEmployeeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmployeeType.SelectedIndexChanged
        If cmbEmployeeType.Text = "Permanent" Then
            lblSalaryDef.Text = "Salary/Year"
        End If
        If cmbEmployeeType.Text = "Temp" Then
            lblSalaryDef.Text = "Salary/Hour"
        End If
    End Sub

    ''' <summary>
    ''' Opens the salary log for the user code currently shown, and waits until that window is
    ''' closed.
    ''' </summary>
    Private Sub cmdPaymentLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaymentLog.Click
        Dim frmEmpPaymentLog As New frmEmployeePaymentLog
        frmEmpPaymentLog.SelectedUser = txtUserName.Text
        frmEmpPaymentLog.ShowDialog()

    End Sub

    Private Sub cmdFingerPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFingerPrint1.Click
        ' Starts the biometric tool with slash-separated arguments: action, user code, finger slot
        ' and sqlstr. It does not wait for the tool, so the button colour is not updated here.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Biometric\Biometric.exe", "Enroll" & "/" & txtUserName.Text & "/" & "1" & "/" & sqlstr)
    End Sub

    Private Sub cmdFingerPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFingerPrint2.Click
        System.Diagnostics.Process.Start(Application.StartupPath & "\Biometric\Biometric.exe", "Enroll" & "/" & txtUserName.Text & "/" & "2" & "/" & sqlstr)
    End Sub
    ''' <summary>
    ''' Builds a digit string from the current time: day, month, year, minute, second and
    ''' millisecond, without the hour. Year.ToString("00") still gives every digit of the year, and
    ''' milliseconds are padded to four, so 42 becomes "0042".
    ''' </summary>
    Function getstringvaluefordate() As String

        Dim myDate As DateTime = Now()

        Return myDate.Day.ToString("00") & myDate.Month.ToString("00") & myDate.Year.ToString("00") & myDate.Minute.ToString("00") & myDate.Second.ToString("00") & myDate.Millisecond.ToString("0000")

    End Function

    Private Sub cmdClearFingerPrints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearFingerPrints.Click
        ' Clears both stored templates at once, without asking for confirmation. The button
        ' colours are not reset here.
        ExcuteQry_SqlConn_Scalar("Update User_Logins set UserBiometric1=null,UserBiometric2=null where usr_code='" & FixQuotes(txtUserName.Text) & "'")
    End Sub

    Private Sub frmNewEmployee_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter

    End Sub

    Private Sub txtSwipeID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSwipeID.TextChanged

    End Sub

    Private Sub txtSwipeID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSwipeID.KeyPress
        ' A scanner ends its input with Enter, which arrives as character 13. The text is cleaned
        ' with the same Removenewline that is applied again on save.
        If Asc(e.KeyChar) = 13 Then 'vbEnter - to allow for scanners
            txtSwipeID.Text = ModColorSchemes.Removenewline(txtSwipeID.Text)
        End If
    End Sub
End Class
