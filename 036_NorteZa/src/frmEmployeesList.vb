''' <summary>
''' Lists the employees (User_Logins that are not deleted). Add and Modify open frmNewEmployee;
''' Delete flags the login as deleted.
''' </summary>
Public Class frmEmployeesList

    ''' <summary>
    ''' The list query; column 0 is the user code every action reads as the row key.
    ''' </summary>
    Dim str As String = "Select Usr_Code, '' AS SrNo, Usr_Code, Usr_Title + ' ' + Usr_FName + ' ' + Usr_LName AS EmpName, Usr_PostCode, Usr_PhoneNo, Usr_MobileNo from User_Logins where Is_Deleted='N' order by Usr_Code"

    Private Sub frmEmployeesList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        Call IntializeGrids()
        Call FillGrid(str, grdEmployeesList, True, False)
    End Sub

    Private Sub IntializeGrids()
        Me.grdEmployeesList.Clear()
        Me.grdEmployeesList.Cols.Count = 7
        Me.grdEmployeesList.Rows.Count = 2
        Me.grdEmployeesList.Cols(0).Visible = False
        Dim Captions() As String = {"", "Sr.No.", "User Code", "Name", "Post Code", "Phone No", "Mobile No"}
        Dim Widths() As Integer = {0, 50, 90, 220, 90, 110, 110}
        Dim i As Integer
        For i = 1 To 6
            Me.grdEmployeesList.Cols(i).Caption = Captions(i)
            Me.grdEmployeesList.Cols(i).Width = Widths(i)
            Me.grdEmployeesList.Cols(i).AllowEditing = False
            Me.grdEmployeesList.Cols(i).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        Next
    End Sub

    Private Sub ReloadList()
        Call IntializeGrids()
        Call FillGrid(str, grdEmployeesList, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmNewEmployee()
        frm.Mode = "Add"
        frm.ShowDialog()
        ReloadList()
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdEmployeesList.DoubleClick
        If grdEmployeesList.RowSel > 0 And Len(grdEmployeesList.Item(grdEmployeesList.Row, 0)) > 0 Then
            Dim frm As New frmNewEmployee()
            frm.Mode = "Modify"
            frm.SelectedUserCode = grdEmployeesList.Item(grdEmployeesList.Row, 0)
            frm.ShowDialog()
            ReloadList()
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End If
    End Sub

    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If grdEmployeesList.RowSel > 0 And Len(grdEmployeesList.Item(grdEmployeesList.Row, 0)) > 0 Then
            If grdEmployeesList.Item(grdEmployeesList.Row, 0) = getStringValue(gUserID, True) Then
                MsgBox("The logged in user cannot be deleted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Exit Sub
            End If
            If MsgBox(DeleteRecordText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                Dim cmd As New SqlClient.SqlCommand("Update User_Logins set Is_Deleted='Y',ModifiedBy=@by,ModifiedDateTime=getdate() where Usr_Code=@code")
                cmd.Parameters.AddWithValue("@by", getStringValue(gUserID, True))
                cmd.Parameters.AddWithValue("@code", grdEmployeesList.Item(grdEmployeesList.Row, 0))
                ExecuteParameterised(cmd)
                MsgBox(RecordDeleted, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                ReloadList()
            End If
        Else
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub frmEmployeesList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        NewEmployeeList = Nothing
    End Sub
End Class
