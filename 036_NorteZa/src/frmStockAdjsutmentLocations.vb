''' <summary>
''' The stock of one product (SelectedCode) at every location. A new quantity typed against a location
''' adjusts the stock there by the difference (AddOrDeductItemToStock, transaction 'Adjustment', the reason
''' as its reference); a location the product had no stock in is linked to it that way. Opened from a
''' purchase screen (CallingForm "Purchase") it only shows the stock.
''' Lines: 0 location code, 1 SrNo, 2 location, 3 description, 4 current qty, 5 new qty.
''' </summary>
Public Class frmStockAdjsutmentLocations
    Public CallingForm As String = ""
    Public SelectedCode As String
    Public Description As String

    Private Sub frmStockAdjsutmentLocations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblProductCode.Text = SelectedCode
        lblDescription.Text = Description
        ParamFillCombo(cmbReason, "Select Reason from General_ReasonList where TableLinkedTo=@p0 order by Reason", frmAdjustmentReasonList.ListName)
        If CallingForm = "Purchase" Then
            cmdSave.Visible = False
            cmbReason.Enabled = False
            txtNotes.Enabled = False
            grdLocations.AllowEditing = False
        End If
        FillLocations()
    End Sub

    Private Sub FillLocations()
        grdLocations.Rows.Count = 1
        grdLocations.Rows.Count = 2
        ParamFillGrid("Select Location_Code,'',Location_Code,Description,isNull((Select sum(Quantity) from Product_StockList where CentralProductCode=@p0 and Product_StockList.Location_Code=Locations_Master.Location_Code),0),'' from Locations_Master where Is_Deleted='N' Order By case when ShopFloor='Y' then 0 else 1 end,Location_Code", grdLocations, SelectedCode)
        lblTotalStock.Text = getDecimalValue(ParamScalar("Select isNull(Physical_Qty,0) from Product_Master where Central_Product_Code=@p0", SelectedCode))
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Changed As Integer
        For i As Integer = 1 To grdLocations.Rows.Count - 1
            If Len(grdLocations(i, 5)) > 0 AndAlso Not IsNumeric(grdLocations(i, 5)) Then
                MsgBox("Please enter a number as the new quantity", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            If Len(grdLocations(i, 5)) > 0 AndAlso getDecimalValue(grdLocations(i, 5)) <> getDecimalValue(grdLocations(i, 4)) Then Changed = Changed + 1
        Next
        If Changed = 0 Then
            MsgBox("Please enter the new quantity against a location", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If cmbReason.Text = "" Then
            MsgBox("Please select the Reason for the adjustment", MsgBoxStyle.Information, AppTitle)
            cmbReason.Focus()
            Exit Sub
        End If
        Try
            For i As Integer = 1 To grdLocations.Rows.Count - 1
                If Len(grdLocations(i, 5)) > 0 Then
                    Dim Diff As Decimal = getDecimalValue(grdLocations(i, 5)) - getDecimalValue(grdLocations(i, 4))
                    If Diff <> 0 Then
                        AddOrDeductStock(SelectedCode, Diff, grdLocations(i, 0) & "", "Adjustment", Trim(cmbReason.Text & " " & txtNotes.Text))
                    End If
                End If
            Next
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            FillLocations()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
