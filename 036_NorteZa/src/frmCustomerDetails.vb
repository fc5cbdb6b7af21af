' Creates or edits one customer row, depending on the mode string the caller sets before the form
' loads. Load fills the lookup combos. In Add mode it then reserves the next account number from
' identitymaster; in Modify mode it copies the view row for SelectedID into the controls. Save
' always runs ValidateForm first, and only on success writes the controls back through an ADODB
' recordset opened with a keyset cursor and optimistic locking, then closes the form. The
' form-level recordset rs is shared by the save, print and customer-type handlers, so each either
' closes it if open or assigns a fresh result to it before use.
Imports ADODB
Public Class frmCustomerDetails
    ''' <summary>
    ''' Expected to be "Add" or "Modify" before the form is shown; any other value skips both
    ''' branches in Load and makes Save do nothing.
    ''' </summary>
    Public mode As String
    ''' <summary>
    ''' Cust_Id of the row loaded by FillRecord and written by UpdateRecord; Add mode does not read
    ''' it.
    ''' </summary>
    Public SelectedID As Long

    ''' <summary>
    ''' Shared between AddNewRecord, UpdateRecord, cmdPrint_Click and the customer-type handler;
    ''' Load and IntialiseAdd declare their own local rs, which hides this one.
    ''' </summary>
    Dim rs As New ADODB.Recordset

    Private Sub frmCustomerDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults the birth date to exactly 18 years before today; in Modify mode FillRecord
        ' later overwrites it with the stored value.
        Me.dtp_DOB.Value = DateAdd(DateInterval.Year, -18, Today.Date)
        Me.dtpCustomerSignedDate.Value = Today.Date
        ' The suggestion list is the distinct non-empty answers of customers that are not deleted,
        ' sorted alphabetically.
        FillCombo(txtHearAboutUs, "Select Distinct(Hear_AboutUs) from Customers where Is_Deleted='N' and Hear_AboutUs<>'' order by Hear_AboutUs")
        If mode = "Add" Then
            IntialiseAdd()
        ElseIf mode = "Modify" Then
            FillCombo(cmbTitle, "Select Distinct(Title_Name) from Titles_Master")
            FillCombo(cmbCustomerType, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N'")
            FillRecord()
            ' The account number is locked in Modify mode, so UpdateRecord writes back the same
            ' value FillRecord read.
            Me.txtAccNo.Enabled = False
        End If
        Dim rs As New ADODB.Recordset
        ' isNull turns a NULL flag into 0, so a NULL hides the address lookup button exactly like
        ' an explicit 0; only the first Branch_Information row is looked at.
        rs = FetchRs("Select isNull(LKA,0) as LKA,isNull(LK,'') AS LK  from Branch_Information")
        If rs(0).Value = False Then
            Me.Button1.Visible = False
        End If
        rs.Close()
        SetFormColors(Me)
    End Sub

    ''' <summary>
    ''' Inserts a new customer. A duplicate account number shows a message and returns without
    ''' closing the form, so the user can change the number and save again.
    ''' </summary>
    Private Sub AddNewRecord()
        Try
            rs = Conn.Execute("Select CUSTOMER_ACNO from Customers where CUSTOMER_ACNO='" & FixQuotes(txtAccNo.Text) & "'")
            If Not rs.EOF Then
                MsgBox("Account Number already Exists,Please enter different Account Number", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            ' The table is opened only so AddNew and Update can append a row; no existing row is
            ' changed.
            rs.Open("Select * from Customers", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("CUSTOMER_ACNO").Value = txtAccNo.Text
            rs.Fields("CompanyName").Value = txtCustomerName.Text
            rs.Fields("CUSTOMER_ADDRESS").Value = txtAddressLine1.Text
            rs.Fields("Customer_AddressLine2").Value = txtaddressLine2.Text
            rs.Fields("Customer_Town").Value = txtTown.Text
            rs.Fields("Customer_County").Value = txtCounty.Text
            rs.Fields("CUSTOMER_POSTCODE").Value = txtPostCode.Text
            rs.Fields("CUSTOMER_COUNTRY").Value = txtCountry.Text
            rs.Fields("CUSTOMER_TEL").Value = txt_cust_HomeNumber.Text
            rs.Fields("Customer_WorkTel").Value = txt_cust_WorkNumber.Text
            rs.Fields("Customer_Mob").Value = txt_cust_MobileNumber.Text
            rs.Fields("CUSTOMER_FAX").Value = txt_cust_FaxNumber.Text
            rs.Fields("CUSTOMER_EMAIL").Value = txtEmail.Text
            rs.Fields("Customer_DOB").Value = dtp_DOB.Value
            Dim t As New ADODB.Recordset
            ' ValidateForm checks only that a type name is entered. If no undeleted type has that
            ' name, reading the field at EOF raises an error, the Catch reports it, and Update is
            ' never reached.
            t = Conn.Execute("Select Customer_TypeId from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "' and Is_Deleted='N'")
            rs.Fields("CUSTOMER_Type").Value = t("Customer_TypeId").Value
            t.Close()
            ' Blank or whitespace-only input stores 0; otherwise the typed text is stored, e.g. "
            ' " gives 0 and "250" gives 250.
            rs.Fields("CREDIT_LIMIT").Value = IIf(Len(Trim(txtCreditLimit.Text)) > 0, txtCreditLimit.Text, 0)
            rs.Fields("PopUpNotes").Value = txtPopUpNotes.Text
            Dim c As New ADODB.Recordset
            c = Conn.Execute("Select Br_Code from Branch_Information")
            ' Records the first Branch_Information row's code as the creating branch; the column
            ' is left unset if that table is empty.
            If Not c.EOF Then rs.Fields("Branch_Code_CreatedAt").Value = c(0).Value
            c.Close()
            ' On insert the created and modified stamps both get the current user and time;
            ' UpdateRecord later moves only the modified pair.
            rs.Fields("CreatedBy").Value = gUserID
            rs.Fields("CreatedDateTime").Value = Now
            rs.Fields("ModifiedBy").Value = gUserID
            rs.Fields("ModifiedDateTime").Value = Now
            rs.Fields("Hear_AboutUs").Value = txtHearAboutUs.Text
            rs.Fields("Gender").Value = cmbGender.Text
            rs.Update()
            rs.Close()
            ' The form closes only after a successful Update; any error leaves it open with the
            ' input intact.
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateCustomerMedicalHistory()
    End Sub

    Private Function ValidateForm() As Boolean
        ValidateForm = True
        If Not Vldn_CheckNotNull(Me.txtAccNo, "Account Number") Then
            ValidateForm = False
        Else
            If Not Vldn_JnkData("Name", "Account Number", txtAccNo.Text, txtAccNo) Then
                ValidateForm = False
            Else
                If Trim(txtCustomerName.Text) = "" Then
                    MsgBox("Please enter the Company name or the Name of the Customer", MsgBoxStyle.Information, AppTitle)
                    txtCustomerName.Focus()
                    ValidateForm = False
                Else
                    If Not Vldn_JnkData("Name", "Company Name", txtCustomerName.Text, txtCustomerName) Then
                        ValidateForm = False
                    Else
                        If Not Vldn_CheckNotNull(txtAddressLine1, "Address") Then
                            ValidateForm = False
                        Else
                            If Not Vldn_CheckNotNull(txtTown, "Town") Then
                                ValidateForm = False
                            Else
                                If Not Vldn_JnkData("Name", "Town", txtTown.Text, txtTown) Then
                                    ValidateForm = False
                                Else
                                    If Not Vldn_CheckNotNull(txtPostCode, "PostCode") Then
                                        ValidateForm = False
                                    Else
                                        If Not Vldn_JnkData("Name", "Post Code", txtPostCode.Text, txtPostCode) Then
                                            ValidateForm = False
                                        Else
                                            ' Email is optional: an empty box skips the format
                                            ' check entirely.
                                            If Len(txtEmail.Text) > 0 Then

                                                If Not ValidateForEMail(txtEmail.Text) Then
                                                    MsgBox("Please enter Valid Email", MsgBoxStyle.Information, AppTitle)
                                                    txtEmail.Focus()
                                                    ValidateForm = False
                                                    Exit Function
                                                End If
                                            End If
                                            ' Only emptiness is checked here; whether the name
                                            ' exists in Customer_Types is found out when the type
                                            ' id is looked up on save.
                                            If cmbCustomerType.Text = "" Then
                                                MsgBox("Please select the Customer Type", MsgBoxStyle.Information, AppTitle)
                                                cmbCustomerType.Focus()
                                                Return False
                                            Else
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Prepares Add mode. It clears the boxes, refills the title and type lists, and reserves and
    ''' proposes the next account number.
    ''' </summary>
    Private Sub IntialiseAdd()
        ' Only direct children of GroupBox1 are cleared; controls inside nested containers keep
        ' their values.
        For Each o As Control In GroupBox1.Controls
            If TypeOf (o) Is TextBox Then
                o.Text = ""
                o.Enabled = True
            End If
            If TypeOf (o) Is ComboBox Then
                o.Text = ""
            End If
        Next
        FillCombo(cmbTitle, "Select Distinct(Title_Name) from Titles_Master")
        FillCombo(cmbCustomerType, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N'")
        Dim custId As Integer
        Dim rs As New ADODB.Recordset
        ' Column 0 is the Customers prefix joined to the next number, and column 1 is that number,
        ' e.g. prefix "C" with max 41 gives "C42" and 42. The max is taken over every
        ' identitymaster row, not only the Customers one.
        rs.Open("select (select prefix from identitymaster where tablename = 'Customers') +convert(varchar, max (LAstID)+1) , (max (LAstID)+1) as lastid  from identitymaster", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            txtAccNo.Text = rs(0).Value
            custId = rs(1).Value
        End If
        rs.Close()
        ' The reserved number is stored when the form loads, so it is used up even if the form is
        ' closed without saving.
        Conn.Execute("update identitymaster set lastid =" & custId & " where tablename = 'Customers'")
        ' Stays disabled until the customer-type handler finds a type with credit on a head-office
        ' branch.
        txtCreditLimit.Enabled = False
        dtpAccOpenedDt.Value = Today.Date
        ' The proposed number can be overwritten; AddNewRecord rejects a number that already
        ' exists.
        txtAccNo.Enabled = True
        txtAccNo.Focus()
    End Sub

    ''' <summary>
    ''' Loads the customer for SelectedID from ViewGetCustomerDetails into the controls; if no row
    ''' matches, the controls keep their defaults.
    ''' </summary>
    Private Sub FillRecord()
        Try
            ' Only the shared recordset is closed here; the row itself is read through the local
            ' rsN.
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            Dim rsN As New ADODB.Recordset
            rsN.Open("Select * from ViewGetCustomerDetails where CUST_ID=" & SelectedID & "", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If Not rsN.EOF Then
                txtAccNo.Text = rsN.Fields("CUSTOMER_ACNO").Value
                txtCustomerName.Text = rsN.Fields("CompanyName").Value
                txtAddressLine1.Text = rsN.Fields("CUSTOMER_ADDRESS").Value
                txtaddressLine2.Text = rsN.Fields("Address2").Value
                txtTown.Text = rsN.Fields("Customer_Town").Value
                txtCounty.Text = rsN.Fields("Customer_County").Value
                txtPostCode.Text = rsN.Fields("CUSTOMER_POSTCODE").Value
                txtCountry.Text = rsN.Fields("CUSTOMER_COUNTRY").Value
                txt_cust_HomeNumber.Text = rsN.Fields("CUSTOMER_TEL").Value
                txt_cust_WorkNumber.Text = rsN.Fields("Customer_WorkTel").Value
                txt_cust_MobileNumber.Text = rsN.Fields("Customer_Mob").Value
                txt_cust_FaxNumber.Text = rsN.Fields("CUSTOMER_FAX").Value
                txtEmail.Text = rsN.Fields("CUSTOMER_EMAIL").Value
                dtp_DOB.Value = rsN.Fields("Customer_DOB").Value
                cmbCustomerType.Text = rsN.Fields("Customer_Type").Value
                txtCreditLimit.Text = rsN.Fields("CREDIT_LIMIT").Value
                ' Only this column and Hear_AboutUs go through getStringValue. Every other column
                ' is assigned directly, so a NULL in any of them raises an error that the Catch
                ' reports, and the fields after it stay unfilled.
                txtTratmentFor.Text = getStringValue(rsN.Fields("Which_Treatment_You_Require").Value, True)
                txtPopUpNotes.Text = rsN.Fields("PopUpNotes").Value
                txtHearAboutUs.Text = getStringValue(rsN.Fields("Hear_AboutUs").Value, True)
                cmbGender.Text = rsN.Fields("Gender").Value
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateMedicalHistory()
    End Sub

    ''' <summary>
    ''' Overwrites the editable columns of the customer with Cust_Id = SelectedID. CreatedBy and
    ''' CreatedDateTime are left as they were, and only the modified stamps move.
    ''' </summary>
    Private Sub UpdateRecord()
        Try
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            ' If no row matches, the first field assignment raises an error that the Catch
            ' reports, and the form stays open.
            rs.Open("Select * from Customers where Cust_Id=" & SelectedID, Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            rs.Fields("CUSTOMER_ACNO").Value = txtAccNo.Text
            rs.Fields("CompanyName").Value = txtCustomerName.Text
            rs.Fields("CUSTOMER_ADDRESS").Value = txtAddressLine1.Text
            rs.Fields("Customer_AddressLine2").Value = txtaddressLine2.Text
            rs.Fields("Customer_Town").Value = txtTown.Text
            rs.Fields("Customer_County").Value = txtCounty.Text
            rs.Fields("CUSTOMER_POSTCODE").Value = txtPostCode.Text
            rs.Fields("CUSTOMER_COUNTRY").Value = txtCountry.Text
            rs.Fields("CUSTOMER_TEL").Value = txt_cust_HomeNumber.Text
            rs.Fields("Customer_WorkTel").Value = txt_cust_WorkNumber.Text
            rs.Fields("Customer_Mob").Value = txt_cust_MobileNumber.Text
            rs.Fields("CUSTOMER_FAX").Value = txt_cust_FaxNumber.Text
            rs.Fields("CUSTOMER_EMAIL").Value = txtEmail.Text
            rs.Fields("Customer_DOB").Value = dtp_DOB.Value
            Dim t As New Recordset
            t = Conn.Execute("Select Customer_TypeId from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "' and Is_Deleted='N'")
            rs.Fields("CUSTOMER_Type").Value = t("Customer_TypeId").Value
            t.Close()
            rs.Fields("CREDIT_LIMIT").Value = IIf(Len(Trim(txtCreditLimit.Text)) > 0, txtCreditLimit.Text, 0)
            rs.Fields("PopUpNotes").Value = txtPopUpNotes.Text
            rs.Fields("Hear_AboutUs").Value = txtHearAboutUs.Text
            rs.Fields("Gender").Value = cmbGender.Text
            Dim c As New Recordset
            c = Conn.Execute("Select Br_Code from Branch_Information")
            ' AndAlso means the branch code is written only when the row has none yet, so an
            ' existing creating branch is never replaced.
            If Not c.EOF AndAlso IsDBNull(rs.Fields("Branch_Code_CreatedAt").Value) Then rs.Fields("Branch_Code_CreatedAt").Value = c(0).Value
            c.Close()
            rs.Fields("ModifiedBy").Value = gUserID
            rs.Fields("ModifiedDateTime").Value = Now
            ' The row is saved before UpdateCustomerMedicalHistory runs and before the
            ' confirmation message is shown.
            rs.Update()
            UpdateCustomerMedicalHistory()
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has no Handles clause; filtering of keys for txtCreditLimit comes from
    ''' txtCreditLimit_KeyPress1, which makes the same onlyNumbers call.
    ''' </summary>
    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        onlyNumbers(txtCreditLimit, e, False, True)
    End Sub

    ''' <summary>
    ''' Validation runs before either write, and the mode chosen at load picks insert or update.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If mode = "Add" Then
            If ValidateForm() Then
                AddNewRecord()
            End If
        ElseIf mode = "Modify" Then
            If ValidateForm() Then
                UpdateRecord()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the card for the account number in the box to the printer named in this till's
    ''' TillSettings row; an empty account number does nothing.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            If Len(txtAccNo.Text) > 0 Then
                rs = FetchRs("Select Card from TillSettings where TillNo='" & Appinfo(4) & "'")
                If Not rs.EOF Then
                    PrintReporttoPrinter("Select * from View_CustomerCard where Customer_AcNo='" & FixQuotes(txtAccNo.Text) & "'", "..\crptCustomerCard.rpt", rs(0).Value, 1, "")
                Else
                    MsgBox("Please Set the Printer for the Card Printer", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It opens the alphanumeric pad with the clicked box's Tag as
    ''' CallingForm, and an empty result leaves the box unchanged.
    ''' </summary>
    Private Sub txtAccNo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tFrmAlphaNumericPad As New frmAlphaNumericPad()
        Dim ctrl As TextBox = DirectCast(sender, TextBox)
        tFrmAlphaNumericPad.CallingForm = ctrl.Tag
        tFrmAlphaNumericPad.ShowDialog()
        If tFrmAlphaNumericPad.gEnteredText <> "" Then
            ctrl.Text = tFrmAlphaNumericPad.gEnteredText
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. Only a value above zero from the number pad replaces the credit
    ''' limit, so 0 cannot be entered this way.
    ''' </summary>
    Private Sub txtCreditLimit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frm As New frmNumPad
        frm.DiscType = False
        frm.CallingForm = "Credit Limit"
        frm.ShowDialog()
        If frm.EnteredDiscount > 0 Then
            txtCreditLimit.Text = frm.EnteredDiscount
        End If
    End Sub

    Private Sub cmdCategory1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmdCategory2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmbActivity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If cmbActivity.Text <> "" Then
            ' The sub-activity list is filtered through a subquery that finds the Activity_Id for
            ' the selected activity name.
            FillCombo(cmbSubActivity, "Select Sub_Activity_Name from Customer_Sub_Activities where Activity_ID=(Select Activity_Id from Customer_Activities where Activity_Name='" & FixQuotes(cmbActivity.Text) & "') order by Sub_Activity_Name")
        End If
    End Sub

    ''' <summary>
    ''' Credit is editable only when the type's Credit_Available is "Y" and the branch's
    ''' Br_HeadOffice is "Y". For example, a credit type on a head-office branch enables the box,
    ''' while the same type on another branch disables it.
    ''' </summary>
    Private Sub cmbCustomerType_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        If cmbCustomerType.Text <> "" Then
            rs = Conn.Execute("Select Credit_Available from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "'")
            If rs(0).Value = "Y" Then
                Dim t As New ADODB.Recordset
                t = Conn.Execute("Select Br_HeadOffice from Branch_Information")
                ' With no Branch_Information row, the box keeps whatever enabled state it already
                ' had.
                If Not t.EOF Then
                    If t(0).Value = "Y" Then
                        txtCreditLimit.Enabled = True
                    Else
                        txtCreditLimit.Enabled = False
                    End If
                End If
                t.Close()
            Else
                txtCreditLimit.Enabled = False
            End If
            rs.Close()
        End If
    End Sub

    Private Sub txtCreditLimit_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        onlyNumbers(txtCreditLimit, e, False, True)
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Shows the address lookup dialog. Its five address values are then copied back however the
    ''' dialog was closed, so they replace whatever the user had typed.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As New Form1
        f.ShowDialog()

        txtAddressLine1.Text = f.Address1
        txtaddressLine2.Text = f.address2
        txtTown.Text = f.Town
        txtCounty.Text = f.County
        txtPostCode.Text = f.PostCode

    End Sub
End Class
