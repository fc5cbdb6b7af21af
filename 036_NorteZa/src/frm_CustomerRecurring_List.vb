''' <summary>
''' Customers' recurring deposits (Customer_RecurringDeposits): a customer pays a set amount weekly or monthly from the
''' start date; the list shows each with what has been paid in on the account since it started.
''' </summary>
Public Class frm_CustomerRecurring_List

    Private Sub frm_CustomerRecurring_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        cmbFrequency.Items.AddRange(New Object() {"Weekly", "Monthly"})
        cmbFrequency.SelectedIndex = 0
        dtpStartDate.Value = Today
        FillRecurring()
    End Sub

    Private Sub FillRecurring()
        ShowTable(grdRecurring, LoadDataTable("Select r.RecurringID,r.Customer_AccNo,c.CompanyName,r.Amount,r.Frequency,r.StartDate," & _
                                              "(Select isNull(sum(p.Payment_Amount),0) from Payment_Details p where p.Customer_AccNo=r.Customer_AccNo and p.PaymentFor='Customer Payments' and p.Payment_Date>=r.StartDate) " & _
                                              "from Customer_RecurringDeposits r left join Customers c on c.CUSTOMER_ACNO=r.Customer_AccNo order by r.Customer_AccNo"), _
                  "Customer Acc No", "Customer", "Amount", "Frequency", "Start Date", "Paid Since")
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If ParamTable("Select CUSTOMER_ACNO from Customers where CUSTOMER_ACNO=@p0", Trim(txtCustomerAccNo.Text)).Rows.Count = 0 Then
            MsgBox("Customer doesn't exist", MsgBoxStyle.Information, AppTitle)
            txtCustomerAccNo.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtAmount.Text) OrElse CDec(txtAmount.Text) <= 0 Then
            MsgBox("Please enter the Amount", MsgBoxStyle.Information, AppTitle)
            txtAmount.Focus()
            Exit Sub
        End If
        ParamExecute("Insert into Customer_RecurringDeposits(Customer_AccNo,Amount,Frequency,StartDate,CreatedBy,CreatedDateTime) values (@p0,@p1,@p2,@p3,@p4,getdate())", _
                     Trim(txtCustomerAccNo.Text), CDec(txtAmount.Text), cmbFrequency.Text, dtpStartDate.Value.Date, getStringValue(gUserID))
        txtCustomerAccNo.Text = ""
        txtAmount.Text = ""
        FillRecurring()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If SelectedRowID(grdRecurring) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            ParamExecute("Delete from Customer_RecurringDeposits where RecurringID=@p0", SelectedRowID(grdRecurring))
            FillRecurring()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
