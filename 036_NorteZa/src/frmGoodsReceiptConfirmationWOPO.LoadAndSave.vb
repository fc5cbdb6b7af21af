Imports ADODB

Partial Public Class frmGoodsReceiptConfirmationWOPO
    Inherits System.Windows.Forms.Form

    ' Delivery note lines (read by UpdatePurchaseOrderDetails): 0 Grn_DtlId, 1 SrNo, 2 product code,
    ' 3 description, 4 supplier code, 9 cost per case, 10 cases received, 13 location, 14 multiple locations,
    ' 15 cases, 16 location¬¬cases (joined by ~~), 18 has expiry, 19 expiry date, 20 branch locations,
    ' 22 -, 23 order ref, 24 line value, 27 VAT %, 28 case size.

    Private Sub frmGoodsReceiptConfirmationWOPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Dim dt As DataTable = LoadDataTable("Select Location_Code from Locations_Master where Is_Deleted='N' Order By case when ShopFloor='Y' then 0 else 1 end,Location_Code")
        If dt.Rows.Count > 0 Then defaultlocation = dt.Rows(0)(0) & ""
        dt.Dispose()
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        lblMultiBranchingOrder.Text = "False"
        lblDeliveryNoteDate.Text = Format(Today.Date, "dd/MM/yyyy")
        grdDeliveryNote.Rows.Count = 1
        grdDeliveryNote.Rows.Count = 2
        UpdatePriceTotals()
    End Sub

    Private Sub cmbSupplierList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplierList.SelectedIndexChanged
        ' The lines belong to one supplier: a new supplier starts a new note.
        grdDeliveryNote.Rows.Count = 1
        grdDeliveryNote.Rows.Count = 2
        UpdatePriceTotals()
    End Sub

    ''' <summary>
    ''' Adds the product typed in the code box, with the quantity typed, on the last (empty) line of the note;
    ''' with no code typed, every product of the supplier is listed with no quantity yet.
    ''' </summary>
    Private Sub FillPurchaseOrderDetails(ByVal DeliveryNote As String, ByVal PurchaseOrder As String)
        Dim Sql As String = "Select '','',Central_Product_Code,Product_Description,(Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes b where b.Is_Deleted='N' and b.CentralProductCode=Product_Master.Central_Product_Code and b.Supplier_Code=@p0),'',0,0,0," & _
            "isNull((Select Top 1 Purchase_Price from Product_Supplier_BarCodes b where b.Is_Deleted='N' and b.CentralProductCode=Product_Master.Central_Product_Code and b.Supplier_Code=@p0),isNull(Cost_Price,0)),@p1" & _
            ",'',0,@p2,0,0,'',0,0,'01/01/2050','','',0,@p3,0,'','',isNull((Select Top 1 Vat_Percentage from Product_Supplier_BarCodes b where b.Is_Deleted='N' and b.CentralProductCode=Product_Master.Central_Product_Code and b.Supplier_Code=@p0),isNull(Vat_Percentage,0)),isNull((Select Top 1 case when isNull(Unit_Of_Sale_Equivalent,0)=0 then 1 else Unit_Of_Sale_Equivalent end from Product_Supplier_BarCodes b where b.Is_Deleted='N' and b.CentralProductCode=Product_Master.Central_Product_Code and b.Supplier_Code=@p0),1) from Product_Master where Is_Deleted='N' and Central_Product_Code in (Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and Supplier_Code=@p0)"
        If Len(Trim(txtcpcspc.Text)) > 0 Then
            Sql = Sql & " and Central_Product_Code=(Select Top 1 CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and (Supplier_Product_Code=@p4 or CentralProductCode=@p4))"
        End If
        ParamFillGridAddFromRow(Sql & " Order By Central_Product_Code", grdDeliveryNote.Rows.Count - 1, grdDeliveryNote, SupplierCodeOf(cmbSupplierList.Text), getDecimalValue(txtQty.Text), defaultlocation, PurchaseOrder, Trim(txtcpcspc.Text))
        Fill_GridIndex(grdDeliveryNote)
    End Sub

    ''' <summary>
    ''' Show Products: every product of the supplier not yet on the note.
    ''' </summary>
    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        txtcpcspc.Text = ""
        txtQty.Text = ""
        FillPurchaseOrderDetails(cmbDeliveryNote.Text, cmbPurchaseOrderList.Text)
        ' Products already on the note keep their line.
        Dim i As Integer = 2
        Do While i <= grdDeliveryNote.Rows.Count - 1
            Dim Dup As Boolean = False
            For j As Integer = 1 To i - 1
                If Len(grdDeliveryNote(i, 2)) > 0 AndAlso StrComp(grdDeliveryNote(i, 2) & "", grdDeliveryNote(j, 2) & "", CompareMethod.Text) = 0 Then Dup = True
            Next
            If Dup Then grdDeliveryNote.RemoveItem(i) Else i = i + 1
        Loop
        Fill_GridIndex(grdDeliveryNote)
        grdDeliveryNote_AfterEdit(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Works out each line again after a change: the cases go to the line's location unless the line is
    ''' split over several, and the line value is cases times cost.
    ''' </summary>
    Private Sub grdDeliveryNote_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDeliveryNote.AfterEdit
        For i As Integer = 1 To grdDeliveryNote.Rows.Count - 1
            If Len(grdDeliveryNote(i, 2)) > 0 Then
                grdDeliveryNote(i, 15) = getDecimalValue(grdDeliveryNote(i, 10))
                If grdDeliveryNote(i, 14) <> True Then
                    If Len(grdDeliveryNote(i, 13)) = 0 Then grdDeliveryNote(i, 13) = defaultlocation
                    grdDeliveryNote(i, 16) = IIf(getDecimalValue(grdDeliveryNote(i, 10)) > 0, grdDeliveryNote(i, 13) & "¬¬" & grdDeliveryNote(i, 15), "")
                End If
                grdDeliveryNote(i, 24) = getDecimalValue(grdDeliveryNote(i, 10)) * getDecimalValue(grdDeliveryNote(i, 9))
                If getDecimalValue(grdDeliveryNote(i, 28)) = 0 Then grdDeliveryNote(i, 28) = 1
            End If
        Next
        UpdatePriceTotals()
    End Sub

    Private Sub UpdatePriceTotals()
        Dim Total As Decimal, VAT As Decimal
        For i As Integer = 1 To grdDeliveryNote.Rows.Count - 1
            If Len(grdDeliveryNote(i, 2)) > 0 Then
                Total = Total + getDecimalValue(grdDeliveryNote(i, 24))
                VAT = VAT + getDecimalValue(grdDeliveryNote(i, 24)) * getDecimalValue(grdDeliveryNote(i, 27)) / 100
            End If
        Next
        lblOrderValue.Text = Format(Total, "0.00")
        lblVATTotal.Text = Format(VAT, "0.00")
        lblTotalIncVAT.Text = Format(Total + VAT, "0.00")
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        cmbSupplierList.SelectedIndex = -1
        cmbSupplierList.Text = ""
        txtNotes.Text = ""
        txtSupplierInvRef.Text = ""
        txtcpcspc.Text = ""
        txtQty.Text = ""
        lblPname.Text = ""
        lblCaseSize.Text = ""
        grdDeliveryNote.Rows.Count = 1
        grdDeliveryNote.Rows.Count = 2
        UpdatePriceTotals()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim Lines As Integer
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        grdDeliveryNote_AfterEdit(Nothing, Nothing)
        For i As Integer = 1 To grdDeliveryNote.Rows.Count - 1
            If Len(grdDeliveryNote(i, 2)) > 0 And getDecimalValue(grdDeliveryNote(i, 10)) > 0 Then
                Lines = Lines + 1
                If Len(grdDeliveryNote(i, 16)) = 0 And Len(grdDeliveryNote(i, 20)) = 0 Then
                    MsgBox("Please select the location for " & grdDeliveryNote(i, 3), MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
            End If
        Next
        If Lines = 0 Then
            MsgBox("Please add the products received", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        ' Lines without a quantity are not part of the note.
        Dim r As Integer = 1
        Do While r <= grdDeliveryNote.Rows.Count - 1
            If getDecimalValue(grdDeliveryNote(r, 10)) > 0 Then r = r + 1 Else grdDeliveryNote.RemoveItem(r)
        Loop
        UpdatePurchaseOrderDetails()
    End Sub
End Class
