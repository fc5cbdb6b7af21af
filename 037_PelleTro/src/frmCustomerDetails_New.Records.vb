Imports ADODB

''' <summary>
''' The optical customer screen's own code: the customer details screen's (frmCustomerDetails) load, checks,
''' add, fill and save over the same controls; this screen has no loyalty barcode, export tick or "heard about us" list.
''' </summary>
Partial Public Class frmCustomerDetails_New

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private IDS As Long

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmCustomerDetails_New_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ModColorSchemes.SetFormColors(Me)
        ' SET THE SCREEN RESOLUTION
        If ScreenResolution <> 1 Then
            Dim C As New Resolution.SResolution
            C.ScreenResoultion(Me, 591, 788, 0.7)
        End If

        ' Date of birth defaults to 18 years before today and is saved as shown even if never
        ' changed.
        Me.dtp_DOB.Value = DateAdd(DateInterval.Year, -18, Today.Date())
        Me.dtpCustomerSignedDate.Value = Today.Date()

        '*************************************************************************************
        'Check if the Till is Supposed to Send the Customer to Server or Not
        '*************************************************************************************
        If AddCustomerFromTill = "Yes" AndAlso modTeldeNia.HODBSETTINGS <> "" Then
            ' Types are copied from head office before the combos are filled below, so the
            ' Customer Type list and the type lookups at save include head office types.
            VerifyTypes()
        End If



        ' Any mode other than "Add" or "Modify" skips both setups, and cmdSave_Click then does
        ' nothing either.
        If mode = "Add" Then
            IntialiseAdd()
        ElseIf mode = "Modify" Then
            'fetches proper data when opens a screen for modifying
            modTeldeNia.FillCombo(cmbTitle, "Select Distinct(Title_Name) from Titles_Master")
            modTeldeNia.FillCombo(cmbCustomerType, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N'")
            FillRecord()
            ' The account number is the key that UpdateRecord_New and the till lookups match on,
            ' so it stays locked while modifying.
            txtAccNo.Enabled = False
        End If

        Dim rsc As New ADODB.Recordset
        rsc = modTeldeNia.FetchRs("Select isNull(LKA,0) as LKA,isNull(LK,'') AS LK  from Branch_Information")
        ' A null LKA reads as 0, which compares equal to False and hides Button1.
        If rsc(0).Value = False Then
            Me.Button1.Visible = False
        End If
        rsc.Close()

    End Sub

    ' ********************************************************************************************
    'Add a New Record in the customer Details file based upon the current date and the customer
    'account number Keying Method
    '**********************************************************************************************
    Private Sub AddNewRecord()

        Try
            '*********************************************************************
            'Check if the Record Already Exists for the Customer Account Number
            '*********************************************************************
            rs = Conn.Execute("Select CUSTOMER_ACNO from Customers where CUSTOMER_ACNO='" & FixQuotes(txtAccNo.Text) & "'")
            ' Duplicate account numbers are refused before any field is written. The form stays
            ' open so the number can be changed.
            If Not rs.EOF Then
                MsgBox("Account Number already Exists,Please enter different Account Number", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            ' Opens a one-row recordset only to get an updatable cursor on Customers for AddNew.
            ' The row it returns is not changed.
            rs.Open("Select top 1 * from Customers", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs("CUSTOMER_ACNO").Value = txtAccNo.Text
            CustomerAccNumber = txtAccNo.Text
            rs("CompanyName").Value = txtCustomerName.Text
            rs("CUSTOMER_ADDRESS").Value = txtAddressLine1.Text
            rs("Customer_AddressLine2").Value = txtaddressLine2.Text
            rs("Customer_Town").Value = txtTown.Text
            rs("Customer_County").Value = txtCounty.Text
            rs("CUSTOMER_POSTCODE").Value = txtPostCode.Text
            rs("CUSTOMER_COUNTRY").Value = txtCountry.Text
            rs("CUSTOMER_TEL").Value = txt_cust_HomeNumber.Text
            rs("Customer_WorkTel").Value = txt_cust_WorkNumber.Text
            rs("Customer_Mob").Value = txt_cust_MobileNumber.Text
            rs("CUSTOMER_FAX").Value = txt_cust_FaxNumber.Text
            rs("CUSTOMER_EMAIL").Value = txtEmail.Text
            rs("Customer_DOB").Value = dtp_DOB.Value
            Dim RsType As New ADODB.Recordset
            RsType = Conn.Execute("Select Customer_TypeId from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "' and Is_Deleted='N'")
            ' If the type text matches no undeleted type, this read throws, the Catch shows the
            ' error and no row is saved.
            rs("CUSTOMER_Type").Value = RsType![Customer_TypeId].Value
            RsType.Close()
            ' A blank or all-space credit limit is stored as 0.
            rs("CREDIT_LIMIT").Value = IIf(Len(Trim(txtCreditLimit.Text)) > 0, txtCreditLimit.Text, 0)
            rs("PopUpNotes").Value = txtPopUpNotes.Text
            Dim RsBranch As New ADODB.Recordset
            RsBranch = Conn.Execute("Select Br_Code from Branch_Information")
            If Not RsBranch.EOF Then
                ' The branch code comes from the first Branch_Information row. With no row, the
                ' column is left unset.
                rs("Branch_Code_CreatedAt").Value = RsBranch(0).Value
            End If
            RsBranch.Close()

            rs("CreatedBy").Value = gUserID
            rs("CreatedDateTime").Value = Now
            rs("ModifiedBy").Value = gUserID
            rs("ModifiedDateTime").Value = Now
            rs("Hear_AboutUs").Value = txtHearAboutUs.Text
            rs.Update()
            rs.Close()
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Writes a new customer through its own connection opened with ConnectionSettings. Returns False on a
    ''' duplicate account number or any error, after showing a message, and True otherwise.
    ''' </summary>
    Public Function AddNewRecord_New(ByVal ConnectionSettings As String, ByVal IsTillCopy As Boolean) As Boolean
        Try
            AddNewRecord_New = True
            Dim cnn As New ADODB.Connection
            cnn.Open("Driver={SQL Server};" & ConnectionSettings)
            rs = cnn.Execute("Select CUSTOMER_ACNO from Customers where CUSTOMER_ACNO='" & FixQuotes(txtAccNo.Text) & "'")
            If Not rs.EOF Then
                MsgBox("Account Number already Exists,Please enter different Account Number", MsgBoxStyle.Information, AppTitle)
                AddNewRecord_New = False
                Exit Function
            End If
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            rs.Open("Select top 1 * from Customers", cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            If IsTillCopy Then
                ' Copies the head office Cust_ID so both databases hold the customer under the
                ' same ID. DT.Rows(0) throws if head office has no row for this account, and the
                ' Catch turns that into a False return.
                Dim DT As DataTable = modTeldeNia.LoadDataTable_otherdb("Select Cust_ID  From Customers Where CUSTOMER_ACNO='" & FixQuotes(txtAccNo.Text) & "'", HODBSETTINGS)
                rs("Cust_ID").Value = DT.Rows(0)("Cust_ID")
            End If
            rs("CUSTOMER_ACNO").Value = txtAccNo.Text
            CustomerAccNumber = txtAccNo.Text
            rs("CompanyName").Value = txtCustomerName.Text
            rs("CUSTOMER_ADDRESS").Value = txtAddressLine1.Text
            rs("Customer_AddressLine2").Value = txtaddressLine2.Text
            rs("Customer_Town").Value = txtTown.Text
            rs("Customer_County").Value = txtCounty.Text
            rs("CUSTOMER_POSTCODE").Value = txtPostCode.Text
            rs("CUSTOMER_COUNTRY").Value = txtCountry.Text
            rs("CUSTOMER_TEL").Value = txt_cust_HomeNumber.Text
            rs("Customer_WorkTel").Value = txt_cust_WorkNumber.Text
            rs("Customer_Mob").Value = txt_cust_MobileNumber.Text
            rs("CUSTOMER_FAX").Value = txt_cust_FaxNumber.Text
            rs("CUSTOMER_EMAIL").Value = txtEmail.Text
            rs("Customer_DOB").Value = dtp_DOB.Value
            Dim RsType As New ADODB.Recordset
            RsType = cnn.Execute("Select Customer_TypeId from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "' and Is_Deleted='N'")
            ' When IsTillCopy is False, an unknown type leaves CUSTOMER_Type unset. When IsTillCopy is True, an
            ' unknown type reaches the read below on EOF, which throws, and the function returns
            ' False.
            If RsType.EOF AndAlso Not IsTillCopy Then
            Else
                rs("CUSTOMER_Type").Value = RsType![Customer_TypeId].Value
            End If
            RsType.Close()
            rs("CREDIT_LIMIT").Value = IIf(Len(Trim(txtCreditLimit.Text)) > 0, txtCreditLimit.Text, 0)
            rs("PopUpNotes").Value = txtPopUpNotes.Text
            Dim RsBranch As New ADODB.Recordset
            RsBranch = cnn.Execute("Select Br_Code from Branch_Information")
            If Not RsBranch.EOF Then
                rs("Branch_Code_CreatedAt").Value = RsBranch(0).Value
            End If
            RsBranch.Close()
            rs("CreatedBy").Value = gUserID
            rs("CreatedDateTime").Value = Now
            rs("ModifiedBy").Value = gUserID
            ' With IsTillCopy True the stamp is 1 January 1900 rather than Now. This applies to every till
            ' copy written from cmdSave_Click and AddRecordfromSearchScreen.
            rs("ModifiedDateTime").Value = IIf(IsTillCopy, CDate("01/01/1900"), Now)
            rs("Hear_AboutUs").Value = txtHearAboutUs.Text
            rs.Update()
            rs.Close()
            cnn.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            AddNewRecord_New = False
        End Try
    End Function
    Private Sub UpdateCustomerMedicalHistory()

    End Sub
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        ' Checks run in screen order and stop at the first failure, which shows its own message
        ' and leaves focus on that field.
        If Not Vldn_CheckNotNull(txtAccNo, "Account Number") Then
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_JnkData("Name", "Account Number", txtAccNo.Text, txtAccNo) Then
            ValidateForm = False : Exit Function
        End If
        If Trim(txtCustomerName.Text) = "" Then
            MsgBox("Please enter the Company name or the Name of the Customer", MsgBoxStyle.Information, AppTitle)
            txtCustomerName.Focus()
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_JnkData("Name", "Company Name", txtCustomerName.Text, txtCustomerName) Then
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_CheckNotNull(txtAddressLine1, "Address") Then
            ValidateForm = False : Exit Function
        End If

        If Not Vldn_CheckNotNull(txtTown, "Town") Then
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_JnkData("Name", "Town", txtTown.Text, txtTown) Then
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_CheckNotNull(txtPostCode, "PostCode") Then
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_JnkData("Name", "Post Code", txtPostCode.Text, txtPostCode) Then
            ValidateForm = False : Exit Function
        End If
        ' Email is optional, so only a non-empty value is checked.
        If Len(txtEmail.Text) > 0 Then
            If Not ValidateForEMail(txtEmail.Text) Then
                MsgBox("Please enter Valid Email", MsgBoxStyle.Information, AppTitle)
                txtEmail.Focus()
                ValidateForm = False : Exit Function
            End If
        End If
        If cmbCustomerType.Text = "" Then
            MsgBox("Please select the Customer Type", MsgBoxStyle.Information, AppTitle)
            cmbCustomerType.Focus()
            ValidateForm = False : Exit Function
        End If

    End Function
    Public Sub IntialiseAdd() 'to reset the Field Values

        Dim Ctr As Control
        ' Only controls directly inside GroupBox1 are cleared. Fields in the nested GroupBox2 keep
        ' their values.
        For Each Ctr In GroupBox1.Controls
            If TypeOf Ctr Is System.Windows.Forms.TextBox Then
                Ctr.Text = ""
                Ctr.Enabled = True
            End If
            If TypeOf Ctr Is System.Windows.Forms.ComboBox Then
                Ctr.Text = ""
            End If
        Next

        modTeldeNia.FillCombo(cmbTitle, "Select Distinct(Title_Name) from Titles_Master")
        modTeldeNia.FillCombo(cmbCustomerType, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N'")


        Dim RsId As New ADODB.Recordset
        Dim Cn As New ADODB.Connection
        Dim intLAstID As Integer
        ' With AddCustomerFromTill "Yes", the number is read from and advanced in the database
        ' given by HODBSETTINGS instead of the local Conn.
        If AddCustomerFromTill = "Yes" Then
            Cn.Open("Driver={SQL Server};" & HODBSETTINGS)
            ' The account number is built in SQL as the Customers prefix followed by
            ' MAX(LastID)+1, taken over every identitymaster row. For example, prefix "C" and a
            ' highest LastID of 41 give "C42" and lastid 42.
            RsId.Open("select (select prefix from identitymaster where tablename = 'Customers') +convert(varchar, max (LAstID)+1) , (max (LAstID)+1) as lastid  from identitymaster", Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Else
            RsId.Open("select (select prefix from identitymaster where tablename = 'Customers') +convert(varchar, max (LAstID)+1) , (max (LAstID)+1) as lastid  from identitymaster", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        End If
        If Not RsId.EOF Then
            txtAccNo.Text = RsId(0).Value
            intLAstID = RsId(1).Value
        End If
        RsId.Close()
        ' The counter is written back as soon as the form opens in Add mode, not at save, to the
        ' same database the number was read from.
        If AddCustomerFromTill = "Yes" Then
            Cn.Execute("update identitymaster set lastid =" & intLAstID & " where tablename = 'Customers'")
            Cn.Close()
        Else
            Conn.Execute("update identitymaster set lastid =" & intLAstID & " where tablename = 'Customers'")
        End If
        ' Credit limit starts disabled. Choosing a customer type re-enables it where allowed.
        txtCreditLimit.Enabled = False
        dtpAccOpenedDt.Value = Today.Date()

        txtAccNo.Enabled = True
        txtAccNo.Focus()

    End Sub
    Public Sub FillRecord() 'fills the form controls with the selected customer details
        Try
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            Dim RsCust As New ADODB.Recordset
            ' With HasResilience the record is read from the head office database, otherwise from
            ' the local Conn.
            If HasResilience Then
                ' LoyaltyBarcode is taken from Customers by CUST_ID in a subquery, alongside the
                ' view's columns.
                RsCust = modTeldeNia.FetchRs_otherdb("Select (select loyaltybarcode from customers where customers.CUST_ID=ViewGetCustomerDetails.CUST_ID) as LoyaltyBarcode, * from ViewGetCustomerDetails where CUST_ID=" & SelectedID & "", HODBSETTINGS)
            Else
                RsCust.Open("Select (select loyaltybarcode from customers where customers.CUST_ID=ViewGetCustomerDetails.CUST_ID) as LoyaltyBarcode, * from ViewGetCustomerDetails where CUST_ID=" & SelectedID & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            If Not RsCust.EOF Then
                ' Fields assigned straight from .Value raise an error on a database null. The
                ' Catch then leaves the remaining fields blank.
                txtAccNo.Text = RsCust("CUSTOMER_ACNO").Value
                txtCustomerName.Text = RsCust("CompanyName").Value
                txtAddressLine1.Text = RsCust("CUSTOMER_ADDRESS").Value
                txtaddressLine2.Text = RsCust("Address2").Value
                txtTown.Text = RsCust("Customer_Town").Value
                txtCounty.Text = RsCust("Customer_County").Value
                txtPostCode.Text = RsCust("CUSTOMER_POSTCODE").Value
                txtCountry.Text = RsCust("CUSTOMER_COUNTRY").Value
                txt_cust_HomeNumber.Text = RsCust("CUSTOMER_TEL").Value
                txt_cust_WorkNumber.Text = RsCust("Customer_WorkTel").Value
                txt_cust_MobileNumber.Text = RsCust("Customer_Mob").Value
                txt_cust_FaxNumber.Text = RsCust("CUSTOMER_FAX").Value
                txtEmail.Text = RsCust("CUSTOMER_EMAIL").Value
                dtp_DOB.Value = RsCust("Customer_DOB").Value
                ' Setting Text on this drop-down list selects the matching item. That raises
                ' SelectedIndexChanged, which decides whether the credit limit is editable.
                cmbCustomerType.Text = RsCust("Customer_Type").Value
                txtCreditLimit.Text = RsCust("CREDIT_LIMIT").Value
                txtTratmentFor.Text = getStringValue(RsCust("Which_Treatment_You_Require").Value, True)
                txtPopUpNotes.Text = getStringValue(RsCust("PopUpNotes").Value, True)
                txtHearAboutUs.Text = getStringValue(RsCust("Hear_AboutUs").Value, True)
                Me.cmbGender.Text = RsCust("Gender").Value
            End If

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    Private Sub UpdateMedicalHistory()

    End Sub


    Private Sub UpdateRecord()
        Try
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            ' Finds the row by SelectedID in the local database. If none exists, the first
            ' assignment throws and nothing is saved.
            rs.Open("Select * from Customers where Cust_Id=" & SelectedID, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs("CUSTOMER_ACNO").Value = txtAccNo.Text
            rs("CompanyName").Value = txtCustomerName.Text
            rs("CUSTOMER_ADDRESS").Value = txtAddressLine1.Text
            rs("Customer_AddressLine2").Value = txtaddressLine2.Text
            rs("Customer_Town").Value = txtTown.Text
            rs("Customer_County").Value = txtCounty.Text
            rs("CUSTOMER_POSTCODE").Value = txtPostCode.Text
            rs("CUSTOMER_COUNTRY").Value = txtCountry.Text
            rs("CUSTOMER_TEL").Value = txt_cust_HomeNumber.Text
            rs("Customer_WorkTel").Value = txt_cust_WorkNumber.Text
            rs("Customer_Mob").Value = txt_cust_MobileNumber.Text
            rs("CUSTOMER_FAX").Value = txt_cust_FaxNumber.Text
            rs("CUSTOMER_EMAIL").Value = txtEmail.Text
            rs("Customer_DOB").Value = dtp_DOB.Value
            Dim RsType As New ADODB.Recordset
            RsType = Conn.Execute("Select Customer_TypeId from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "' and Is_Deleted='N'")
            rs("CUSTOMER_Type").Value = RsType![Customer_TypeId].Value
            RsType.Close()
            rs("CREDIT_LIMIT").Value = IIf(Len(Trim(txtCreditLimit.Text)) > 0, txtCreditLimit.Text, 0)
            rs("PopUpNotes").Value = txtPopUpNotes.Text
            rs("Hear_AboutUs").Value = txtHearAboutUs.Text
            rs("Gender").Value = Me.cmbGender.Text
            Dim RsBranch As New ADODB.Recordset
            RsBranch = Conn.Execute("Select Br_Code from Branch_Information")
            If Not RsBranch.EOF AndAlso IsDBNull(rs("Branch_Code_CreatedAt").Value) Then
                rs("Branch_Code_CreatedAt").Value = RsBranch(0).Value
            End If
            RsBranch.Close()
            rs("ModifiedBy").Value = gUserID
            rs("ModifiedDateTime").Value = Now
            rs.Update()
            UpdateCustomerMedicalHistory()
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    Private Function UpdateRecord_New(ByVal ConnectionSettings As String, ByVal IsTillCopy As Boolean) As Boolean
        Try
            UpdateRecord_New = True
            Dim cnn As New ADODB.Connection
            cnn.Open("Driver={SQL Server};" & ConnectionSettings)
            ' Looks up by account number, not Cust_Id, and adds a new row when none matches, so
            ' the same call both inserts and updates.
            rs.Open("Select * from Customers where Customer_AcNo='" & FixQuotes(txtAccNo.Text.Trim()) & "'", cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF Then rs.AddNew()
            rs("CUSTOMER_ACNO").Value = txtAccNo.Text
            rs("CompanyName").Value = txtCustomerName.Text
            rs("CUSTOMER_ADDRESS").Value = txtAddressLine1.Text
            rs("Customer_AddressLine2").Value = txtaddressLine2.Text
            rs("Customer_Town").Value = txtTown.Text
            rs("Customer_County").Value = txtCounty.Text
            rs("CUSTOMER_POSTCODE").Value = txtPostCode.Text
            rs("CUSTOMER_COUNTRY").Value = txtCountry.Text
            rs("CUSTOMER_TEL").Value = txt_cust_HomeNumber.Text
            rs("Customer_WorkTel").Value = txt_cust_WorkNumber.Text
            rs("Customer_Mob").Value = txt_cust_MobileNumber.Text
            rs("CUSTOMER_FAX").Value = txt_cust_FaxNumber.Text
            rs("CUSTOMER_EMAIL").Value = txtEmail.Text
            rs("Customer_DOB").Value = dtp_DOB.Value
            Dim RsType As New ADODB.Recordset
            RsType = cnn.Execute("Select Customer_TypeId from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "' and Is_Deleted='N'")
            If RsType.EOF Then
            Else
                rs("CUSTOMER_Type").Value = RsType![Customer_TypeId].Value
            End If
            RsType.Close()
            rs("CREDIT_LIMIT").Value = IIf(Len(Trim(txtCreditLimit.Text)) > 0, txtCreditLimit.Text, 0)
            rs("PopUpNotes").Value = txtPopUpNotes.Text
            rs("Hear_AboutUs").Value = txtHearAboutUs.Text
            rs("Gender").Value = Me.cmbGender.Text

            Dim RsBranch As New ADODB.Recordset
            RsBranch = cnn.Execute("Select Br_Code from Branch_Information")
            If Not RsBranch.EOF AndAlso IsDBNull(rs("Branch_Code_CreatedAt").Value) Then
                rs("Branch_Code_CreatedAt").Value = RsBranch(0).Value
            End If
            RsBranch.Close()
            rs("ModifiedBy").Value = gUserID
            ' As in AddNewRecord_New, IsTillCopy True stamps 1 January 1900 instead of Now.
            rs("ModifiedDateTime").Value = IIf(IsTillCopy, CDate("01/01/1900"), Now)
            rs.Update()
            rs.Close()
            UpdateCustomerMedicalHistory()
            cnn.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Function

    Private Sub txtCreditLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        modTeldeNia.onlyNumbers(txtCreditLimit, e, False, True)
    End Sub

    '*******************************************************************************************************
    'To save the Information gathering from the Form in Add/Update Mode
    '********************************************************************************************************
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If mode = "Add" Then
            If ValidateForm() Then
                ' When head office syncing is on, head office is written first and the till only
                ' if that succeeds. Otherwise only the local database is written.
                If AddCustomerFromTill = "Yes" AndAlso modTeldeNia.HODBSETTINGS <> "" Then
                    If AddNewRecord_New(modTeldeNia.HODBSETTINGS, False) = True Then
                        ' The till copy is written only after the head office insert succeeds.
                        ' With the last argument True, AddNewRecord_New reads Cust_ID back from
                        ' the head office row, so reversing the order would find no row and fail.
                        If AddNewRecord_New(modTeldeNia.sqlstr, True) = True Then
                            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
                            Me.Close()
                        End If
                    End If
                Else
                    AddNewRecord()
                End If
            End If
        ElseIf mode = "Modify" Then
            If ValidateForm() Then
                If AddCustomerFromTill = "Yes" AndAlso modTeldeNia.HODBSETTINGS <> "" Then
                    If UpdateRecord_New(modTeldeNia.HODBSETTINGS, False) = True Then
                        ' The till may not yet hold this customer, so it is added or updated to
                        ' match what was just saved at head office.
                        Dim DTBODETAILS As DataTable = modTeldeNia.LoadDataTable_otherdb("SELECT * FROM CUSTOMERS WHERE Customer_AcNo='" & FixQuotes(txtAccNo.Text) & "'", sqlstr)
                        If DTBODETAILS.Rows.Count = 0 Then
                            AddNewRecord_New(modTeldeNia.sqlstr, True)
                        Else
                            UpdateRecord_New(modTeldeNia.sqlstr, True)
                        End If
                        DTBODETAILS.Dispose()
                        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
                        Me.Close()
                    End If
                Else
                    UpdateRecord()
                End If
            End If
        End If


    End Sub
    Public Sub AddRecordfromSearchScreen()

        If modTeldeNia.HODBSETTINGS <> "" Then
            Try
                ' Brings the till copy in line with the form fields. Exceptions outside those
                ' calls are swallowed.
                Dim DTBODETAILS As DataTable = modTeldeNia.LoadDataTable_otherdb("SELECT * FROM CUSTOMERS WHERE Customer_AcNo='" & FixQuotes(txtAccNo.Text) & "'", modTeldeNia.sqlstr)
                If DTBODETAILS.Rows.Count = 0 Then
                    AddNewRecord_New(modTeldeNia.sqlstr, True)
                Else
                    UpdateRecord_New(modTeldeNia.sqlstr, True)
                End If
                DTBODETAILS.Dispose()
            Catch
            End Try
        End If


    End Sub
    '*******************************************************************************************************
    'Prints the customer card on the card printer set for this till
    '********************************************************************************************************
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            If Len(txtAccNo.Text) > 0 Then
                ' The card printer name is read from this till's TillSettings row. Nothing prints
                ' when the account number is empty.
                rs = modTeldeNia.FetchRs("Select Card from TillSettings where TillNo='" & Appinfo(4) & "'")
                If Not rs.EOF Then
                    ModReports.PrintReporttoPrinter("Select * from View_CustomerCard where Customer_AcNo='" & FixQuotes(txtAccNo.Text) & "'", "..\crptCustomerCard.rpt", rs(0).Value, 1)
                Else
                    MsgBox("Please Set the Printer for the Card Printer", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
            End If
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub txtAccNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' *********************************************************************************
        'Invoke the Alpha PAd to Enter Customer Account Number by the Key board
        '***********************************************************************************
        Dim FormObj = New frmAlphaNumericPad
        Dim TxtObj As TextBox
        TxtObj = CType(sender, TextBox)
        FormObj.CallingForm = TxtObj.Tag
        FormObj.ShowDialog()
        If FormObj.gEnteredText <> "" Then TxtObj.Text = FormObj.gEnteredText

    End Sub











    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub txtAccNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccNo.KeyPress
        ' Cleanup runs only when Enter (character 13) is pressed, so a typed or swiped entry is
        ' cleaned as a whole.
        If Asc(e.KeyChar) = 13 Then
            txtAccNo.Text = RemoveSwipeCardSpecialCharacters(txtAccNo.Text)
        End If
    End Sub

    Private Sub txtCustomerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustomerName.TextChanged

    End Sub
    ''' <summary>
    ''' Copies every customer type from head office into the local database, matching on
    ''' Customer_TypeId and adding rows that are missing. Returns False after showing any exception.
    ''' </summary>
    Public Function VerifyTypes() As Boolean
        Try
            VerifyTypes = True
            Dim DTSales As System.Data.DataTable
            ' This local rs hides the form's rs, so the copy loop does not touch the recordset the
            ' save methods use.
            Dim rs As New ADODB.Recordset
            DTSales = modTeldeNia.LoadDataTable_otherdb("Select * from customer_Types Order by ModifiedDateTime Desc", modTeldeNia.HODBSETTINGS)
            With DTSales
                If .Rows.Count > 0 Then
                    Dim I As Integer
                    For I = 0 To .Rows.Count - 1
                        rs.Open("Select Top 1 * From customer_Types Where Customer_TypeId =" & .Rows(I)("Customer_TypeId"), modTeldeNia.Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If rs.EOF Then rs.AddNew()
                        rs("Customer_TypeId").Value = .Rows(I)("Customer_TypeId")
                        rs("Customer_Type").Value = .Rows(I)("Customer_Type")
                        rs("Credit_Available").Value = .Rows(I)("Credit_Available")
                        ' CDec throws on a null discount. The loop stops there, and types already
                        ' copied stay copied.
                        rs("Flat_Discount").Value = CDec(.Rows(I)("Flat_Discount"))
                        rs("RegistrationRequired").Value = .Rows(I)("RegistrationRequired")
                        rs("Is_Deleted").Value = .Rows(I)("Is_Deleted")
                        rs("CreatedBy").Value = .Rows(I)("CreatedBy")
                        rs("CreatedDateTime").Value = .Rows(I)("CreatedDateTime")
                        rs("ModifiedBy").Value = .Rows(I)("ModifiedBy")
                        rs("ModifiedDateTime").Value = .Rows(I)("ModifiedDateTime")
                        rs("Br_Code").Value = .Rows(I)("Br_Code")
                        rs.Update()
                        rs.Close()
                    Next I
                End If
            End With
        Catch Ex As Exception
            MsgBox(Ex.ToString)
            Return False
        End Try
    End Function


End Class
