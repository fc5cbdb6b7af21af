''' <summary>
''' Adds or edits one Customer_Types row through the shared connection Conn, and the caller must set
''' Mode ("Add" or "Modify") and SelectedID before the form loads. Load either clears the text boxes
''' or fills the controls from the row with that id. Save runs ValidateForm first, then AddNewRecord
''' or UpdateRecord. Each of those rejects a name already used by another row, writes the fields and
''' closes the form. One recordset, rs, is reused by every step, and each step closes it before
''' reopening it.
''' </summary>
Public Class frmCustomerTypes
    Public Mode As String
    Public SelectedID As Long
    Dim rs As New ADODB.Recordset

#Region "Intialisation"
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub frmCustomerTypes_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Sub
    Private Sub frmCustomerTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When GetBranchCodeDefined returns False, the form still opens, but without colours or
        ' prefilled fields.
        If GetBranchCodeDefined() = False Then
            Exit Sub
        End If

        prcSetColours(Me)
        ' Mode is compared case-sensitively, so any other value leaves the form untouched and
        ' makes Save do nothing.
        If Mode = "Add" Then
            IntialiseAdd()
        ElseIf Mode = "Modify" Then
            FillRecord(SelectedID)
            txtCustomerType.Focus()
        End If
    End Sub

    Private Sub FillRecord(ByVal SelectedID As Long)
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        ' When no row matches SelectedID, EOF is True and the controls keep their designer values.
        rs.Open("Select * from Customer_Types where Customer_TypeId=" & SelectedID & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF = False Then
            txtCustomerType.Text = rs.Fields("Customer_Type").Value
            ' Only "Y" checks the box, and any other stored value leaves it unchecked.
            chkCreditAvailable.Checked = IIf(rs.Fields("Credit_Available").Value = "Y", True, False)
            txtFlatDiscount.Text = rs.Fields("Flat_Discount").Value
            chkRegistrationRequired.Checked = IIf(rs.Fields("RegistrationRequired").Value = "Y", True, False)
        End If

    End Sub
    Private Sub IntialiseAdd()
        Dim ctl As Control
        ' Only text boxes placed directly in GroupBox1 are cleared, so the check boxes keep their
        ' designer state.
        For Each ctl In GroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Text = ""
            End If

        Next
        txtCustomerType.Focus()
    End Sub
#End Region

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Mode = "Add" Then
            If ValidateForm() Then
                AddNewRecord()
            End If
        ElseIf Mode = "Modify" Then
            If ValidateForm() Then
                UpdateRecord()
            End If

        End If
    End Sub
#Region "Validations"

    Private Sub AddNewRecord()
        Try
            'check for duplicate entry 

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            ' The name is trimmed and single quotes are doubled, so Kid's is sent as Kid''s. Any
            ' returned row means the name is taken.
            rs = Conn.Execute("Select Customer_Type from Customer_Types where Customer_Type='" & Replace(Trim(txtCustomerType.Text), "'", "''") & "'")
            If rs.EOF = False Then
                MsgBox("Customer Type with same name already Exists,Please enter different Name", MsgBoxStyle.Information, AppTitle)
            Else


                ' The result of Execute is replaced by an updatable dynamic, optimistic cursor
                ' over the table so that AddNew can append a row.
                rs.Close()
                rs.Open("Select * from Customer_Types", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rs.AddNew()

                rs.Fields("Customer_Type").Value = txtCustomerType.Text
                rs.Fields("Credit_Available").Value = IIf(chkCreditAvailable.Checked, "Y", "N")
                ' An empty discount is stored as 0. Otherwise the text already accepted by
                ' ValidateForm is stored.
                If Len(txtFlatDiscount.Text) > 0 Then
                    rs.Fields("Flat_Discount").Value = txtFlatDiscount.Text
                Else
                    rs.Fields("Flat_Discount").Value = 0
                End If
                rs.Fields("RegistrationRequired").Value = IIf(chkRegistrationRequired.Checked = True, "Y", "N")
                ' On insert, the created and modified fields both record the current user and
                ' time.
                rs.Fields("CreatedBy").Value = gUserID
                rs.Fields("CreatedDateTime").Value = Now()
                rs.Fields("ModifiedBy").Value = gUserID
                rs.Fields("ModifiedDateTime").Value = Now()
                rs.Fields("Br_Code").Value = gBranchCode

                rs.Update()
                rs.Close()
                MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
                ' The form closes only after a successful write. A duplicate name or an error
                ' leaves it open for correction.
                Me.Close()
            End If
        Catch

            ' Any failure in the queries or in Update is reported through Err.Description, and rs
            ' stays open until the form closes.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateRecord()
        Try

            'check for duplicate entry 

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            ' Excluding SelectedID lets the row keep its own name while still rejecting a name
            ' held by any other row.
            rs = Conn.Execute("Select Customer_Type from Customer_Types where Customer_Type='" & Replace(Trim(txtCustomerType.Text), "'", "''") & "' and Customer_TypeID<>" & SelectedID)
            If rs.EOF = False Then
                MsgBox("Customer Type with same name already Exists,Please enter different Name", MsgBoxStyle.Information, AppTitle)
            Else

                rs.Close()
                ' This reopens just the edited row, and assigning its fields without AddNew makes
                ' Update change that row in place.
                rs.Open("Select * from Customer_Types where Customer_TypeId=" & SelectedID, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rs.Fields("Customer_Type").Value = txtCustomerType.Text
                rs.Fields("Credit_Available").Value = IIf(chkCreditAvailable.Checked, "Y", "N")
                If Len(txtFlatDiscount.Text) > 0 Then
                    rs.Fields("Flat_Discount").Value = txtFlatDiscount.Text
                Else
                    rs.Fields("Flat_Discount").Value = 0
                End If

                rs.Fields("RegistrationRequired").Value = IIf(chkRegistrationRequired.Checked = True, "Y", "N")
                rs.Fields("ModifiedBy").Value = gUserID
                rs.Fields("ModifiedDateTime").Value = Now()
                ' Every edit restamps Br_Code with the current branch.
                rs.Fields("Br_Code").Value = gBranchCode
                rs.Update()
                rs.Close()
                MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
                Me.Close()
            End If
        Catch


            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
#End Region
#Region "Validation"
    Private Function ValidateForm() As Boolean
        ' The result starts as True, and each failing check sets it to False and exits, so only
        ' the first problem is reported.
        ValidateForm = True

        If Not Vldn_CheckNotNull(txtCustomerType, "Customer Type") Then
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_JnkData("Name", "Customer Type", txtCustomerType.Text, txtCustomerType) Then
            ValidateForm = False
            Exit Function
        End If
        'Check Whether the flat discount is less than 100
        If Len(Trim(txtFlatDiscount.Text)) > 0 Then
            ' A blank discount skips both checks. For example, "abc" fails here.
            If Not IsNumeric(txtFlatDiscount.Text) Then
                MsgBox("Flat discount must be a number", MsgBoxStyle.Information, AppTitle)
                txtFlatDiscount.Focus()
                ValidateForm = False
                Exit Function
            End If
            ' Only the upper bound is checked: 99.99 passes, and 100 or 150 fail.
            If CDbl(txtFlatDiscount.Text) >= 100 Then
                MsgBox("Flat discount cannot be 100 or greater than 100", MsgBoxStyle.Information, AppTitle)
                txtFlatDiscount.Focus()
                ValidateForm = False
                Exit Function
            Else

            End If
        Else

        End If

    End Function
#End Region

    Private Sub txtFlatDiscount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlatDiscount.KeyPress
        ' ValidateForm still checks IsNumeric, which covers text that arrives without keystrokes,
        ' such as a paste.
        onlyNumbers(txtFlatDiscount, e, False, True)
    End Sub

End Class
