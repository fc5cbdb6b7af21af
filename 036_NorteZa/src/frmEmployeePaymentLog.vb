''' <summary>
''' An employee's pay changes (User_Salary_Log, written when the employee's pay type or amount is changed).
''' </summary>
Public Class frmEmployeePaymentLog
    Public SelectedUser As String

    Private Sub frmEmployeePaymentLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblUser.Text = SelectedUser
        ShowTable(grdPaymentLog, ParamTable("Select UserPaymentLogID,SalaryType,Amount,ModifiedBy,ModifiedDateTime from User_Salary_Log where UserCode=@p0 order by UserPaymentLogID desc", SelectedUser), _
                  "Pay Type", "Amount", "Changed By", "Changed On")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
