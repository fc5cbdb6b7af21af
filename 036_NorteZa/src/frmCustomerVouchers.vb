''' <summary>
''' Vouchers issued to customers (Customer_Vouchers): a number from the Voucher counter, the customer, the amount and
''' the expiry date. Redeem marks the selected voucher used.
''' </summary>
Public Class frmCustomerVouchers

    Private Sub frmCustomerVouchers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        dtpExpiryDate.Value = Today.AddMonths(12)
        FillVouchers()
    End Sub

    Private Sub FillVouchers()
        ShowTable(grdVouchers, LoadDataTable("Select VoucherID,VoucherNo,Customer_AccNo,Amount,IssuedDate,ExpiryDate,Redeemed,RedeemedDate from Customer_Vouchers order by VoucherID desc"), _
                  "Voucher No", "Customer Acc No", "Amount", "Issued", "Expiry", "Redeemed", "Redeemed On")
    End Sub

    Private Sub cmdIssue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIssue.Click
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
        Dim VoucherNo As Long = GetMaxID("Voucher")
        ParamExecute("Insert into Customer_Vouchers(VoucherNo,Customer_AccNo,Amount,IssuedDate,ExpiryDate,Redeemed,IssuedBy,Br_Code) values (@p0,@p1,@p2,getdate(),@p3,'N',@p4,@p5)", _
                     CStr(VoucherNo), Trim(txtCustomerAccNo.Text), CDec(txtAmount.Text), dtpExpiryDate.Value.Date, getStringValue(gUserID), getStringValue(gBranchCode))
        MsgBox("Voucher Number is " & VoucherNo, MsgBoxStyle.Information, AppTitle)
        txtAmount.Text = ""
        FillVouchers()
    End Sub

    Private Sub cmdRedeem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRedeem.Click
        If SelectedRowID(grdVouchers) = 0 Then
            MsgBox("Please Select a Voucher", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If getStringValue(grdVouchers(grdVouchers.Row, 6)) = "Y" Then
            MsgBox("This Voucher is already Redeemed", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If CDate(grdVouchers(grdVouchers.Row, 5)) < Today Then
            MsgBox("This Voucher has Expired", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        ParamExecute("Update Customer_Vouchers set Redeemed='Y',RedeemedDate=getdate() where VoucherID=@p0", SelectedRowID(grdVouchers))
        FillVouchers()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
