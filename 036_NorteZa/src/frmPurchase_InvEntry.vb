''' <summary>
''' A supplier's invoice entered against one of its purchase orders (Purchase_Inv_Entry_Master/Detail). Mode
''' Add enters a new one; View shows invoice SelectedID (PurchaseRefID).
''' Lines: 0 -, 1 SrNo, 2 product code, 3 description, 4 supplier code, 5 qty, 6 cost per UOP, 7 total,
''' 8 VAT %, 9 total inc VAT.
''' </summary>
Public Class frmPurchase_InvEntry
    Public Mode As String
    Public SelectedID As String

    Private Sub frmPurchase_InvEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        cmbPurchaseType.SelectedIndex = 0
        dtpInvoiceDate.Value = Today.Date
        grdInvoiceLines.Rows.Count = 1
        If Mode = "View" Then FillInvoice()
    End Sub

    Private Sub FillInvoice()
        Dim dt As DataTable = ParamTable("Select *,(Select Supplier_Name from Supplier_Details where Supplier_Details.Supplier_Code=Purchase_Inv_Entry_Master.Supplier_Code) as SupplierName from Purchase_Inv_Entry_Master where PurchaseRefID=@p0", getDecimalValue(SelectedID))
        If dt.Rows.Count > 0 Then
            Dim Inv As DataRow = dt.Rows(0)
            cmbSupplierList.DropDownStyle = ComboBoxStyle.DropDown
            cmbPurchaseOrderList.DropDownStyle = ComboBoxStyle.DropDown
            cmbSupplierList.Text = Inv("Supplier_Code") & "-" & Inv("SupplierName")
            cmbPurchaseOrderList.Text = Inv("Internal_PurchaseRef") & ""
            lblInternalRef.Text = Inv("Internal_PurchaseRef") & ""
            txtSupplierInvRef.Text = Inv("Supp_InvoiceRef") & ""
            If IsDate(Inv("InvoicedDate")) Then dtpInvoiceDate.Value = CDate(Inv("InvoicedDate"))
            cmbPurchaseType.Text = Inv("PurchaseType") & ""
            txtNotes.Text = Inv("Notes") & ""
            txtDeliveryCharges.Text = Format(getDecimalValue(Inv("DeliveryCharges")), "0.00")
            lblNettTotal.Text = Format(getDecimalValue(Inv("Nett_Total")), "0.00")
            lblVATTotal.Text = Format(getDecimalValue(Inv("VAT_Total")), "0.00")
            lblGrossTotal.Text = Format(getDecimalValue(Inv("Gross_Total")), "0.00")
        End If
        dt.Dispose()
        grdInvoiceLines.Rows.Count = 2
        ParamFillGrid("Select Purchase_DetailID,'',CentralProductCode,Product_Description,SUPP_PROD_CODE,QTY_IN_UOP,COST_PER_UOP,TOTAL_COST,Vat_Percentage,Total_Cost_IncVAT from Purchase_Inv_Entry_Detail where Pur_Inv_MasterID=@p0 Order By Purchase_DetailID", grdInvoiceLines, getDecimalValue(SelectedID))
        For Each ctl As Control In Me.Controls
            If Not ctl Is cmdClose And Not TypeOf ctl Is Label Then ctl.Enabled = False
        Next
        grdInvoiceLines.Enabled = True
        grdInvoiceLines.AllowEditing = False
    End Sub

    Private Sub cmbSupplierList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplierList.SelectedIndexChanged
        If Mode = "View" Then Exit Sub
        ParamFillCombo(cmbPurchaseOrderList, "Select PUR_ORDER_CODE from Purchase_Orders where IS_DELETED='N' and SUPPLIER_CODE=@p0 Order By PURCHASE_ID desc", SupplierCodeOf(cmbSupplierList.Text))
        grdInvoiceLines.Rows.Count = 1
        UpdateTotals()
    End Sub

    ''' <summary>
    ''' The order's lines become the invoice lines, at the quantities and costs ordered.
    ''' </summary>
    Private Sub cmbPurchaseOrderList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPurchaseOrderList.SelectedIndexChanged
        If Mode = "View" Then Exit Sub
        lblInternalRef.Text = cmbPurchaseOrderList.Text
        grdInvoiceLines.Rows.Count = 1
        grdInvoiceLines.Rows.Count = 2
        ParamFillGrid("Select '','',CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),SUPP_PROD_CODE,QTY_IN_UOP,COST_PER_UOP,TOTAL_COST,Vat_Percentage,Total_Cost_IncVAT from Purchase_Order_Details where PUR_ORDER_CODE=@p0 Order By POD_ID", grdInvoiceLines, cmbPurchaseOrderList.Text)
        UpdateTotals()
    End Sub

    Private Sub grdInvoiceLines_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdInvoiceLines.AfterEdit
        UpdateTotals()
    End Sub

    Private Sub txtDeliveryCharges_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeliveryCharges.TextChanged
        If Mode <> "View" Then UpdateTotals()
    End Sub

    Private Sub UpdateTotals()
        Dim Nett As Decimal, Gross As Decimal
        For i As Integer = 1 To grdInvoiceLines.Rows.Count - 1
            If Len(grdInvoiceLines(i, 2)) > 0 Then
                grdInvoiceLines(i, 7) = Math.Round(getDecimalValue(grdInvoiceLines(i, 5)) * getDecimalValue(grdInvoiceLines(i, 6)), 2)
                grdInvoiceLines(i, 9) = Math.Round(grdInvoiceLines(i, 7) * (1 + getDecimalValue(grdInvoiceLines(i, 8)) / 100), 2)
                Nett = Nett + grdInvoiceLines(i, 7)
                Gross = Gross + grdInvoiceLines(i, 9)
            End If
        Next
        Nett = Nett + getDecimalValue(txtDeliveryCharges.Text)
        Gross = Gross + getDecimalValue(txtDeliveryCharges.Text)
        lblNettTotal.Text = Format(Nett, "0.00")
        lblVATTotal.Text = Format(Gross - Nett, "0.00")
        lblGrossTotal.Text = Format(Gross, "0.00")
    End Sub

    Private Function ValidateForm() As Boolean
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            Return False
        End If
        If cmbPurchaseOrderList.Text = "" Then
            MsgBox("Please select the Purchase Order", MsgBoxStyle.Information, AppTitle)
            Return False
        End If
        If Trim(txtSupplierInvRef.Text) = "" Then
            MsgBox("Please enter the Supplier Invoice Ref", MsgBoxStyle.Information, AppTitle)
            txtSupplierInvRef.Focus()
            Return False
        End If
        If grdInvoiceLines.Rows.Count < 2 Then
            MsgBox("Please add the invoice lines", MsgBoxStyle.Information, AppTitle)
            Return False
        End If
        Return True
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If ValidateForm() = False Then Exit Sub
            UpdateTotals()
            Me.Enabled = False
            Dim SuppCode As String = SupplierCodeOf(cmbSupplierList.Text)
            Dim rs As New ADODB.Recordset
            rs.Open("Select Top 1 * from Purchase_Inv_Entry_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            Dim MasterID As Decimal = GetMaxID("Purchase_Inv_Entry_Master")
            rs.Fields("PurchaseRefID").Value = MasterID
            rs.Fields("Supplier_Code").Value = SuppCode
            rs.Fields("Supp_InvoiceRef").Value = Trim(txtSupplierInvRef.Text)
            rs.Fields("Internal_PurchaseRef").Value = cmbPurchaseOrderList.Text
            rs.Fields("PurchaseType").Value = cmbPurchaseType.Text
            rs.Fields("InventoryBased").Value = "Inventory Based"
            rs.Fields("Notes").Value = txtNotes.Text
            rs.Fields("InvoicedDate").Value = dtpInvoiceDate.Value.Date
            rs.Fields("Nett_Total").Value = CDec(lblNettTotal.Text)
            rs.Fields("VAT_Total").Value = CDec(lblVATTotal.Text)
            rs.Fields("Gross_Total").Value = CDec(lblGrossTotal.Text)
            rs.Fields("DeliveryCharges").Value = getDecimalValue(txtDeliveryCharges.Text)
            rs.Fields("CreatedBy").Value = gUserID
            rs.Fields("CreatedDateTime").Value = Now
            rs.Fields("BranchCode").Value = gBranchCode
            rs.Fields("NonInventoryBasedReason").Value = ""
            rs.Fields("VATPercentage").Value = "0"
            rs.Update()
            rs.Close()
            rs.Open("Select Top 1 * from Purchase_Inv_Entry_Detail", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            For i As Integer = 1 To grdInvoiceLines.Rows.Count - 1
                If Len(grdInvoiceLines(i, 2)) > 0 Then
                    rs.AddNew()
                    rs.Fields("Purchase_DetailID").Value = CDec(GetMaxID("Purchase_Inv_Entry_Detail"))
                    rs.Fields("Pur_Inv_MasterID").Value = MasterID
                    rs.Fields("SUPP_PROD_CODE").Value = grdInvoiceLines(i, 4) & ""
                    rs.Fields("Product_Description").Value = grdInvoiceLines(i, 3) & ""
                    rs.Fields("CentralProductCode").Value = grdInvoiceLines(i, 2)
                    rs.Fields("QTY_IN_UOP").Value = getDecimalValue(grdInvoiceLines(i, 5))
                    rs.Fields("COST_PER_UOP").Value = getDecimalValue(grdInvoiceLines(i, 6))
                    rs.Fields("TOTAL_COST").Value = getDecimalValue(grdInvoiceLines(i, 7))
                    rs.Fields("Vat_Percentage").Value = getDecimalValue(grdInvoiceLines(i, 8))
                    rs.Fields("Total_Cost_IncVAT").Value = getDecimalValue(grdInvoiceLines(i, 9))
                    rs.Update()
                End If
            Next
            rs.Close()
            ParamExecute("Update Purchase_Orders set Supp_InvoiceRef=@p0 where PUR_ORDER_CODE=@p1", Trim(txtSupplierInvRef.Text), cmbPurchaseOrderList.Text)
            Me.Enabled = True
            MsgBox("Entry Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Me.Close()
        Catch ex As Exception
            Me.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
