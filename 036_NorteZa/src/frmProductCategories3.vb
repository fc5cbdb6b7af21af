' Adds or edits a third-level product category, which sits under a level-2 subcategory within a
' level-1 category. The caller sets Mode, and for "Modify" also SelectedCategoryCode, before the
' form loads. Load either clears the inputs or fills them from ViewCategories123, and picking a
' level-1 name refills the level-2 list. Save validates the fields, looks up the level-2 id from
' the two combo names, and rejects a name already used under that parent. It then inserts or
' updates through the shared recordset and closes the form.
Option Explicit On

Public Class frmProductCategories3
    ''' <summary>
    ''' Only "Add" and "Modify" are acted on; any other value leaves the form empty and makes Save
    ''' do nothing.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' Numeric id text read in Modify mode; it goes through CInt/CLng, so non-numeric text raises a
    ''' conversion error.
    ''' </summary>
    Public SelectedCategoryCode As String
    ''' <summary>
    ''' Shared by FillRecord, AddNewRecord and UpdateRecord, each of which closes it first if it is
    ''' still open.
    ''' </summary>
    Private rsCategory As New ADODB.Recordset
    ''' <summary>
    ''' Holds the name of the category just inserted and stays readable after the form closes.
    ''' </summary>
    Public LastAdded As String
#Region "Form"
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub frmProductCategories3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Add mode starts blank, while Modify mode loads the level-1 list before FillRecord sets
        ' its text from the stored row.
        If Mode = "Add" Then
            intialiseAdd()
        ElseIf Mode = "Modify" Then
            FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N'")
            FillRecord(CInt(SelectedCategoryCode))
            cmbCategoryLevel1.Focus()
        End If
    End Sub
