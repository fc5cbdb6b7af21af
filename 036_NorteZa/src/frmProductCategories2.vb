' Maintains second-level product categories in Product_Categories_Level2, each linked to a Level1
' parent that the user picks by name from a combo. Mode drives both halves of the form. On load it
' either clears the inputs for Add or fills them from the row whose id is SelectedCategoryCode for
' Modify. On save it validates, then dispatches to AddNewRecord or UpdateRecord. Both writers
' reject a name already used under the same parent, resolve the parent name to Category_Id1, write
' through the shared rsCategory recordset and close the form on success.
Imports ADODB
Public Class frmProductCategories2
    ''' <summary>
    ''' Expected to be "Add" or "Modify"; an empty value becomes "Add" on load, while any other
    ''' value leaves the form unfilled and makes Save do nothing.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' Must hold a whole number, because it is converted to Integer for FillRecord and with CInt in
    ''' UpdateRecord.
    ''' </summary>
    Public SelectedCategoryCode As String
    ''' <summary>
    ''' Shared by loading, adding and updating; each of them closes it first if it is still open.
    ''' </summary>
    Private rsCategory As New ADODB.Recordset
    ''' <summary>
    ''' Set in AddNewRecord before the parent lookup, so it keeps the typed name even when that
    ''' lookup stops the insert.
    ''' </summary>
    Public LastAdded As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmProductCategories2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When no branch code is defined, load stops before colors, combo filling or record
        ' loading happen.
        If GetBranchCodeDefined() = False Then
            Exit Sub
        End If

        SetFormColors(Me)

        ' The commission box starts hidden and is only revealed here, but both writers still store
        ' its value.
        If BrandsConcession Then
            Me.txtCommissionPerc.Visible = True
            Me.lblCommissionPerc.Visible = True
        End If

        ' The Modify branch is intentionally empty; this block only turns an unset Mode into
        ' "Add".
        If Mode = "Modify" Then

        ElseIf Mode = "" Then
            Mode = "Add"

        End If

        If Mode = "Add" Then
            intialiseAdd()

        ElseIf Mode = "Modify" Then
            ' The combo must be filled before FillRecord assigns its Text, so the parent name can
            ' match a listed item.
            FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
            FillRecord(SelectedCategoryCode)
            cmbCategoryLevel1.Focus()
        End If

    End Sub

    Private Sub intialiseAdd()
        ' Only TextBoxes that are direct children of GroupBox1 are cleared; nested containers are
        ' not walked.
        For Each lcontrol As Control In GroupBox1.Controls
            If TypeOf lcontrol Is TextBox Then
                lcontrol.Text = ""
            End If
        Next

        FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
        txtCategoryName.Focus()
    End Sub

    ''' <summary>
    ''' Joins the Level2 row to its parent so the parent name can be shown in the combo. If no
    ''' non-deleted row has this id, the controls keep their current contents.
    ''' </summary>
    Private Sub FillRecord(ByVal CategoryCode As Integer)
        Dim sqlstr As String

        If rsCategory.State = ObjectStateEnum.adStateOpen Then
            rsCategory.Close()
        End If

        sqlstr = "SELECT Product_Categories_Level2.Category_Id2, '' as SrNo,Product_Categories_Level2.Category_Name2, isNull(Product_Categories_Level2.Description2,'') as Description2 ,  Product_Categories_Level1.Category_Name1,CommPerc FROM  Product_Categories_Level1 INNER JOIN Product_Categories_Level2 ON  Product_Categories_Level1.Category_Id1 = Product_Categories_Level2.Category_ID1 where Product_Categories_Level2.Is_Deleted='N' "
        rsCategory.Open(sqlstr & " and Category_Id2=" & CategoryCode & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsCategory.EOF Then
            txtCategoryName.Text = rsCategory("Category_Name2").Value
            txtCategoryDescription.Text = rsCategory("Description2").Value
            cmbCategoryLevel1.Text = rsCategory("Category_Name1").Value
            ' The stored percentage is shown with two decimals, e.g. 5 becomes "5.00".
            txtCommissionPerc.Text = FormatNumber(getDecimalValue(rsCategory("CommPerc").Value), 2)
        End If
        rsCategory.Close()

    End Sub

    ''' <summary>
    ''' Runs the checks in order, and the first failure returns False. Only the commission check
    ''' shows its own message here; the Vldn helpers receive the control for their own handling.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        If Vldn_CheckNotNull(txtCategoryName, "Category Name") = False Then
            ValidateForm = False
            Exit Function
        End If
        If Vldn_JnkData("Name", "Category Name", txtCategoryName.Text, txtCategoryName) = False Then
            Return False
        End If
        If Vldn_CheckNotNull(cmbCategoryLevel1, "Category Level1") = False Then
            ValidateForm = False
            Exit Function
        End If

        ' Only the upper bound is checked here; typed characters are filtered separately by the
        ' KeyPress handler.
        If getDecimalValue(txtCommissionPerc.Text) > 100 Then
            MsgBox("Commission cannot be greater than 100", MsgBoxStyle.Critical, AppTitle)
            txtCommissionPerc.Focus()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Runs on every activation and moves focus to the parent combo, which can override the focus
    ''' given to the name box in intialiseAdd.
    ''' </summary>
    Private Sub frmProductCategories2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        cmbCategoryLevel1.Focus()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If Mode = "Add" Then
            If ValidateForm() = True Then
                AddNewRecord()
            End If

        ElseIf Mode = "Modify" Then
            If ValidateForm() = True Then
                UpdateRecord()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The new id is the current maximum plus one, or 1 on an empty table through isNull, e.g. a
    ''' maximum of 14 gives 15.
    ''' </summary>
    Private Sub AddNewRecord()
        Try
            Dim rsMax As New ADODB.Recordset
            Dim newCode As Decimal
            rsMax = FetchRs("Select isNull(max(Category_Id2)+1,1) from Product_Categories_Level2")
            If Not rsMax.EOF Then
                newCode = CLng(rsMax.Fields.Item(0).Value)
            Else
                Exit Sub
            End If
            rsMax.Close()

            If rsCategory.State = ObjectStateEnum.adStateOpen Then
                rsCategory.Close()
            End If

            ' The duplicate check is limited to one parent, so the same name may exist under a
            ' different Level1 category.
            rsCategory = Conn.Execute("Select Category_Name2 from Product_Categories_Level2 where Category_Name2='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N' and Category_Id1=(Select Category_Id1 from Product_Categories_Level1 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and Is_Deleted='N' and IsProduct=1)")
            If Not rsCategory.EOF Then
                MsgBox(("Category Name already Exists,Please enter different Category Name"), MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsCategory.Close()

            ' A one-row query is opened only to get an updatable recordset with the table's
            ' columns, so AddNew can append a row.
            rsCategory.Open("Select Top 1 * from Product_Categories_Level2", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCategory.AddNew()
            rsCategory.Fields("Category_Id2").Value = newCode
            rsCategory.Fields("Category_Name2").Value = txtCategoryName.Text
            LastAdded = txtCategoryName.Text
            rsCategory.Fields("Description2").Value = txtCategoryDescription.Text
            ' rsMax is reused to turn the chosen parent name into its id; if no active product
            ' parent matches, the pending new row is dropped by closing rsCategory.
            rsMax.Open("Select Category_Id1 from Product_Categories_Level1 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and Is_Deleted='N' and IsProduct=1", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsMax.EOF Then
                rsMax.Close()
                CloseRecordset(rsCategory)
                MsgBox("Please select a valid Category Level1", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsCategory.Fields("Category_ID1").Value = rsMax.Fields(0).Value
            rsMax.Close()
            ' On insert, the creator and the last modifier are the same user with the same
            ' timestamp.
            rsCategory.Fields("CreatedBy").Value = gUserID
            rsCategory.Fields("CreatedDateTime").Value = Now
            rsCategory.Fields("ModifiedBy").Value = gUserID
            rsCategory.Fields("ModifiedDateTime").Value = Now
            rsCategory.Fields("Br_Code").Value = gBranchCode
            rsCategory.Fields("CommPerc").Value = getDecimalValue(txtCommissionPerc.Text)

            rsCategory.Update()
            rsCategory.Close()


            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

    End Sub

    Private Sub UpdateRecord()
        Try
            If rsCategory.State = ObjectStateEnum.adStateOpen Then
                rsCategory.Close()
            End If

            ' The row being edited is excluded by its id, so saving without renaming does not
            ' count as a duplicate.
            rsCategory = Conn.Execute("Select Category_Name2 from Product_Categories_Level2 where Category_Name2='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N' and category_Id2<>" & CInt(SelectedCategoryCode) & "  and Category_Id1=(Select Category_Id1 from Product_Categories_Level1 where is_deleted='N' and IsProduct=1 and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "')")
            If Not rsCategory.EOF Then
                MsgBox(("Category Name already Exists,Please enter different Category Name"), MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsCategory.Close()

            ' The existing row is opened and its fields are overwritten in place; CreatedBy and
            ' CreatedDateTime are left untouched.
            rsCategory.Open("Select * from Product_Categories_Level2 where Category_Id2=" & CInt(SelectedCategoryCode), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCategory.Fields("Category_Name2").Value = txtCategoryName.Text
            rsCategory.Fields("Description2").Value = txtCategoryDescription.Text
            Dim rsMax As New ADODB.Recordset
            rsMax.Open("Select Category_Id1 from Product_Categories_Level1 where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and Is_Deleted='N' and IsProduct=1", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rsMax.EOF Then
                rsMax.Close()
                CloseRecordset(rsCategory)
                MsgBox("Please select a valid Category Level1", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            ' Moving a category to another parent is done by storing the newly resolved
            ' Category_Id1.
            rsCategory.Fields("Category_ID1").Value = rsMax.Fields(0).Value
            rsMax.Close()
            rsCategory.Fields("ModifiedBy").Value = gUserID
            rsCategory.Fields("ModifiedDateTime").Value = Now
            ' The branch code is overwritten with the current branch on every edit.
            rsCategory.Fields("Br_Code").Value = gBranchCode
            rsCategory.Fields("CommPerc").Value = getDecimalValue(txtCommissionPerc.Text)
            rsCategory.Update()
            rsCategory.Close()

            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

    End Sub

    Private Sub txtCommissionPerc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommissionPerc.TextChanged

    End Sub

    Private Sub txtCommissionPerc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCommissionPerc.KeyPress
        ' Keystrokes in the commission box are screened by onlyNumbers before they reach the text.
        onlyNumbers(txtCommissionPerc, e, False, True)
    End Sub
End Class
