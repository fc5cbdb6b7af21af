Imports System.Data.SqlClient
Imports ADODB

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Private Sub UpdateGridForFreeProductPromotion(ByVal BuyingProducts As String, ByVal GettingProducts As String, ByVal BuyingQty As Long, ByVal gettingQty As Long, ByVal DiscPerc As Decimal, Optional ByVal promotionname As String = "")
        modSalesScreenSteps.UpdateGridForFreeProductPromotion(grdSales, BuyingProducts, GettingProducts, BuyingQty, gettingQty, DiscPerc, promotionname)
    End Sub

    Private Function IsAService(ByVal RowNum As Integer) As Boolean
        ' Any product code containing "SERVICE", in any case, counts as a service line.
        Return InStr(getStringValue(grdSales.Item(RowNum, 0), True), "SERVICE", CompareMethod.Text) > 0
    End Function

    Private Sub UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        lMaxLogId = modSalesScreenSteps.UpdateLogMaster(TaskDone, TableName, ColumnName, ColumnValue)
    End Sub

    Private Sub UpdateLogChanges()
        modSalesScreenSteps.UpdateLogChanges(lMaxLogId, AppointmentID, New String() {getDecimalValue(lblNettAmounttoPay.Text) + getDecimalValue(lblDeposit.Text), lblServicesNett.Text, lblProductsNett.Text})
    End Sub

    Private Sub frmSales_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    Private Sub lblAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddress.Click
        cmdCustomer_Click(sender, e)
    End Sub

    Private Sub lblProductsNett_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductsNett.Click
        txtProductCode.Focus()
    End Sub
End Class
