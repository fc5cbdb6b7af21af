' Adds or edits one supplier row in Supplier_Details through the shared ADODB connection Conn. The
' caller sets Mode and SelectedSupplierCode before the form loads. Load either clears the inputs
' for "Add" or copies the matching row into them for "Modify". Save runs ValidateForm and then
' AddNewRecord or UpdateRecord. Each of those re-checks for duplicates with a query, writes every
' field back and closes the form on success. All of these methods share rsSupplier, so each one
' closes it first if it was left open.
Imports ADODB
Public Class frmSuppliers
    ''' <summary>
    ''' Only "Add" and "Modify" are acted on. Any other value leaves the inputs as designed and
    ''' makes Save do nothing.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' In Modify mode this is the key of the row that is loaded and then updated. Add mode never
    ''' reads it.
    ''' </summary>
    Public SelectedSupplierCode As String
    ''' <summary>
    ''' Shared by every data method. Conn.Execute replaces this instance with the recordset it
    ''' returns, so its cursor type differs from call to call.
    ''' </summary>
    Dim rsSupplier As New ADODB.Recordset
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmSuppliers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If GetBranchCodeDefined returns False, Load stops here, before the combo is filled and
        ' before any mode setup runs.
        If GetBranchCodeDefined() = False Then Exit Sub
        ' The combo is filled before FillRecord runs, so the stored CurrencyType set later lands
        ' on an already populated list.
        Call FillCombo(cmbCurrencyType, "Select distinct CurrencyDisplay from ExchangeRates order by CurrencyDisplay")
        Call prcSetColours(Me)
        If Mode = "Add" Then
            Call intialiseAdd()

        ElseIf Mode = "Modify" Then
            Call FillRecord(SelectedSupplierCode)

            ' In Modify mode the code box is locked. UpdateRecord finds the row by
            ' SelectedSupplierCode and writes this box's text back into Supplier_Code.
            txtSupplierCode.Enabled = False

        End If
        txtSupplierCode.Focus()


    End Sub
    ''' <summary>
    ''' Clears only the TextBoxes placed directly in GroupBox1. The currency combo and any controls
    ''' outside that group keep their values.
    ''' </summary>
    Private Sub intialiseAdd()
        Dim ctrl As Control
        For Each ctrl In GroupBox1.Controls
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Text = ""
            End If
        Next ctrl
        txtSupplierCode.Enabled = True
        txtSupplierCode.Focus()
    End Sub
    ''' <summary>
    ''' The filter uses the SelectedSupplierCode field, not the SupplierCode argument; Load passes
    ''' that same value. If no row matches, the inputs stay as they were and no message is shown.
    ''' </summary>
    Private Sub FillRecord(ByVal SupplierCode As String)
        Dim SQLString As String
        If rsSupplier.State = ObjectStateEnum.adStateOpen Then rsSupplier.Close()

        SQLString = "SELECT * from Supplier_Details "

        rsSupplier.Open(SQLString & " where Supplier_Code='" & FixQuotes(SelectedSupplierCode) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rsSupplier.EOF = False Then
            txtSupplierCode.Text = rsSupplier("Supplier_Code").Value
            txtSupplierName.Text = rsSupplier("Supplier_Name").Value
            txtSupplierAddress.Text = rsSupplier("AddressLine1").Value
            ' Nullable columns are read through IIf, which turns DBNull into an empty string. IIf
            ' evaluates both branches, which is harmless here because it only reads Value twice.
            txtAddressLine2.Text = IIf(rsSupplier("AddressLine2").Value Is DBNull.Value, "", rsSupplier("AddressLine2").Value)
            txtTown.Text = rsSupplier("Town").Value
            txtCounty.Text = rsSupplier("County").Value
            txtPostCode.Text = IIf(rsSupplier("PostCode").Value Is DBNull.Value, "", rsSupplier("PostCode").Value)
            txtPhoneNumber1.Text = IIf(rsSupplier("PhoneNumber1").Value Is DBNull.Value, "", rsSupplier("PhoneNumber1").Value)
            txtPhoneNumber2.Text = IIf(rsSupplier("PhoneNumber2").Value Is DBNull.Value, "", rsSupplier("PhoneNumber2").Value)
            txtFax.Text = IIf(rsSupplier("Fax").Value Is DBNull.Value, "", rsSupplier("Fax").Value)
            txtMobileNo.Text = IIf(rsSupplier("Mobile").Value Is DBNull.Value, "", rsSupplier("Mobile").Value)
            txtEmail.Text = IIf(rsSupplier("Email").Value Is DBNull.Value, "", rsSupplier("Email").Value)
            txtContactPerson.Text = IIf(rsSupplier("ContactPerson").Value Is DBNull.Value, "", rsSupplier("ContactPerson").Value)
            txtLeadTime.Text = rsSupplier("LeadTime").Value
            txtConditionsOfPurchase.Text = IIf(rsSupplier("Condition_Of_Purchase").Value Is DBNull.Value, "", rsSupplier("Condition_Of_Purchase").Value)
            txtDescription.Text = IIf(rsSupplier("Supplier_Description").Value Is DBNull.Value, "", rsSupplier("Supplier_Description").Value)
            txtPopUpNotes.Text = IIf(rsSupplier("PopUpNotes").Value Is DBNull.Value, "", rsSupplier("PopUpNotes").Value)
            txtBankName.Text = IIf(rsSupplier("BankName").Value Is DBNull.Value, "", rsSupplier("BankName").Value)
            txtSortCode.Text = IIf(rsSupplier("SortCode").Value Is DBNull.Value, "", rsSupplier("SortCode").Value)
            txtAccountNumber.Text = IIf(rsSupplier("AccountNumber").Value Is DBNull.Value, "", rsSupplier("AccountNumber").Value)
            cmbCurrencyType.Text = IIf(rsSupplier("CurrencyType").Value Is DBNull.Value, "", rsSupplier("CurrencyType").Value)
            ' A null CreditLimit becomes 0 before formatting, so null shows as "0.00" and 1500
            ' shows as "1500.00".
            txtCreditLimit.Text = Format(IIf(rsSupplier("CreditLimit").Value Is DBNull.Value, 0, rsSupplier("CreditLimit").Value), "0.00")
            txtCountry.Text = getStringValue(rsSupplier("Country").Value, True)
        End If
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure: code present, code without
    ''' "-", Vldn_JnkData on the code, name present, Vldn_JnkData on the name, then address, town,
    ''' county and postcode present. Email format is checked last. The result starts as True and
    ''' becomes False only when a check fails.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        If Vldn_CheckNotNull(txtSupplierCode, "Supplier Code") = False Then
            ValidateForm = False
        Else
            ' InStr returns the 1-based position of the hyphen. "AB-1" gives 3, so any value above
            ' 0 rejects the code and moves the cursor back to that box.
            If InStr(txtSupplierCode.Text, "-", CompareMethod.Text) > 0 Then
                MsgBox("Seperator is not allowed in the Supplier Code", MsgBoxStyle.Information, AppTitle)
                txtSupplierCode.Select()
                ValidateForm = False
                Exit Function
            End If
            If Not Vldn_JnkData("Name", "Code", txtSupplierCode.Text, txtSupplierCode) Then
                ValidateForm = False
            Else
                If Vldn_CheckNotNull(txtSupplierName, "Name") = False Then
                    ValidateForm = False
                Else
                    If Vldn_JnkData("Name", "Supplier Name", txtSupplierName.Text, txtSupplierName) = False Then
                        ValidateForm = False
                    Else
                        If Vldn_CheckNotNull(txtSupplierAddress, "Address") = False Then
                            ValidateForm = False
                        Else
                            If Vldn_CheckNotNull(txtTown, "Town") = False Then
                                ValidateForm = False
                            Else
                                If Vldn_CheckNotNull(txtCounty, "County") = False Then
                                    ValidateForm = False
                                Else
                                    If Vldn_CheckNotNull(txtPostCode, "PostCode") = False Then
                                        ValidateForm = False
                                    Else

                                        ' The email format is checked only when something has been
                                        ' typed. A blank email jumps to Fin with the result still
                                        ' True.
                                        If Len(txtEmail.Text) > 0 Then
                                            If ValidateForEMail(txtEmail.Text) = False Then
                                                MsgBox("Please enter Valid Email", MsgBoxStyle.Information, AppTitle)
                                                txtEmail.Focus()
                                                ValidateForm = False
                                                Exit Function
                                            Else
                                            End If
                                        Else
                                            GoTo Fin
                                        End If
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        GoTo Fin

