Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the sub categories (SubCategories, each under a product category) and adds, renames or
''' deletes them in place: pick the category, type the name and description, then Add or Modify.
''' A sub category still used by a product or by a sub sub category is not deleted.
''' </summary>
Public Class frmSubCategoriesList

    Dim str As String

    Private Sub frmSubCategoriesList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and IsProduct=1")
        IntializeGrids()
        str = "SELECT SubCategories.Category_ID2,'' as SrNo,SubCategories.Category_Name2,SubCategories.Description2,Product_Categories_Level1.Category_Name1 FROM SubCategories INNER JOIN Product_Categories_Level1 ON Product_Categories_Level1.Category_Id1=SubCategories.Category_ID1 where SubCategories.Is_Deleted='N' Order By Category_Name1,Category_Name2"
        FillGrid(str, grdSubCategoriesList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdSubCategoriesList.Clear()
        grdSubCategoriesList.Cols.Count = 5
        grdSubCategoriesList.Rows.Count = 2
        grdSubCategoriesList.Cols(0).Visible = False
        grdSubCategoriesList.Cols(1).Caption = "Sr.No."
        grdSubCategoriesList(1, 1) = 1
        grdSubCategoriesList.Cols(2).Caption = "Sub Category"
        grdSubCategoriesList.Cols(3).Caption = "Description"
        grdSubCategoriesList.Cols(4).Caption = "Category"
        txtCategoryName.Text = ""
        txtDescription.Text = ""
    End Sub

    Private Sub grdSubCategoriesList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSubCategoriesList.Click
        If grdSubCategoriesList.Row > 0 And Len(grdSubCategoriesList(grdSubCategoriesList.Row, 0)) > 0 Then
            txtCategoryName.Text = grdSubCategoriesList(grdSubCategoriesList.Row, 2)
            txtDescription.Text = getStringValue(grdSubCategoriesList(grdSubCategoriesList.Row, 3), True)
            cmbCategoryLevel1.Text = grdSubCategoriesList(grdSubCategoriesList.Row, 4)
        End If
    End Sub

    ''' <summary>
    ''' Checks the entries and returns the chosen category's id, or 0 when something is missing or
    ''' the name is already used under that category by another sub category.
    ''' </summary>
    Private Function ValidateEntry(ByVal ExceptID As Long) As Long
        If Trim(cmbCategoryLevel1.Text) = "" Then
            MsgBox("Please select the Category", MsgBoxStyle.Information, AppTitle)
            Return 0
        End If
        If Trim(txtCategoryName.Text) = "" Then
            MsgBox("Please enter the Sub Category Name", MsgBoxStyle.Information, AppTitle)
            txtCategoryName.Focus()
            Return 0
        End If
        Dim cmd As New SqlCommand("Select Category_Id1 from Product_Categories_Level1 where Category_Name1=@Name and Is_Deleted='N' and IsProduct=1")
        cmd.Parameters.AddWithValue("@Name", cmbCategoryLevel1.Text)
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        If dt.Rows.Count = 0 Then Return 0
        Dim CategoryID As Long = dt.Rows(0)(0)
        cmd = New SqlCommand("Select Category_ID2 from SubCategories where Category_Name2=@Name and Category_ID1=@Cat and Is_Deleted='N' and Category_ID2<>@ID")
        cmd.Parameters.AddWithValue("@Name", Trim(txtCategoryName.Text))
        cmd.Parameters.AddWithValue("@Cat", CategoryID)
        cmd.Parameters.AddWithValue("@ID", ExceptID)
        If LoadDataTableParameterised(cmd).Rows.Count > 0 Then
            MsgBox("Sub Category Name already Exists,Please enter different Sub Category Name", MsgBoxStyle.Information, AppTitle)
            Return 0
        End If
        Return CategoryID
    End Function

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim CategoryID As Long = ValidateEntry(0)
        If CategoryID = 0 Then Exit Sub
        Dim rsMax As ADODB.Recordset = FetchRs("Select isNull(max(Category_ID2)+1,1) from SubCategories")
        Dim cmd As New SqlCommand("Insert into SubCategories(Category_ID2,Category_Name2,Description2,Category_ID1,Is_Deleted,CreatedBy,CreatedDateTime,ModifiedBy,ModifiedDateTime,Br_Code) values (@ID,@Name,@Description,@Cat,'N',@User,getdate(),@User,getdate(),@Branch)")
        cmd.Parameters.AddWithValue("@ID", CLng(rsMax.Fields(0).Value))
        rsMax.Close()
        cmd.Parameters.AddWithValue("@Name", Trim(txtCategoryName.Text))
        cmd.Parameters.AddWithValue("@Description", txtDescription.Text)
        cmd.Parameters.AddWithValue("@Cat", CategoryID)
        cmd.Parameters.AddWithValue("@User", CStr(gUserID))
        cmd.Parameters.AddWithValue("@Branch", gBranchCode)
        ExecuteParameterised(cmd)
        MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
        IntializeGrids()
        FillGrid(str, grdSubCategoriesList, True, False)
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If grdSubCategoriesList.RowSel <= 0 Or Len(grdSubCategoriesList(grdSubCategoriesList.Row, 0)) = 0 Then
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim ID As Long = grdSubCategoriesList(grdSubCategoriesList.Row, 0)
        Dim CategoryID As Long = ValidateEntry(ID)
        If CategoryID = 0 Then Exit Sub
        Dim cmd As New SqlCommand("Update SubCategories set Category_Name2=@Name,Description2=@Description,Category_ID1=@Cat,ModifiedBy=@User,ModifiedDateTime=getdate() where Category_ID2=@ID")
        cmd.Parameters.AddWithValue("@Name", Trim(txtCategoryName.Text))
        cmd.Parameters.AddWithValue("@Description", txtDescription.Text)
        cmd.Parameters.AddWithValue("@Cat", CategoryID)
        cmd.Parameters.AddWithValue("@User", CStr(gUserID))
        cmd.Parameters.AddWithValue("@ID", ID)
        ExecuteParameterised(cmd)
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        IntializeGrids()
        FillGrid(str, grdSubCategoriesList, True, False)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdSubCategoriesList.RowSel <= 0 Or Len(grdSubCategoriesList(grdSubCategoriesList.Row, 0)) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Dim cmd As New SqlCommand("Select Central_Product_Code from Product_Master where Is_Deleted='N' and SubCategoryID=@ID union Select Category_Name3 from Product_Categories_Level3 where Is_Deleted='N' and Category_ID2=@ID")
            cmd.Parameters.AddWithValue("@ID", CLng(grdSubCategoriesList(grdSubCategoriesList.Row, 0)))
            If LoadDataTableParameterised(cmd).Rows.Count > 0 Then
                MsgBox("Cannot delete this Sub Category as it is linked to Products or Sub Sub Categories", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            cmd = New SqlCommand("Update SubCategories set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Category_ID2=@ID")
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@ID", CLng(grdSubCategoriesList(grdSubCategoriesList.Row, 0)))
            ExecuteParameterised(cmd)
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdSubCategoriesList, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmSubCategoriesList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewSubCategoriesList = Nothing
    End Sub

End Class
