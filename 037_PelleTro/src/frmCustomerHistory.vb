''' <summary>
''' A customer's sales (from the customers list): every sale on the account with its total and what was paid, and the
''' lines of the sale clicked.
''' </summary>
Public Class frmCustomerHistory
    Public CustomerAccNo As String

    Private Sub frmCustomerHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Dim dt As DataTable = ParamTable("Select CompanyName,Customer_FirstName,Customer_LastName from Customers where CUSTOMER_ACNO=@p0", CustomerAccNo)
        If dt.Rows.Count > 0 Then
            lblCustomer.Text = CustomerAccNo & "  " & getStringValue(dt.Rows(0)("Customer_FirstName")) & " " & getStringValue(dt.Rows(0)("Customer_LastName")) & " " & getStringValue(dt.Rows(0)("CompanyName"))
        End If
        ShowTable(grdSales, ParamTable("Select Sales_OrderID,Sales_OrderID,Sales_OrderDate,TillNo,TotalBillAmount,ActuallyPaidExcludingCredit,TotalBillAmount-isNull(ActuallyPaidExcludingCredit,0) " & _
                                       "from Sales_Mst where Cust_Id=@p0 order by Sales_OrderDate desc", CustomerAccNo), _
                  "Sales Ref", "Date", "Till", "Total", "Paid", "On Account")
        grdSalesDetails.Rows.Count = 1
    End Sub

    Private Sub grdSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSales.Click
        If SelectedRowID(grdSales) = 0 Then Exit Sub
        ShowTable(grdSalesDetails, ParamTable("Select Sales_DtlID,CentralProductCode,ProductDescription,Qty,UnitPrice,Selling_Price from Sales_Dtl where Sales_OrderID=@p0", SelectedRowID(grdSales)), _
                  "Code", "Description", "Qty", "Unit Price", "Total")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
