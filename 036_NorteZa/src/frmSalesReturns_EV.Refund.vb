''' <summary>
''' Records the refund the returns screen works out (the till's screen shows it only): the return quantities and
''' prices keyed in go to Refund_Mst and Refund_Detail, the stock comes back, and the refund is paid out through the
''' payment screen (Refund), each payment line a negative Payment_Details row "Refund".
''' </summary>
Partial Public Class frmSalesReturns_EV
    Inherits System.Windows.Forms.Form

    Private Sub cmdRefund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefund.Click
        If SalesRef = 0 Or grdSales.Rows.Count < 2 Then
            MsgBox("Please enter the Sales Reference", MsgBoxStyle.Information, AppTitle)
            txtSalesRef.Focus()
            Exit Sub
        End If
        If lblRefund.Visible = False Then
            MsgBox("This order is past its refund period", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        FillTotals()
        Dim RefundAmount As Decimal = getDecimalValue(lblReturnAmount.Text)
        If RefundAmount <= 0 Then
            MsgBox("Please enter the Return Quantity", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        Dim f As New frmPaymentForm
        f.gPaymentCalledFrom = "Refund"
        f.gTotalBillAmt = RefundAmount
        f.gCustomerAccNo = CustID
        f.ShowDialog()
        If Not f.gDone Then Exit Sub

        Dim RefundID As Long = GetMaxID("Refund_Mst")
        ParamExecute("Insert into Refund_Mst(RefundID,CustomerID,RefundAmount,RefundActuallyPaidExcludingCredit,RefundDate,Sales_OrderID,TillNo,UserID,Br_Code) " & _
                     "values (@p0,@p1,@p2,@p3,getdate(),@p4,@p5,@p6,@p7)", RefundID, CustID, RefundAmount, f.gTotalExcludingCredit, SalesRef, Appinfo(4), getStringValue(gUserID), getStringValue(gBranchCode))
        For i As Integer = 1 To grdSales.Rows.Count - 1
            If getDecimalValue(grdSales.Item(i, 10)) > 0 Then
                ParamExecute("Insert into Refund_Detail(Refund_MstId,Sales_DtlID,CentralProductCode,RefundSupplierCode,RefundProductDescription,RefundQty,RefundUnitPrice,RefundLinePrice) " & _
                             "values (@p0,@p1,@p2,@p2,@p3,@p4,@p5,@p6)", RefundID, getDecimalValue(grdSales.Item(i, 0)), getStringValue(grdSales.Item(i, 2)), getStringValue(grdSales.Item(i, 3)), _
                             getDecimalValue(grdSales.Item(i, 10)), getDecimalValue(grdSales.Item(i, 11)), getDecimalValue(grdSales.Item(i, 12)))
                ParamExecute("Update Product_Master set Physical_Qty=isNull(Physical_Qty,0)+@p0 where Central_Product_Code=@p1 and isNull(NonStockableItem,'')<>'Y'", _
                             getDecimalValue(grdSales.Item(i, 10)), getStringValue(grdSales.Item(i, 2)))
            End If
        Next
        For Each Line As String In Split(f.gPaymentDetails, "~~~```")
            If Len(Line) > 0 Then
                Dim Cells() As String = Split(Line, "¬¬¬```")
                ParamExecute("Insert into Payment_Details(AppointmentID,Sales_OrderID,PaymentType,Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId,PaymentFor,Customer_AccNo,Br_Code,Change) " & _
                             "values (0,0,@p0,@p1,@p2,getdate(),@p3,@p4,'Refund',@p5,@p6,0)", Cells(0), -getDecimalValue(If(UBound(Cells) >= 2, Cells(2), "0")), _
                             "Refund " & RefundID, Appinfo(4), getStringValue(gUserID), CustID, getStringValue(gBranchCode))
            End If
        Next
        MsgBox("Refund Reference is " & RefundID, MsgBoxStyle.Information, AppTitle)
        Me.Close()
    End Sub

End Class