' Every path ends here. The function returns whatever ValidateForm was last set to.
Fin:
    End Function

    Private Sub frmSuppliers_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so focus returns to the code box whenever the user switches
        ' back to this form.
        txtSupplierCode.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Mode = "Add" Then
            ' ValidateForm is called without parentheses as a function. A failed validation means
            ' nothing is written and the form stays open.
            If ValidateForm = True Then Call AddNewRecord()
        ElseIf Mode = "Modify" Then
            If ValidateForm = True Then Call UpdateRecord()

        End If
    End Sub
    ''' <summary>
    ''' Supplier codes must be unique across all rows, including deleted ones. Names only have to be
    ''' unique among rows with Is_Deleted='N'. Any error inside the Try is shown through
    ''' Err.Description and leaves the form open.
    ''' </summary>
    Private Sub AddNewRecord()

        Try
            If rsSupplier.State = ObjectStateEnum.adStateOpen Then rsSupplier.Close()

            ' If the returned recordset is not at EOF, a matching row exists and the insert is
            ' abandoned.
            rsSupplier = Conn.Execute("Select Supplier_Code from Supplier_Details where Supplier_Code='" & FixQuotes(txtSupplierCode.Text) & "'")
            If rsSupplier.EOF = False Then
                MsgBox("Supplier Code already Exists,Please enter different Supplier Code", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            ' The recordset from Execute is closed before rsSupplier is reopened with a dynamic,
            ' optimistic cursor, which AddNew and Update need.
            rsSupplier.Close()
            rsSupplier = Conn.Execute("Select Supplier_Name from Supplier_Details where Supplier_Name='" & FixQuotes(txtSupplierName.Text) & "' and Is_Deleted='N'")
            If rsSupplier.EOF = False Then
                MsgBox("Supplier Name already Exists,Please enter different Supplier Name", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsSupplier.Close()
            rsSupplier.Open("Select * from Supplier_Details", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' AddNew starts a pending row. Nothing reaches the database until Update is called.
            rsSupplier.AddNew()

            rsSupplier("Supplier_Code").Value = txtSupplierCode.Text
            rsSupplier("Supplier_Name").Value = txtSupplierName.Text
            rsSupplier("AddressLine1").Value = txtSupplierAddress.Text
            rsSupplier("AddressLine2").Value = txtAddressLine2.Text
            rsSupplier("Town").Value = txtTown.Text
            rsSupplier("County").Value = txtCounty.Text
            rsSupplier("PostCode").Value = txtPostCode.Text


            rsSupplier("PhoneNumber1").Value = txtPhoneNumber1.Text
            rsSupplier("PhoneNumber2").Value = txtPhoneNumber2.Text
            rsSupplier("Fax").Value = txtFax.Text
            rsSupplier("Mobile").Value = txtMobileNo.Text
            rsSupplier("Email").Value = txtEmail.Text
            rsSupplier("ContactPerson").Value = txtContactPerson.Text
            rsSupplier("LeadTime").Value = txtLeadTime.Text
            rsSupplier("Condition_Of_Purchase").Value = txtConditionsOfPurchase.Text
            rsSupplier("Supplier_Description").Value = txtDescription.Text
            rsSupplier("PopUpNotes").Value = txtPopUpNotes.Text
            rsSupplier("Country").Value = txtCountry.Text
            ' On insert the created and modified stamps get the same user and the same Now value.
            rsSupplier("CreatedBy").Value = gUserID
            rsSupplier("CreatedDateTime").Value = Now
            rsSupplier("ModifiedBy").Value = gUserID
            rsSupplier("ModifiedDateTime").Value = Now
            rsSupplier("BankName").Value = txtBankName.Text
            rsSupplier("SortCode").Value = txtSortCode.Text
            rsSupplier("AccountNumber").Value = txtAccountNumber.Text
            ' A blank or all-space credit limit is stored as 0. Otherwise the text is passed
            ' unchanged, so "250.5" is written as "250.5" and the column type converts it.
            rsSupplier("CreditLimit").Value = IIf(Len(Trim(txtCreditLimit.Text)) = 0, 0, txtCreditLimit.Text)
            ' Stamps the row with the branch in gBranchCode, which Load required to be defined
            ' before the form could be used.
            rsSupplier("Br_Code").Value = gBranchCode
            rsSupplier("CurrencyType").Value = cmbCurrencyType.Text
            ' Commits the new row. The recordset is then closed and the form dismissed only after
            ' a successful write.
            rsSupplier.Update()
            rsSupplier.Close()
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as AddNewRecord, except it edits the existing row. CreatedBy and CreatedDateTime
    ''' are left as they are.
    ''' </summary>
    Private Sub UpdateRecord()
        Try
            If rsSupplier.State = ObjectStateEnum.adStateOpen Then rsSupplier.Close()

            ' The duplicate-name check excludes rows with this supplier's own code, so saving
            ' without renaming passes.
            rsSupplier = Conn.Execute("Select Supplier_Name from Supplier_Details where Supplier_Name='" & FixQuotes(txtSupplierName.Text) & "' and Is_Deleted='N' and Supplier_Code<>'" & FixQuotes(txtSupplierCode.Text) & "'")
            If rsSupplier.EOF = False Then
                MsgBox("Supplier Name with the already Exists,Please enter different Supplier Name", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsSupplier.Close()
            ' Reopens the row by SelectedSupplierCode with an updatable cursor, so the field
            ' assignments below edit that row in place.
            rsSupplier.Open("Select * from Supplier_Details where Supplier_Code='" & FixQuotes(SelectedSupplierCode) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            rsSupplier("Supplier_Code").Value = txtSupplierCode.Text
            rsSupplier("Supplier_Name").Value = txtSupplierName.Text
            rsSupplier("AddressLine1").Value = txtSupplierAddress.Text
            rsSupplier("AddressLine2").Value = txtAddressLine2.Text
            rsSupplier("Town").Value = txtTown.Text
            rsSupplier("County").Value = txtCounty.Text
            rsSupplier("PostCode").Value = txtPostCode.Text


            rsSupplier("PhoneNumber1").Value = txtPhoneNumber1.Text
            rsSupplier("PhoneNumber2").Value = txtPhoneNumber2.Text
            rsSupplier("Fax").Value = txtFax.Text
            rsSupplier("Mobile").Value = txtMobileNo.Text
            rsSupplier("Email").Value = txtEmail.Text
            rsSupplier("ContactPerson").Value = txtContactPerson.Text
            rsSupplier("LeadTime").Value = txtLeadTime.Text
            rsSupplier("Condition_Of_Purchase").Value = txtConditionsOfPurchase.Text
            rsSupplier("Supplier_Description").Value = txtDescription.Text
            rsSupplier("PopUpNotes").Value = txtPopUpNotes.Text
            rsSupplier("ModifiedBy").Value = gUserID
            rsSupplier("ModifiedDateTime").Value = Now
            rsSupplier("BankName").Value = txtBankName.Text
            rsSupplier("SortCode").Value = txtSortCode.Text
            rsSupplier("AccountNumber").Value = txtAccountNumber.Text
            rsSupplier("Country").Value = txtCountry.Text
            ' Uses the same blank-to-zero rule for CreditLimit as AddNewRecord.
            rsSupplier("CreditLimit").Value = IIf(Len(Trim(txtCreditLimit.Text)) = 0, 0, txtCreditLimit.Text)
            rsSupplier("Br_Code").Value = gBranchCode
            rsSupplier("CurrencyType").Value = cmbCurrencyType.Text
            ' Commits the edited row. Any error is caught below and the form stays open.
            rsSupplier.Update()
            rsSupplier.Close()
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub


    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        ' Each key press goes to onlyNumbers, which decides whether the character is accepted. The
        ' flags are passed as False and True.
        onlyNumbers(txtCreditLimit, e, False, True)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.TextChanged

    End Sub
End Class
