' Edits per-screen access rights for one login or one named group, with the screens split across
' eight module lists. Load fills each checked list with a leading Select All row followed by the
' screens of its module, and fills the user combo. Picking an entry in the combo clears every
' check, checks the screens stored with AccessTrue=1 for that code, and sets each Select All whose
' screens are all checked. Save walks every list and updates or inserts one AccessRights_Employees
' row per screen and code, with AccessTrue 1 or 0; in group mode it then copies the group's flags
' onto the logins assigned to that group. The per-list handlers keep each Select All row in step
' with its screen rows.
Imports ADODB
Imports System.Windows.Forms
Public Class frmAccessRights

    ''' <summary>
    ''' Closes the form without saving, so any check changes made since the last Save are dropped.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the eight module lists and the user combo. Each list gets its Select All entry before
    ''' FillList1 runs, so Select All sits at index 0 and the screens follow from index 1; the
    ''' handlers, Save and the combo handler all depend on that layout.
    ''' </summary>
    Private Sub frmAccessRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        ' Builds entries of the form code-title first-name last-name for logins not marked
        ' deleted, leaving out code '0001'. The dash after the code is what Save and the combo
        ' handler split on.
        FillCombo1(cmbUserList, "Select Usr_Code + '-' + Usr_Title + ' ' + Usr_FName  + ' ' + Usr_LName as User1 from User_Logins where Is_Deleted='N' and Usr_Code<>'0001'")

        ' Added first so it takes index 0 and the screen rows start at 1.
        chkCompanyInfo.Items.Add("Select All")
        ' The value of lAppType is spliced in as a column name of AccessRightsScreen, so only
        ' screens whose column for that value equals 1 are listed; distinct keeps a screen name
        ' from appearing twice in one module.
        FillList1(chkCompanyInfo, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Company Information' and " & lAppType & "=1")
        chkCustomers.Items.Add("Select All")
        FillList1(chkCustomers, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Customers'  and " & lAppType & "=1")
        chkEmployeeInfo.Items.Add("Select All")
        FillList1(chkEmployeeInfo, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Employees'  and " & lAppType & "=1")
        chkProducts.Items.Add("Select All")
        FillList1(chkProducts, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Products Module'  and " & lAppType & "=1")
        chkPurchase.Items.Add("Select All")
        FillList1(chkPurchase, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Purchase Orders'  and " & lAppType & "=1")
        chkReports.Items.Add("Select All")
        FillList1(chkReports, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Reports'  and " & lAppType & "=1")
        chkSales.Items.Add("Select All")
        FillList1(chkSales, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Sales Module'  and " & lAppType & "=1")
        chkStockMaintainance.Items.Add("Select All")
        FillList1(chkStockMaintainance, "Select distinct(AccessScreen) from AccessRightsScreen where AccessModule='Inventory'  and " & lAppType & "=1")
        ' Group mode shows the new-group button. In both modes the combo is editable, so a code
        ' can be typed as well as picked.
        If AccessRightsbyGroup = "Yes" Then
            cmdCreateNewGroup.Visible = True
            cmbUserList.DropDownStyle = ComboBoxStyle.DropDown
            ' Group codes are the User_Code values in AccessRights_Employees that match no login
            ' code, so a group's rights live in the same table as user rights under a code that no
            ' login owns.
            FillCombo1(cmbUserList, "Select distinct User_Code from AccessRights_Employees where User_Code not in (select Usr_Code  from User_Logins)")
        Else
            cmdCreateNewGroup.Visible = False
            cmbUserList.DropDownStyle = ComboBoxStyle.DropDown
            ' Outside group mode the combo holds bare login codes with no dash, so the Split in
            ' Save and in the combo handler returns the whole text.
            FillCombo1(cmbUserList, "Select distinct  Usr_Code  from User_Logins where is_deleted='N'")
        End If

    End Sub

    ''' <summary>
    ''' Keeps the Company Information list consistent. When the Select All row is the selected row,
    ''' its checked state is copied to every screen row. Afterwards, if any screen row is unchecked,
    ''' Select All is unchecked. Example: with Select All, A and B all checked, unchecking B skips
    ''' the first block because index 0 is not selected, and the second loop clears Select All.
    ''' </summary>
    Private Sub chkCompanyInfo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCompanyInfo.SelectedIndexChanged
        If chkCompanyInfo.GetSelected(0) = True Then
            If chkCompanyInfo.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkCompanyInfo.Items.Count - 1
                    chkCompanyInfo.SetItemChecked(i, True)
                Next
            End If
            ' A separate If rather than Else, but the two tests exclude each other, so exactly one
            ' of the two loops runs.
            If chkCompanyInfo.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkCompanyInfo.Items.Count - 1
                    chkCompanyInfo.SetItemChecked(i, False)
                Next
            End If
        End If

        ' Runs whether or not Select All was selected, so a Select All left checked while a screen
        ' is unchecked is corrected; this loop only ever clears Select All and never sets it.
        For i As Integer = 1 To chkCompanyInfo.Items.Count - 1
            If chkCompanyInfo.GetItemChecked(i) = False Then
                chkCompanyInfo.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Select All sync as the Company Information handler, applied to the Customers list.
    ''' </summary>
    Private Sub chkCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomers.SelectedIndexChanged
        If chkCustomers.GetSelected(0) = True Then
            If chkCustomers.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkCustomers.Items.Count - 1
                    chkCustomers.SetItemChecked(i, True)
                Next
            End If
            If chkCustomers.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkCustomers.Items.Count - 1
                    chkCustomers.SetItemChecked(i, False)
                Next
            End If
        End If

        For i As Integer = 1 To chkCustomers.Items.Count - 1
            If chkCustomers.GetItemChecked(i) = False Then
                chkCustomers.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Select All sync, applied to the Employees list.
    ''' </summary>
    Private Sub chkEmployeeInfo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmployeeInfo.SelectedIndexChanged
        If chkEmployeeInfo.GetSelected(0) = True Then
            If chkEmployeeInfo.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkEmployeeInfo.Items.Count - 1
                    chkEmployeeInfo.SetItemChecked(i, True)
                Next
            End If
            If chkEmployeeInfo.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkEmployeeInfo.Items.Count - 1
                    chkEmployeeInfo.SetItemChecked(i, False)
                Next
            End If
        End If

        For i As Integer = 1 To chkEmployeeInfo.Items.Count - 1
            If chkEmployeeInfo.GetItemChecked(i) = False Then
                chkEmployeeInfo.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Select All sync, applied to the Products Module list.
    ''' </summary>
    Private Sub chkProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProducts.SelectedIndexChanged
        If chkProducts.GetSelected(0) = True Then
            If chkProducts.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkProducts.Items.Count - 1
                    chkProducts.SetItemChecked(i, True)
                Next
            End If
            If chkProducts.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkProducts.Items.Count - 1
                    chkProducts.SetItemChecked(i, False)
                Next
            End If
        End If

        For i As Integer = 1 To chkProducts.Items.Count - 1
            If chkProducts.GetItemChecked(i) = False Then
                chkProducts.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Select All sync, applied to the Purchase Orders list.
    ''' </summary>
    Private Sub chkPurchase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPurchase.SelectedIndexChanged
        If chkPurchase.GetSelected(0) = True Then
            If chkPurchase.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkPurchase.Items.Count - 1
                    chkPurchase.SetItemChecked(i, True)
                Next
            End If
            If chkPurchase.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkPurchase.Items.Count - 1
                    chkPurchase.SetItemChecked(i, False)
                Next
            End If
        End If

        For i As Integer = 1 To chkPurchase.Items.Count - 1
            If chkPurchase.GetItemChecked(i) = False Then
                chkPurchase.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Select All sync, applied to the Reports list.
    ''' </summary>
    Private Sub chkReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReports.SelectedIndexChanged
        If chkReports.GetSelected(0) = True Then
            If chkReports.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkReports.Items.Count - 1
                    chkReports.SetItemChecked(i, True)
                Next
            End If
            If chkReports.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkReports.Items.Count - 1
                    chkReports.SetItemChecked(i, False)
                Next
            End If
        End If

        For i As Integer = 1 To chkReports.Items.Count - 1
            If chkReports.GetItemChecked(i) = False Then
                chkReports.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Select All sync, applied to the Sales Module list.
    ''' </summary>
    Private Sub chkSales_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSales.SelectedIndexChanged
        If chkSales.GetSelected(0) = True Then
            If chkSales.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkSales.Items.Count - 1
                    chkSales.SetItemChecked(i, True)
                Next
            End If
            If chkSales.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkSales.Items.Count - 1
                    chkSales.SetItemChecked(i, False)
                Next
            End If
        End If

        For i As Integer = 1 To chkSales.Items.Count - 1
            If chkSales.GetItemChecked(i) = False Then
                chkSales.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same Select All sync, applied to the Inventory list.
    ''' </summary>
    Private Sub chkStockMaintainance_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStockMaintainance.SelectedIndexChanged
        If chkStockMaintainance.GetSelected(0) = True Then
            If chkStockMaintainance.GetItemChecked(0) = True Then
                For i As Integer = 1 To chkStockMaintainance.Items.Count - 1
                    chkStockMaintainance.SetItemChecked(i, True)
                Next
            End If
            If chkStockMaintainance.GetItemChecked(0) = False Then
                For i As Integer = 1 To chkStockMaintainance.Items.Count - 1
                    chkStockMaintainance.SetItemChecked(i, False)
                Next
            End If
        End If

        For i As Integer = 1 To chkStockMaintainance.Items.Count - 1
            If chkStockMaintainance.GetItemChecked(i) = False Then
                chkStockMaintainance.SetItemChecked(0, False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the checked state of every screen in all eight lists for the chosen user or group.
    ''' Each list is walked with its own counter, which must equal the item's index in the list;
    ''' this holds because Select All is item 0 and is the only item skipped. Example: items Select
    ''' All, A, B give A the counter 1 and B the counter 2, matching GetItemCheckState(1) and
    ''' GetItemCheckState(2).
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim strItem As String
            Dim iCounter As Integer

            Dim ActualUserCode As String
            Dim objRsUser As Recordset
            Dim objRsUser1 As Recordset

            ' Only an empty text is rejected; any other text, typed or picked, is taken as a user
            ' or group code.
            If cmbUserList.Text = "" Then
                MsgBox("Please select user to set the Access Rights", MsgBoxStyle.Information, AppTitle)
                cmbUserList.Focus()
                Exit Sub
            End If
            ' In group mode the whole text is the group code. Otherwise the part before the first
            ' dash is taken, so '0002-Title First Last' gives '0002', and text with no dash is
            ' used as it is.
            If AccessRightsbyGroup = "Yes" Then
                ActualUserCode = cmbUserList.Text
            Else
                Dim sp As Object = Split(cmbUserList.Text, "-")
                ActualUserCode = sp(0)
            End If
            ' One recordset is opened and closed again for each screen, so it must be closed
            ' before the next Open. Nothing here opens a transaction, so if a step fails, the rows
            ' already written stay and control jumps to the Catch.
            objRsUser = New Recordset
            objRsUser1 = New Recordset
            ' Reset to 1 before each list because index 0 of every list is Select All.
            iCounter = 1
            For Each strItem In chkCompanyInfo.Items
                If strItem.ToString <> "Select All" Then
                    ' Looks for an existing row for this code and screen. Both values go through
                    ' FixQuotes before they are embedded in the SQL text, and the dynamic,
                    ' optimistic cursor lets the same recordset edit the found row or add a new
                    ' one.
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    ' Existing row: only AccessTrue changes, 1 for a checked screen and 0
                    ' otherwise, so unchecking a screen keeps its row with AccessTrue 0 rather
                    ' than deleting it.
                    If Not objRsUser.EOF Then
                        If chkCompanyInfo.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        ' No row yet: a new one is added with screen, flag and code, so after a
                        ' successful save every listed screen has a row for this code.
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkCompanyInfo.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    ' Advanced only for screen items, inside the Select All test, which keeps it
                    ' equal to the item's index.
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            iCounter = 1
            ' Same update-or-insert pass as for Company Information, applied to the Customers
            ' list.
            For Each strItem In chkCustomers.Items
                If strItem.ToString <> "Select All" Then
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not objRsUser.EOF Then
                        If chkCustomers.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkCustomers.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            iCounter = 1
            ' Same pass, applied to the Employees list.
            For Each strItem In chkEmployeeInfo.Items
                If strItem.ToString <> "Select All" Then
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not objRsUser.EOF Then
                        If chkEmployeeInfo.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkEmployeeInfo.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            iCounter = 1
            ' Same pass, applied to the Products Module list.
            For Each strItem In chkProducts.Items
                If strItem.ToString <> "Select All" Then
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not objRsUser.EOF Then
                        If chkProducts.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkProducts.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            iCounter = 1
            ' Same pass, applied to the Purchase Orders list.
            For Each strItem In chkPurchase.Items
                If strItem.ToString <> "Select All" Then
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not objRsUser.EOF Then
                        If chkPurchase.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkPurchase.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            iCounter = 1
            ' Same pass, applied to the Reports list.
            For Each strItem In chkReports.Items
                If strItem.ToString <> "Select All" Then
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not objRsUser.EOF Then
                        If chkReports.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkReports.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            iCounter = 1
            ' Same pass, applied to the Sales Module list.
            For Each strItem In chkSales.Items
                If strItem.ToString <> "Select All" Then
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not objRsUser.EOF Then
                        If chkSales.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkSales.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            iCounter = 1
            ' Same pass, applied to the Inventory list. Rows are keyed by code and screen name
            ' only, not by module, so if one screen name appears in two lists, the list written
            ' later decides its stored flag.
            For Each strItem In chkStockMaintainance.Items
                If strItem.ToString <> "Select All" Then
                    objRsUser.Open("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessRightscreen='" & FixQuotes(strItem.ToString) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not objRsUser.EOF Then
                        If chkStockMaintainance.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Update()
                    Else
                        objRsUser.AddNew()
                        objRsUser.Fields("AccessRightscreen").Value = strItem.ToString
                        If chkStockMaintainance.GetItemCheckState(iCounter) = CheckState.Checked Then
                            objRsUser.Fields("AccessTrue").Value = 1
                        Else
                            objRsUser.Fields("AccessTrue").Value = 0
                        End If
                        objRsUser.Fields("User_Code").Value = ActualUserCode
                        objRsUser.Update()
                    End If
                    iCounter = iCounter + 1
                    objRsUser.Close()
                End If
            Next

            ' Clearing the selection means Select All is no longer the selected row in any list.
            ' The SelectedIndexChanged this raises sees GetSelected(0) as false, so it only runs
            ' the loop that clears Select All when a screen is unchecked.
            chkCompanyInfo.SelectedIndex = -1
            chkCustomers.SelectedIndex = -1
            chkEmployeeInfo.SelectedIndex = -1
            chkProducts.SelectedIndex = -1
            chkPurchase.SelectedIndex = -1
            chkReports.SelectedIndex = -1
            chkSales.SelectedIndex = -1
            chkStockMaintainance.SelectedIndex = -1

            ' Copies the group's saved flags to its members. Alias a is the group's row for a
            ' screen, and the joined row is a member's row for the same screen, where members are
            ' logins whose AccessGroup equals the group code. Only rows that members already have
            ' are updated, so a member with no row for a screen gets none here. Example: group row
            ' Sales=1 and member row Sales=0 leave the member row at 1.
            If AccessRightsbyGroup = "Yes" Then
                ExcuteQry_SqlConn_Scalar("Update AccessRights_Employees set AccessTrue=a.AccessTrue from AccessRights_Employees a  INNER JOIN AccessRights_Employees   ON  AccessRights_Employees.[AccessRightScreen]=a.[AccessRightScreen] where a.user_code='" & FixQuotes(cmbUserList.Text) & "' and AccessRights_Employees.user_code in (select Usr_Code from User_Logins where AccessGroup='" & FixQuotes(cmbUserList.Text) & "')")
            End If

            MsgBox("Access Rights Successfully set", MsgBoxStyle.Information, AppTitle)
        Catch
            MsgBox("Error in Access Rights Updation" & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Unchecks every item, Select All included, in all eight lists. It does not change the
    ''' checkAll box or the selected rows, so the combo handler can start from a blank state before
    ''' it checks the granted screens.
    ''' </summary>
    Private Sub ClearSelection()
        Dim l As Integer

        For l = 0 To chkCompanyInfo.Items.Count - 1
            chkCompanyInfo.SetItemChecked(l, False)
        Next

        For l = 0 To chkCustomers.Items.Count - 1
            chkCustomers.SetItemChecked(l, False)
        Next

        For l = 0 To chkEmployeeInfo.Items.Count - 1
            chkEmployeeInfo.SetItemChecked(l, False)
        Next

        For l = 0 To chkProducts.Items.Count - 1
            chkProducts.SetItemChecked(l, False)
        Next

        For l = 0 To chkPurchase.Items.Count - 1
            chkPurchase.SetItemChecked(l, False)
        Next
        For l = 0 To chkReports.Items.Count - 1
            chkReports.SetItemChecked(l, False)
        Next
        For l = 0 To chkSales.Items.Count - 1
            chkSales.SetItemChecked(l, False)
        Next
        For l = 0 To chkStockMaintainance.Items.Count - 1
            chkStockMaintainance.SetItemChecked(l, False)
        Next

    End Sub
    ''' <summary>
    ''' Loads the chosen code's rights into the lists. The code is derived as in Save, every box is
    ''' cleared, and then each row with AccessTrue=1 is matched by screen text against the screen
    ''' items of all eight lists, so a screen name present in several modules is checked in each.
    ''' Screens with no row, or with AccessTrue 0, stay unchecked.
    ''' </summary>
    Private Sub cmbUserList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUserList.SelectedIndexChanged
        Dim objRSUser As Recordset
        objRSUser = New Recordset
        Dim ActualUserCode As String
        Dim i As Integer
        Dim cnt As Object

        If AccessRightsbyGroup = "Yes" Then
            ActualUserCode = cmbUserList.Text
        Else
            Dim sp As Object = Split(cmbUserList.Text, "-")
            ActualUserCode = sp(0)
        End If
        ' Clearing first makes the result depend only on the stored rows and not on the checks
        ' left from the previous code.
        ClearSelection()


        ' Only granted rows are fetched; the matching below compares the screen name alone.
        objRSUser = FetchRs("Select * from AccessRights_Employees where User_Code='" & FixQuotes(ActualUserCode) & "' and AccessTrue=1")
        cnt = 0
        If objRSUser.EOF = False Then

            ' Checking items from code does not change the selected row, so the per-list Select
            ' All handlers do not run here; UpdateSelectAll sets those rows instead.
            Do While (objRSUser.EOF = False)
                For i = 1 To chkCompanyInfo.Items.Count - 1
                    If chkCompanyInfo.Items(i) = objRSUser.Fields("AccessRightScreen").Value Then
                        chkCompanyInfo.SetItemChecked(i, True)
                    End If
                Next

                For i = 1 To chkCustomers.Items.Count - 1
                    If chkCustomers.Items(i) = objRSUser.Fields("AccessRightScreen").Value Then
                        chkCustomers.SetItemChecked(i, True)
                    End If
                Next

                For i = 1 To chkEmployeeInfo.Items.Count - 1
                    If chkEmployeeInfo.Items(i) = objRSUser.Fields("AccessRightScreen").Value Then
                        chkEmployeeInfo.SetItemChecked(i, True)
                    End If
                Next

                For i = 1 To chkProducts.Items.Count - 1
                    If (chkProducts.Items(i) = objRSUser.Fields("AccessRightScreen").Value) Then
                        chkProducts.SetItemChecked(i, True)
                    End If
                Next


                For i = 1 To chkPurchase.Items.Count - 1
                    If (chkPurchase.Items(i) = objRSUser.Fields("AccessRightScreen").Value) Then

                        chkPurchase.SetItemChecked(i, True)
                    End If
                Next

                For i = 1 To chkReports.Items.Count - 1
                    If (chkReports.Items(i) = objRSUser.Fields("AccessRightScreen").Value) Then
                        chkReports.SetItemChecked(i, True)

                    End If
                Next
                For i = 1 To chkSales.Items.Count - 1
                    If (chkSales.Items(i) = objRSUser.Fields("AccessRightScreen").Value) Then
                        chkSales.SetItemChecked(i, True)

                    End If
                Next
                For i = 1 To chkStockMaintainance.Items.Count - 1
                    If (chkStockMaintainance.Items(i) = objRSUser.Fields("AccessRightScreen").Value) Then
                        chkStockMaintainance.SetItemChecked(i, True)

                    End If
                Next
                objRSUser.MoveNext()
                ' Called after every row. It only ever sets Select All, so calling it per row
                ' gives the same end state as calling it once after the loop. It is not reached
                ' when no rows come back, so a code with no granted screens leaves every Select
                ' All unchecked.
                UpdateSelectAll()
            Loop
        End If
        ' Closed on both paths, including when the fetch returned no rows.
        objRSUser.Close()
    End Sub
    ''' <summary>
    ''' Checks each list's Select All row when none of its screen rows is unchecked, and never
    ''' clears it. A list with no screen rows keeps allCheck True and so has Select All checked.
    ''' Example: with screens A and B checked, Select All is set; with B unchecked, the loop exits
    ''' at B and nothing changes.
    ''' </summary>
    Private Sub UpdateSelectAll()
        Dim allCheck As Boolean = True
        Dim i As Integer
        For i = 1 To chkCompanyInfo.Items.Count - 1
            If (chkCompanyInfo.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkCompanyInfo.SetItemChecked(0, True)
        End If

        ' Reset for each list so that an unchecked screen in one list does not block the next
        ' list.
        allCheck = True
        For i = 1 To chkCustomers.Items.Count - 1
            If (chkCustomers.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkCustomers.SetItemChecked(0, True)
        End If

        allCheck = True
        For i = 1 To chkEmployeeInfo.Items.Count - 1
            If (chkEmployeeInfo.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkEmployeeInfo.SetItemChecked(0, True)
        End If

        allCheck = True
        For i = 1 To chkProducts.Items.Count - 1
            If (chkProducts.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkProducts.SetItemChecked(0, True)
        End If

        allCheck = True
        For i = 1 To chkPurchase.Items.Count - 1
            If (chkPurchase.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkPurchase.SetItemChecked(0, True)
        End If

        allCheck = True
        For i = 1 To chkReports.Items.Count - 1
            If (chkReports.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkReports.SetItemChecked(0, True)
        End If

        allCheck = True
        For i = 1 To chkSales.Items.Count - 1
            If (chkSales.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkSales.SetItemChecked(0, True)
        End If

        allCheck = True
        For i = 1 To chkStockMaintainance.Items.Count - 1
            If (chkStockMaintainance.GetItemCheckState(i) = CheckState.Unchecked) Then
                allCheck = False
                Exit For
            End If
        Next
        If (allCheck = True) Then
            chkStockMaintainance.SetItemChecked(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Repositions and resizes the form through resizerefresh each time it becomes active.
    ''' </summary>
    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        resizerefresh()
    End Sub
    ''' <summary>
    ''' Fits the form into the area under NewMainScreen.Panel1: same left and width as the panel,
    ''' top just below it, and height equal to the main screen's height less the panel height and
    ''' AdminMenuHeight. Example: a main screen 800 high with a panel 100 high at top 0 and
    ''' AdminMenuHeight 40 gives height 660 and top 100.
    ''' </summary>
    Private Sub resizerefresh()
        ' KeyPreview lets the form see key presses before its controls do.
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub

    ''' <summary>
    ''' Starts a new group: all checks are cleared and the combo is emptied so the new group code
    ''' can be typed. Save then inserts a row for every screen under that code, because none exist
    ''' for it yet.
    ''' </summary>
    Private Sub cmdCreateNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateNewGroup.Click
        ClearSelection()
        cmbUserList.Text = ""
    End Sub

    ''' <summary>
    ''' When checkAll becomes checked, every item in all eight lists is checked, Select All
    ''' included. Unchecking checkAll changes nothing, so the per-list Select All rows or picking
    ''' another code are the ways to clear checks. Nothing is stored until Save is pressed.
    ''' </summary>
    Private Sub checkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAll.CheckedChanged
        If (checkAll.CheckState = CheckState.Checked) Then

            Dim l As Integer

            For l = 0 To chkCompanyInfo.Items.Count - 1
                chkCompanyInfo.SetItemChecked(l, True)
            Next

            For l = 0 To chkCustomers.Items.Count - 1
                chkCustomers.SetItemChecked(l, True)
            Next

            For l = 0 To chkEmployeeInfo.Items.Count - 1
                chkEmployeeInfo.SetItemChecked(l, True)
            Next

            For l = 0 To chkProducts.Items.Count - 1
                chkProducts.SetItemChecked(l, True)
            Next

            For l = 0 To chkPurchase.Items.Count - 1
                chkPurchase.SetItemChecked(l, True)
            Next
            For l = 0 To chkReports.Items.Count - 1
                chkReports.SetItemChecked(l, True)
            Next
            For l = 0 To chkSales.Items.Count - 1
                chkSales.SetItemChecked(l, True)
            Next
            For l = 0 To chkStockMaintainance.Items.Count - 1
                chkStockMaintainance.SetItemChecked(l, True)
            Next
        End If
    End Sub
End Class
