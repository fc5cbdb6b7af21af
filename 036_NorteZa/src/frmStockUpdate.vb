''' <summary>
''' Stock adjustment by barcode: the scanned product's quantity at a location is set to the count typed; the
''' difference goes through AddOrDeductItemToStock as an 'Adjustment' with the reason as its reference.
''' </summary>
Public Class frmStockUpdate
    ''' <summary>
    ''' Set by frmStockUpdateExpiry: the expiry date of the counted stock is kept too.
    ''' </summary>
    Protected WithExpiry As Boolean = False
    Private ProductCode As String = ""

    Private Sub frmStockUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblExpiryCaption.Visible = WithExpiry
        dtpExpiryDate.Visible = WithExpiry
        FillLocationsCombo(cmbLocation)
        ParamFillCombo(cmbReason, "Select Reason from General_ReasonList where TableLinkedTo=@p0 order by Reason", frmAdjustmentReasonList.ListName)
    End Sub

    Private Sub txtBarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarcode.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        Dim dt As DataTable = ParamTable("Select Central_Product_Code,Product_Description from Product_Master where Is_Deleted='N' and (Central_Product_Code=@p0 or Central_Product_Code in (Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and Supplier_Product_Code=@p0))", Trim(txtBarcode.Text))
        If dt.Rows.Count = 0 Then
            ProductCode = ""
            lblDescription.Text = ""
            MsgBox("Product Code doesn't exist", MsgBoxStyle.Information, AppTitle)
        Else
            ProductCode = dt.Rows(0)(0) & ""
            lblDescription.Text = dt.Rows(0)(1) & ""
            ShowCurrentQty()
            txtNewQty.Focus()
        End If
        dt.Dispose()
    End Sub

    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged
        ShowCurrentQty()
    End Sub

    Private Sub ShowCurrentQty()
        If ProductCode = "" Then Exit Sub
        lblCurrentQty.Text = getDecimalValue(ParamScalar("Select isNull(sum(Quantity),0) from Product_StockList where CentralProductCode=@p0 and Location_Code=@p1", ProductCode, cmbLocation.Text))
    End Sub

    Private Sub txtNewQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewQty.KeyPress
        onlyNumbers(txtNewQty, e, False, True)
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If ProductCode = "" Then
            MsgBox("Please scan the product", MsgBoxStyle.Information, AppTitle)
            txtBarcode.Focus()
            Exit Sub
        End If
        If Trim(txtNewQty.Text) = "" Or cmbLocation.Text = "" Then
            MsgBox("Please enter the location and the new quantity", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If cmbReason.Text = "" Then
            MsgBox("Please select the Reason for the adjustment", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim Diff As Decimal = getDecimalValue(txtNewQty.Text) - getDecimalValue(lblCurrentQty.Text)
        AddOrDeductStock(ProductCode, Diff, cmbLocation.Text, "Adjustment", cmbReason.Text)
        If WithExpiry Then ParamExecute("Update Product_StockList set Expiry_Date=@p0 where CentralProductCode=@p1 and Location_Code=@p2", dtpExpiryDate.Value.Date, ProductCode, cmbLocation.Text)
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        ProductCode = ""
        txtBarcode.Text = ""
        txtNewQty.Text = ""
        lblDescription.Text = ""
        lblCurrentQty.Text = "0"
        txtBarcode.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
