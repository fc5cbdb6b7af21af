''' <summary>
''' The customer types (Customer_Types, not deleted); Add and Modify open frmCustomerTypes, Delete marks the type deleted.
''' </summary>
Public Class frmCustomerTypesList

    Private Sub frmCustomerTypesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCustomerTypes()
    End Sub

    Private Sub FillCustomerTypes()
        ShowTable(grdCustomerTypes, LoadDataTable("Select Customer_TypeID,Customer_Type,Credit_Available,Flat_Discount,RegistrationRequired from Customer_Types where isNull(Is_Deleted,'N')='N' order by Customer_Type"), _
                  "Customer Type", "Credit Available", "Flat Discount", "Registration Required")
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim frm As New frmCustomerTypes
        frm.Mode = "Add"
        frm.ShowDialog()
        FillCustomerTypes()
    End Sub

    Private Sub cmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModify.Click, grdCustomerTypes.DoubleClick
        If SelectedRowID(grdCustomerTypes) = 0 Then
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim frm As New frmCustomerTypes
        frm.Mode = "Modify"
        frm.SelectedID = SelectedRowID(grdCustomerTypes)
        frm.ShowDialog()
        FillCustomerTypes()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If SelectedRowID(grdCustomerTypes) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            ParamExecute("Update Customer_Types set Is_Deleted='Y' where Customer_TypeID=@p0", SelectedRowID(grdCustomerTypes))
            FillCustomerTypes()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmCustomerTypesList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If NewCustomerTypeList Is Me Then NewCustomerTypeList = Nothing
    End Sub
End Class
