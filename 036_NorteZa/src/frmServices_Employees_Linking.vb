''' <summary>
''' Which services each employee performs (Services_Users_Linking): pick the employee, tick the services, Save.
''' Opened from the Reports screen (CallingForm "Reports") it only shows the links.
''' </summary>
Public Class frmServices_Employees_Linking
    Public CallingForm As String

    Private Sub frmServices_Employees_Linking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo1(cmbEmployee, "Select Usr_Code + ' - ' + isNull(Usr_FName,'') + ' ' + isNull(Usr_LName,'') from User_Logins where Is_Deleted='N' order by Usr_FName")
        cmdSave.Visible = (CallingForm <> "Reports")
        grdServices.Rows.Count = 1
    End Sub

    Private Function SelectedEmployee() As String
        Return Trim(Split(cmbEmployee.Text & " - ", " - ")(0))
    End Function

    Private Sub cmbEmployee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEmployee.SelectedIndexChanged
        ShowTable(grdServices, ParamTable("Select s.Service_Code,s.Service_Code,s.ServiceName,(Select count(*) from Services_Users_Linking l where l.Service_Code=s.Service_Code and l.User_Id=@p0 and l.Linked=1) " & _
                                          "from Services_Master s where isNull(s.Is_Deleted,'N')='N' order by s.ServiceName", SelectedEmployee()), "Code", "Service", "Linked")
        grdServices.Cols(3).DataType = GetType(Boolean)
        For i As Integer = 1 To grdServices.Rows.Count - 1
            grdServices(i, 3) = (getDecimalValue(grdServices(i, 3)) > 0)
        Next
        grdServices.AllowEditing = cmdSave.Visible
    End Sub

    Private Sub grdServices_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdServices.BeforeEdit
        If e.Col <> 3 Then e.Cancel = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If SelectedEmployee() = "" Then
            MsgBox("Please select the Employee", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        ParamExecute("Delete from Services_Users_Linking where User_Id=@p0", SelectedEmployee())
        For i As Integer = 1 To grdServices.Rows.Count - 1
            If CBool(grdServices(i, 3)) Then ParamExecute("Insert into Services_Users_Linking(Service_Code,User_Id,Linked) values (@p0,@p1,1)", getStringValue(grdServices(i, 0)), SelectedEmployee())
        Next
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
