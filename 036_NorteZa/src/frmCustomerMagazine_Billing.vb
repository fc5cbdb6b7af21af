''' <summary>
''' Bills the magazines delivered between two dates (CustomerMagazines_DeliveryDetail not yet billed): one invoice a
''' customer on the account (a Sales_Mst row with nothing paid, so Customer Payments shows it as owing), with a line
''' per magazine; the deliveries are then marked with the invoice.
''' </summary>
Public Class frmCustomerMagazine_Billing

    Private Sub frmCustomerMagazine_Billing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        dtpFromDate.Value = Today.AddDays(-7)
        dtpToDate.Value = Today
        cmdShow_Click(Me, e)
    End Sub

    Private Function Deliveries(ByVal Columns As String, ByVal GroupBy As String) As DataTable
        Return ParamTable("Select " & Columns & " from CustomerMagazines_DeliveryDetail d join CustomerMagazines_DeliveryMaster m on m.DeliveryID=d.DeliveryMstID " & _
                          "where isNull(d.BilledSalesID,0)=0 and m.DeliveryDateTime>=@p0 and m.DeliveryDateTime<@p1 " & GroupBy, dtpFromDate.Value.Date, dtpToDate.Value.Date.AddDays(1))
    End Function

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowTable(grdBilling, Deliveries("0,d.CustomerAccNo,count(*),sum(isNull(d.MagazinePrice,0))", "group by d.CustomerAccNo order by d.CustomerAccNo"), _
                  "Customer Acc No", "Deliveries", "Amount")
    End Sub

    Private Sub cmdBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBill.Click
        Dim dt As DataTable = Deliveries("d.DeliverydtlID,d.CustomerAccNo,d.CentralProductCode,isNull(d.MagazinePrice,0) as Price", "order by d.CustomerAccNo")
        If dt.Rows.Count = 0 Then
            MsgBox("No Deliveries to Bill", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox("Are you sure you want to Bill the Customers?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.No Then Exit Sub
        Dim Customer As String = Nothing, SalesID As Long, Total As Decimal, Bills As Integer = 0
        For Each r As DataRow In dt.Rows
            If getStringValue(r("CustomerAccNo")) <> Customer Then
                Customer = getStringValue(r("CustomerAccNo"))
                SalesID = GetMaxID("Sales_Mst")
                Total = 0
                For Each x As DataRow In dt.Rows
                    If getStringValue(x("CustomerAccNo")) = Customer Then Total += getDecimalValue(x("Price"))
                Next
                ParamExecute("Insert into Sales_Mst(Sales_OrderID,Sales_OrderDate,TillNo,UserID,Sales_Type,Cust_Id,TotalBillAmount,PaidAmount,Change,ActuallyPaidExcludingCredit,Br_Code,AppointmentID) " & _
                             "values (@p0,getdate(),@p1,@p2,'Magazine Billing',@p3,@p4,0,0,0,@p5,0)", SalesID, Appinfo(4), getStringValue(gUserID), Customer, Total, getStringValue(gBranchCode))
                Bills += 1
            End If
            ParamExecute("Insert into Sales_Dtl(Sales_OrderID,CentralProductCode,Qty,UserID,UnitPrice,Selling_Price,Br_Code) values (@p0,@p1,1,@p2,@p3,@p3,@p4)", _
                         SalesID, getStringValue(r("CentralProductCode")), getStringValue(gUserID), getDecimalValue(r("Price")), getStringValue(gBranchCode))
            ParamExecute("Update CustomerMagazines_DeliveryDetail set BilledSalesID=@p0 where DeliverydtlID=@p1", SalesID, r("DeliverydtlID"))
        Next
        MsgBox(Bills & " Customers Billed", MsgBoxStyle.Information, AppTitle)
        cmdShow_Click(Me, e)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