#End Region
#Region "Functions"
    ''' <summary>
    ''' Blanks only the TextBoxes directly inside GroupBox1 and empties the level-2 list, which
    ''' stays empty until a level-1 name is picked.
    ''' </summary>
    Private Sub intialiseAdd()
        Dim ctrl As Control
        For Each ctrl In Me.GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
        Next
        cmbCategoryLevel2.Items.Clear()
        FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N'")
        txtCategoryName.Focus()
    End Sub
    Private Sub FillRecord(ByVal CategoryCode As VariantType)
        If rsCategory.State = ADODB.ObjectStateEnum.adStateOpen Then rsCategory.Close()
        Dim str As String = "SELECT * from ViewCategories123 "
        ' Filters the view by SelectedCategoryCode and copies the four names into the inputs; if
        ' no row matches, the inputs keep their current values.
        rsCategory.Open(str + " where Category_Id3=" & CLng(SelectedCategoryCode) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsCategory.EOF Then
            txtCategoryName.Text = rsCategory.Fields("Category_Name3").Value
            txtCategoryDescription.Text = rsCategory.Fields("Description3").Value
            cmbCategoryLevel1.Text = rsCategory.Fields("Category_Name1").Value
            cmbCategoryLevel2.Text = rsCategory.Fields("Category_Name2").Value
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure. Exit Function leaves the Boolean result
    ''' at its default False, so True comes back only when all four checks pass.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim ValidateData As Boolean = True
        If Vldn_CheckNotNull(cmbCategoryLevel1, "Category Level1") = False Then
            ValidateData = False
            Exit Function
        End If
        If Vldn_CheckNotNull(cmbCategoryLevel2, "Category Level2") = False Then
            ValidateData = False
            Exit Function
        End If
        If Vldn_CheckNotNull(txtCategoryName, "Category Name") = False Then
            ValidateData = False
            Exit Function
        End If
        If Vldn_JnkData("Name", "Category Name", txtCategoryName.Text, txtCategoryName) = False Then
            ValidateData = False
            Exit Function
        End If
        Return ValidateData
    End Function
#End Region

    Private Sub frmProductCategories3_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        cmbCategoryLevel1.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Mode = "Add" Then
            If ValidateForm() = True Then AddNewRecord()
        ElseIf Mode = "Modify" Then
            If ValidateForm() = True Then UpdateRecord()
        End If
    End Sub
    Private Sub AddNewRecord()
        Try
            Dim CategoryL2ID As Long
            Dim rsGetSubCategory As New ADODB.Recordset
            Dim rsGetMaxCategoryId As New ADODB.Recordset
            ' Next id is the highest existing Category_Id3 plus one, for example 7 gives 8. On an
            ' empty table max is NULL, so isNull yields 1.
            rsGetMaxCategoryId = FetchRs("Select isNull(max(Category_Id3)+1,1) from Product_Categories_Level3")
            Dim strMaxCategoryId As Decimal
            If Not rsGetMaxCategoryId.EOF Then
                strMaxCategoryId = CLng(rsGetMaxCategoryId.Fields(0).Value)
            Else : Exit Sub
            End If
            rsGetMaxCategoryId.Close()
            ' Finds the level-2 id by its name within the first non-deleted level-1 row with the
            ' chosen name. If nothing matches, CategoryL2ID keeps 0 and that value is used below.
            rsGetSubCategory = FetchRs("Select Category_ID2 from subcategories where Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_ID1=(Select Top 1 Category_ID1 from Product_Categories_Level1 where is_deleted='N' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "')")
            If Not rsGetSubCategory.EOF Then
                CategoryL2ID = rsGetSubCategory.Fields(0).Value
            End If
            If rsCategory.State = ADODB.ObjectStateEnum.adStateOpen Then rsCategory.Close()
            ' The duplicate check only covers non-deleted rows under the same level-2 parent, so
            ' the same name may exist under a different subcategory.
            rsCategory = Conn.Execute("Select Category_Name3 from Product_Categories_Level3 where Category_Name3='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N' and Category_Id2=" & CategoryL2ID & "")
            If Not rsCategory.EOF Then
                MsgBox("Category Name already Exists,Please enter different Category Name", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsCategory.Close()
            ' Opens an updatable recordset on the table only so that AddNew has its columns; the
            ' row it fetches is not changed.
            rsCategory.Open("Select Top 1 * from Product_Categories_Level3", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' On insert both the created and modified fields get the current user and time. After
            ' Update succeeds the form closes, while any error is shown and the form stays open.
            rsCategory.AddNew()
            rsCategory.Fields("Category_Id3").Value = strMaxCategoryId
            rsCategory.Fields("Category_Name3").Value = txtCategoryName.Text
            LastAdded = txtCategoryName.Text
            rsCategory.Fields("Description3").Value = txtCategoryDescription.Text
            rsCategory.Fields("Category_ID2").Value = CDec(CategoryL2ID)
            rsCategory.Fields("CreatedBy").Value = gUserID
            rsCategory.Fields("CreatedDateTime").Value = Now()
            rsCategory.Fields("ModifiedBy").Value = gUserID
            rsCategory.Fields("ModifiedDateTime").Value = Now()
            rsCategory.Update()
            rsCategory.Close()
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateRecord()
        Try
            Dim CategoryL2ID As Long
            Dim rsGetSubCategory As New ADODB.Recordset
            ' Here the level-2 id is looked up through the view by both names, unlike the insert
            ' path, which uses subcategories and a level-1 subquery.
            rsGetSubCategory = FetchRs("Select Category_ID2 from ViewCategoriessubcategories where Category_Name2='" & FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "'")
            If Not rsGetSubCategory.EOF Then
                CategoryL2ID = rsGetSubCategory.Fields(0).Value
            End If
            If rsCategory.State = ADODB.ObjectStateEnum.adStateOpen Then rsCategory.Close()
            ' Leaves out the row being edited (category_Id3<>), so saving without renaming does
            ' not count as a duplicate.
            rsCategory = Conn.Execute("Select Category_Name3 from Product_Categories_Level3 where Category_Name3='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N' and category_Id3<>" & CLng(SelectedCategoryCode) & "   and Category_Id2=" & CategoryL2ID & "")
            If Not rsCategory.EOF Then
                MsgBox("Category Name already Exists,Please enter different Category Name", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsCategory.Close()
            ' Reopens just the edited row and overwrites its name, description, parent and
            ' modified fields, leaving CreatedBy and CreatedDateTime as they were.
            rsCategory.Open("Select * from Product_Categories_Level3 where Category_Id3=" & CLng(SelectedCategoryCode) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCategory.Fields("Category_Name3").Value = txtCategoryName.Text
            rsCategory.Fields("Description3").Value = txtCategoryDescription.Text
            rsCategory.Fields("Category_ID2").Value = CDec(CategoryL2ID)
            rsCategory.Fields("ModifiedBy").Value = gUserID
            rsCategory.Fields("ModifiedDateTime").Value = Now()
            rsCategory.Update()
            rsCategory.Close()
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel1.SelectedIndexChanged
        If cmbCategoryLevel1.Text <> "" Then
            ' Repopulates the level-2 list with the subcategories of the chosen level-1 name,
            ' sorted by name; an empty level-1 text leaves the list as it is.
            FillCombo(cmbCategoryLevel2, "Select Category_Name2 from ViewCategoriessubcategories where Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name2")
        End If
    End Sub
End Class
