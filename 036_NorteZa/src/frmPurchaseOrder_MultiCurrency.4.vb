Imports ADODB

Partial Public Class frmPurchaseOrder_MultiCurrency
    Inherits System.Windows.Forms.Form

    ' Order lines as on frmPurchaseOrder (2 product code .. 23 branch UOS total), and 24 purchase price,
    ' 25 original cost, 26 supplier cost in the order's currency, 27 line total in that currency.

    Private Sub frmPurchaseOrder_MultiCurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        grdPurchaseOrderList.Cols(11).ComboList = FetchColumnValue("Select distinct(Vat_Percentage) FROM VAT_MASTER", True)
        grdIndividualBranches.Cols(2).ComboList = FetchColumnValue("Select distinct(BRANCHCODE) FROM Br_Purchase_Orders", True)
        grdIndividualBranches.Cols(2).AllowEditing = True
        Dim RsBr As New ADODB.Recordset
        RsBr = FetchRs("Select BR_Name,BranchPurchaseFromHeadOffice,Br_Code from Branch_Information")
        If RsBr.EOF = False Then
            BranchName = RsBr.Fields(0).Value & ""
            HOBranchCode = RsBr.Fields("Br_Code").Value & ""
            BranchPurchaseFromHeadOffice = getBooleanValue(RsBr.Fields("BranchPurchaseFromHeadOffice").Value)
        End If
        RsBr.Close()
        grdIndividualBranches.Visible = BranchPurchaseFromHeadOffice
        lblBranchLinesText.Visible = BranchPurchaseFromHeadOffice
        lblActualUOSTotal.Visible = BranchPurchaseFromHeadOffice
        lblNewUOSTotal.Visible = BranchPurchaseFromHeadOffice
        lblTotalUOSBranchSummary.Visible = BranchPurchaseFromHeadOffice
        FillCombo(cmbCurrency, "Select distinct CurrencyDisplay from ExchangeRates order by CurrencyDisplay")
        IntialiseNewOrder()
        If Mode = "Add" Then
            OrderDetailsInvisible()
        End If
        If Mode = "Modify" Then
            FillPurchaseOrderDetails()
            grdPurchaseOrderList_RowColChange(Me, e)
        End If
    End Sub

    Private Sub FillPurchaseOrderDetails()
        Try
            OrderDetailsvisible()
            Dim Rs As DataTable = ParamTable("Select *,(Select Supplier_Name from Supplier_Details where Supplier_Code=Purchase_Orders.SUPPLIER_CODE) as SupplierName from Purchase_Orders where PUR_ORDER_CODE=@p0", SelectedID)
            If Rs.Rows.Count > 0 Then
                Dim Order As DataRow = Rs.Rows(0)
                cmbSupplierList.Text = Order("SUPPLIER_CODE") & "-" & Order("SupplierName")
                txtNotes.Text = Order("Notes") & ""
                lblOrderDate.Text = Order("ORDER_DATE") & ""
                lblOrderStatus.Text = Order("STATUS") & ""
                lblOrderRef.Text = Order("PUR_ORDER_CODE") & ""
                If IsDate(Order("Delivery_Date")) Then dtpDeliveryDate.Value = CDate(Order("Delivery_Date"))
                cmbCurrency.Text = Order("CurrencyDisplay") & ""
                lblOrderDateExchangeRate.Text = Order("ExchangeRate") & ""
                lblCurrentExcHANEGrATE.Text = Order("ExchangeRate") & ""
                grdPurchaseOrderList.Rows.Count = 1
                grdPurchaseOrderList.Rows.Count = 2
                ParamFillGrid("SELECT POD_ID, '' AS SrNo, CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),SUPP_PROD_CODE,'',Notes,(Select Unit_Name from Unit_Of_Measure where Unit_Id=UOP_ID),COST_PER_UOP,QTY_IN_UOP,TOTAL_COST,Vat_Percentage,Total_Cost_IncVAT,QTY_IN_UOS,isNull(QTY_RECEIVED,0),case when QTY_IN_UOP=0 then 0 else QTY_IN_UOS/QTY_IN_UOP end,'','','','','','','',0,0,COST_PER_UOP,isNull(Currency_Cost_Per_UOP,COST_PER_UOP),isNull(Currency_Cost_Per_UOP,COST_PER_UOP)*QTY_IN_UOP From Purchase_Order_Details where PUR_ORDER_CODE=@p0 Order By POD_ID", grdPurchaseOrderList, SelectedID)
                grdPurchaseOrderList.Rows.Add()
                Fill_GridIndex(grdPurchaseOrderList)
            End If
            Rs.Dispose()
            cmbSupplierList.Enabled = False
            cmdSelectSupplier.Enabled = False
            HO_PUR_CODE = SelectedID
            UpdateTotals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub OrderDetailsInvisible()
        lblOrderRefCaption.Visible = False
        lblOrderStatusCaption.Visible = False
        lblOrderDateCaption.Visible = False
        lblOrderDate.Visible = False
        lblOrderRef.Visible = False
        lblOrderStatus.Visible = False
    End Sub

    Private Sub OrderDetailsvisible()
        lblOrderRefCaption.Visible = True
        lblOrderStatusCaption.Visible = True
        lblOrderDateCaption.Visible = True
        lblOrderDate.Visible = True
        lblOrderRef.Visible = True
        lblOrderStatus.Visible = True
    End Sub

    Private Sub IntialiseNewOrder()
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        dtpDeliveryDate.Value = DateAdd(DateInterval.Day, 7, Today.Date)
        grdPurchaseOrderList.Rows.Count = 2
        Fill_GridIndex(grdPurchaseOrderList)
    End Sub

    Private Sub cmbSupplierList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSupplierList.SelectedIndexChanged
        ' The product summary shows the last purchase from the selected supplier.
        SelectedRowNum = 0
        grdPurchaseOrderList_RowColChange(Me, e)
    End Sub

    ''' <summary>
    ''' Later rows holding a product code already listed above are removed, and the lines renumbered.
    ''' </summary>
    Private Sub RemoveDuplicateRows()
        Dim i As Integer = 2
        Do While i <= grdPurchaseOrderList.Rows.Count - 1
            Dim Found As Boolean = False
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                For j As Integer = 1 To i - 1
                    If StrComp(grdPurchaseOrderList.Item(j, 2) & "", grdPurchaseOrderList.Item(i, 2) & "", CompareMethod.Text) = 0 Then
                        Found = True
                        Exit For
                    End If
                Next
            End If
            If Found Then
                grdPurchaseOrderList.RemoveItem(i)
            Else
                i = i + 1
            End If
        Loop
        Fill_GridIndex(grdPurchaseOrderList)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Function ValidateForm() As Boolean
        Dim i As Integer
        ValidateForm = True
        If Mode = "Add" Then
            If dtpDeliveryDate.Value < Today.Date Then
                MsgBox("You are having a back date as delivery date", MsgBoxStyle.Information, AppTitle)
                Return False
            End If
        End If
        If cmbSupplierList.Text = "" Then
            MsgBox("Please select the Supplier for raising the Purchase Order", MsgBoxStyle.Information, AppTitle)
            Return False
        End If
        If grdPurchaseOrderList.Rows.Count = 1 OrElse Len(grdPurchaseOrderList.Item(1, 2)) = 0 Then
            MsgBox("Please add products to raise Purchase Order", MsgBoxStyle.Information, AppTitle)
            Return False
        End If
        For i = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                If Len(grdPurchaseOrderList.Item(i, 9)) = 0 OrElse (ALLOW0QTYSINPO <> "Yes" And getDecimalValue(grdPurchaseOrderList.Item(i, 9)) = 0) Then
                    MsgBox("Please enter the Qty in UOP", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList.Row = i
                    Return False
                End If
                If Len(grdPurchaseOrderList.Item(i, 8)) = 0 Then
                    MsgBox("Please enter the Cost Price for the product", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList.Row = i
                    Return False
                End If
                If Len(grdPurchaseOrderList.Item(i, 11)) = 0 Then
                    MsgBox("Please enter the VAT Percentage for the product", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList.Row = i
                    Return False
                End If
            End If
        Next
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Mode = "Modify" Then
            UpdateRecord()
        Else
            AddRecord()
        End If
    End Sub

    Private Sub AddRecord()
        Try
            If ValidateForm() = False Then Exit Sub
            Me.Enabled = False
            Dim ArrSupCode As Object = Split(cmbSupplierList.Text, "-")
            Dim BranchCode As String
            Dim Rs As New ADODB.Recordset
            Dim PurchaseID As Decimal
            Dim PurchaseCode As String
            Rs = FetchRs("Select Br_code from Branch_Information")
            If Not Rs.EOF Then
                BranchCode = Rs("Br_Code").Value
            Else
                MsgBox("Please specify the Branch Details", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Me.Enabled = True
                Exit Sub
            End If
            Rs.Close()
            Rs = FetchRs("Select isNull(max(PURCHASE_ID)+1,1) from Purchase_Orders")
            PurchaseID = Rs(0).Value
            PurchaseCode = BranchCode & "/POD/" & Today.Date & "/" & PurchaseID
            Rs.Close()

            Rs.Open("Select Top 1 * from Purchase_Orders", Conn, 2, 3)
            Rs.AddNew()
            Rs("PURCHASE_ID").Value = PurchaseID
            Rs("PUR_ORDER_CODE").Value = PurchaseCode
            Rs("ORDER_DATE").Value = Now()
            Rs("NOTES").Value = Me.txtNotes.Text
            Rs("SUPPLIER_CODE").Value = ArrSupCode(0)
            Rs("STATUS").Value = "Order Placed"
            Rs("IS_DELETED").Value = "N"
            Rs("BRANCHCODE").Value = BranchCode
            Rs("Delivery_Date").Value = Me.dtpDeliveryDate.Value
            Rs("CREATEDBY").Value = gUserID
            Rs("CREATEDDateTime").Value = Now()
            Rs("ModifiedBy").Value = gUserID
            Rs("ModifiedDateTime").Value = Now()
            Rs("BranchPurchase_FromHO").Value = IIf(BranchPurchaseFromHeadOffice, 1, 0)
            Rs("TotalEx_VAT").Value = CDec(lblOrderValue.Text)
            Rs("Total_VAT").Value = CDec(lblVATTotal.Text)
            Rs("TotalInc_VAT").Value = CDec(lblTotalIncVAT.Text)
            Rs("CurrencyDisplay").Value = cmbCurrency.Text
            Rs("ExchangeRate").Value = ExchangeRate()
            Rs.Update()
            Rs.Close()
            SaveOrderLines(PurchaseCode)
            If BranchPurchaseFromHeadOffice = True Then
                Update_BranchPurchaseOrders(PurchaseCode, ArrSupCode(0))
            End If
            Me.Enabled = True
            MsgBox("Purchase Order Successfully Processed", MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            Me.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the lines without a POD_ID (column 0) as new order lines, and raises the products'
    ''' back-order quantities by their units of sale.
    ''' </summary>
    Private Sub SaveOrderLines(ByVal PurchaseCode As String)
        Dim Rs As New ADODB.Recordset
        Dim UnitId As Long
        Rs.Open("Select Top 1 * from Purchase_Order_Details", Conn, 2, 3)
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 And Len(grdPurchaseOrderList.Item(i, 0)) = 0 Then
                UnitId = getDecimalValue(ParamScalar("Select Unit_Id from unit_Of_Measure where Unit_Name=@p0", grdPurchaseOrderList.Item(i, 7) & ""))
                Rs.AddNew()
                Rs("PUR_ORDER_CODE").Value = PurchaseCode
                Rs("CentralProductCode").Value = grdPurchaseOrderList.Item(i, 2)
                Rs("SUPP_PROD_CODE").Value = grdPurchaseOrderList.Item(i, 4)
                Rs("Notes").Value = grdPurchaseOrderList.Item(i, 6)
                Rs("COST_PER_UOP").Value = Format(grdPurchaseOrderList.Item(i, 8), "0.000")
                Rs("OrderedDate_Cost_Per_UOP").Value = Format(grdPurchaseOrderList.Item(i, 8), "0.000")
                Rs("QTY_IN_UOP").Value = CDec(grdPurchaseOrderList.Item(i, 9))
                Rs("TOTAL_COST").Value = Format(grdPurchaseOrderList.Item(i, 10), "0.000")
                Rs("Vat_Percentage").Value = Format(grdPurchaseOrderList.Item(i, 11), "0.00")
                Rs("Total_Cost_IncVAT").Value = Format(grdPurchaseOrderList.Item(i, 12), "0.00")
                Rs("UOP_ID").Value = CDec(UnitId)
                Rs("QTY_IN_UOS").Value = CDec(grdPurchaseOrderList.Item(i, 13))
                Rs("Currency_Cost_Per_UOP").Value = getDecimalValue(grdPurchaseOrderList.Item(i, 26))
                Rs("QTY_RECEIVED").Value = 0
                Rs("ModifiedDate").Value = Now()
                Rs.Update()
                If BranchPurchaseFromHeadOffice = False Then
                    ParamExecute("Update Product_Master set BackOrder_Qty=isNull(BackOrder_Qty,0)+@p0 where Central_Product_Code=@p1", CDec(grdPurchaseOrderList.Item(i, 13)), grdPurchaseOrderList.Item(i, 2))
                End If
            End If
        Next
        Rs.Close()
    End Sub

    ''' <summary>
    ''' An order already placed keeps its lines as received; changed quantities and prices of its lines are
    ''' written back (back orders follow the change in units of sale) and new lines are added.
    ''' </summary>
    Private Sub UpdateRecord()
        Try
            If lblOrderStatus.Text = "Full Order Received" Then
                MsgBox("Cannot Modify products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            If ValidateForm() = False Then Exit Sub
            Me.Enabled = False
            ParamExecute("Update Purchase_Orders set NOTES=@p0,Delivery_Date=@p1,ModifiedBy=@p2,ModifiedDateTime=getdate(),TotalEx_VAT=@p3,Total_VAT=@p4,TotalInc_VAT=@p5 where PUR_ORDER_CODE=@p6", txtNotes.Text, dtpDeliveryDate.Value, gUserID, CDec(lblOrderValue.Text), CDec(lblVATTotal.Text), CDec(lblTotalIncVAT.Text), SelectedID)
            For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList.Item(i, 2)) > 0 And Len(grdPurchaseOrderList.Item(i, 0)) > 0 Then
                    Dim PODID As Long = CLng(grdPurchaseOrderList.Item(i, 0))
                    Dim OldUOS As Decimal = getDecimalValue(ParamScalar("Select QTY_IN_UOS from Purchase_Order_Details where POD_ID=@p0", PODID))
                    ParamExecute("Update Purchase_Order_Details set COST_PER_UOP=@p0,QTY_IN_UOP=@p1,TOTAL_COST=@p2,Vat_Percentage=@p3,Total_Cost_IncVAT=@p4,QTY_IN_UOS=@p5,Notes=@p6,ModifiedDate=getdate(),Currency_Cost_Per_UOP=@p8 where POD_ID=@p7", _
                        Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 8)), 3), CDec(grdPurchaseOrderList.Item(i, 9)), Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 10)), 3), Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 11)), 2), Math.Round(getDecimalValue(grdPurchaseOrderList.Item(i, 12)), 2), CDec(grdPurchaseOrderList.Item(i, 13)), grdPurchaseOrderList.Item(i, 6) & "", PODID, getDecimalValue(grdPurchaseOrderList.Item(i, 26)))
                    If BranchPurchaseFromHeadOffice = False Then
                        ParamExecute("Update Product_Master set BackOrder_Qty=isNull(BackOrder_Qty,0)+@p0 where Central_Product_Code=@p1", CDec(grdPurchaseOrderList.Item(i, 13)) - OldUOS, grdPurchaseOrderList.Item(i, 2))
                    End If
                End If
            Next
            SaveOrderLines(SelectedID)
            Me.Enabled = True
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            Me.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateTotals()
        Dim iCnt As Integer
        Dim TotalValue As Decimal
        Dim TotalIncVATValue As Decimal
        Dim ExternalTotal As Decimal
        For iCnt = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(iCnt, 2)) > 0 Then
                grdPurchaseOrderList.Item(iCnt, 10) = getDecimalValue(grdPurchaseOrderList.Item(iCnt, 8)) * getDecimalValue(grdPurchaseOrderList.Item(iCnt, 9))
                grdPurchaseOrderList.Item(iCnt, 12) = Format(grdPurchaseOrderList.Item(iCnt, 10) + (getDecimalValue(grdPurchaseOrderList.Item(iCnt, 11)) / 100 * grdPurchaseOrderList.Item(iCnt, 10)), "0.00")
                TotalValue = TotalValue + grdPurchaseOrderList.Item(iCnt, 10)
                TotalIncVATValue = TotalIncVATValue + CDec(grdPurchaseOrderList.Item(iCnt, 12))
                grdPurchaseOrderList.Item(iCnt, 27) = getDecimalValue(grdPurchaseOrderList.Item(iCnt, 26)) * getDecimalValue(grdPurchaseOrderList.Item(iCnt, 9))
                ExternalTotal = ExternalTotal + grdPurchaseOrderList.Item(iCnt, 27)
            End If
        Next iCnt
        lblOrderValue.Text = Format(IIf(TotalValue > 0, TotalValue, 0), "0.00")
        lblVATTotal.Text = Format(IIf(TotalIncVATValue > 0, TotalIncVATValue - TotalValue, 0), "0.00")
        lblTotalIncVAT.Text = Format(IIf(TotalIncVATValue > 0, TotalIncVATValue, 0), "0.00")
        lblExternalCurrencyTotal.Text = Format(ExternalTotal, "0.00")
    End Sub

    ''' <summary>
    ''' Unless DoNotGetPreviousPOValues is Yes, each line takes the unit, cost and VAT of the last order
    ''' line for this product and supplier when that line is newer than the supplier's product record;
    ''' then the totals are worked out again.
    ''' </summary>
    Private Sub Update_CostPrices()
        Try
            If DoNotGetPreviousPOValues <> "Yes" Then
                Dim tempArr As Object = Split(cmbSupplierList.Text, "-")
                Dim rsTemp As DataTable
                Dim PODID As Long
                Dim QtyIn_UOP As Decimal
                For Cnt As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
                    If Len(grdPurchaseOrderList.Item(Cnt, 2)) > 0 And grdPurchaseOrderList.Item(Cnt, 16) & "" <> "Y" Then
                        PODID = 0
                        PODID = getDecimalValue(ParamScalar("Select max(POD_ID) from Purchase_Order_Details,Purchase_orders where QTY_IN_UOP>0 and Purchase_orders.Pur_Order_Code=Purchase_Order_Details.Pur_Order_Code and CentralProductCode=@p0 and SUPPLIER_CODE=@p1 and Is_Deleted='N'", grdPurchaseOrderList.Item(Cnt, 2), tempArr(0)))
                        If PODID > 0 Then
                            rsTemp = ParamTable("Select (Select Unit_Name from Unit_Of_Measure where Unit_ID=UOP_ID) as UOPName,COST_PER_UOP,QTY_IN_UOS,QTY_IN_UOP,Vat_Percentage,ModifiedDate,isNull((Select Top 1 isNull(ModifiedDateTime,'01/01/1900') from Product_Supplier_BarCodes where supplier_code=@p0 and CentralProductCode=Purchase_Order_details.CentralProductCode),'01/01/1900') as Productmodifiedtime from Purchase_Order_details where POD_ID=@p1", tempArr(0), PODID)
                            Dim Last As DataRow = rsTemp.Rows(0)
                            If CDate(Last("Productmodifiedtime")) < CDate(Last("ModifiedDate")) Then
                                QtyIn_UOP = Last("QTY_IN_UOS") / Last("QTY_IN_UOP")
                                grdPurchaseOrderList.Item(Cnt, 7) = Last("UOPName")
                                grdPurchaseOrderList.Item(Cnt, 8) = Last("COST_PER_UOP")
                                grdPurchaseOrderList.Item(Cnt, 9) = Math.Ceiling(getDecimalValue(grdPurchaseOrderList.Item(Cnt, 13)) / QtyIn_UOP)
                                grdPurchaseOrderList.Item(Cnt, 11) = Last("Vat_Percentage")
                                grdPurchaseOrderList.Item(Cnt, 13) = grdPurchaseOrderList.Item(Cnt, 9) * QtyIn_UOP
                                grdPurchaseOrderList.Item(Cnt, 15) = QtyIn_UOP
                                grdPurchaseOrderList.Item(Cnt, 17) = QtyIn_UOP
                                grdPurchaseOrderList.Item(Cnt, 16) = "Y"
                            End If
                            rsTemp.Dispose()
                        End If
                    End If
                Next Cnt
            End If
            UpdateTotals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdSelectSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectSupplier.Click
        Dim nfrm As New frmSearchList
        nfrm.ComboQuery = "Select Supplier_Name as Name,Supplier_Code as Code,AddressLine1 as Address,Town,County,PostCode,ContactPerson from Supplier_Details where IS_Deleted='N'"
        nfrm.TableLink1 = "Suppliers"
        nfrm.SearchQuery = "Select Supplier_Code as Code ,'' as [Sr.No],Supplier_Code as Code,Supplier_Name as Name,AddressLine1 as Address,Town,County,PostCode,ContactPerson as Contact from Supplier_Details where IS_Deleted='N'"
        nfrm.DisplayColumn = 3
        nfrm.NewButtonDisplay = True
        nfrm.NewButtonForm = "Suppliers"
        nfrm.WhereExists = True
        nfrm.ShowDialog()
        If Len(nfrm.SelectedID) > 0 Then
            For j As Integer = 0 To cmbSupplierList.Items.Count - 1
                If nfrm.SelectedID = Trim(Split(cmbSupplierList.Items.Item(j), "-")(0)) Then cmbSupplierList.SelectedIndex = j
            Next
        End If
    End Sub

    Private Sub cmdAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddProduct.Click
        If gProducts_Services_Products = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If
        If lAppType = "DisplayOnRetail" Then
            Dim nfrm As New frmProducts
            nfrm.Mode = "Add"
            nfrm.ShowDialog()
        End If
        If lAppType = "DisplayOnSizes" Then
            Dim nfrm As New frmProducts_sizes
            nfrm.Mode = "Add"
            nfrm.ShowDialog()
        End If
    End Sub

    Private Sub cmdUpdatePrices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdatePrices.Click
        If gProducts_Services_Products = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If grdPurchaseOrderList.RowSel < 1 OrElse Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) = 0 Then Exit Sub
        If lAppType = "DisplayOnSizes" Then
            Dim MainCode As Object = ParamScalar("Select MainProductCode from Product_Master where Central_Product_Code=@p0", grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2))
            If MainCode IsNot Nothing Then
                Dim ProductsFrm As New frmProducts_sizes
                ProductsFrm.Mode = "Modify"
                ProductsFrm.SelectedProductCode = MainCode & ""
                ProductsFrm.ShowDialog()
            End If
        Else
            Dim ProductsFrm As New frmProducts
            ProductsFrm.Mode = "Modify"
            ProductsFrm.SelectedProductCode = grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)
            ProductsFrm.ShowDialog()
        End If
        ' The line takes the supplier's cost price as the product screen left it.
        Dim dt As DataTable = ParamTable("Select Purchase_Price from Product_Supplier_BarCodes where Is_Deleted='N' and CentralProductCode=@p0 and Supplier_Code=@p1", grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2), SupplierCodeOf(cmbSupplierList.Text))
        If dt.Rows.Count > 0 Then grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 8) = dt.Rows(0)(0)
        dt.Dispose()
        UpdateTotals()
    End Sub

    Private Sub cmdViewCurrentStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCurrentStock.Click, cmdViewBackOrders.Click
        If SelectedProductCode = "" Then Exit Sub
        If sender Is cmdViewCurrentStock Then
            If gInventory_StockAdjustment = False Then
                MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Exit Sub
            End If
            Dim nfrm As New frmStockAdjsutmentLocations
            nfrm.CallingForm = "Purchase"
            nfrm.SelectedCode = SelectedProductCode
            nfrm.Description = SelectedProductDescription
            nfrm.ShowDialog()
        Else
            Dim nfrm As New frmBackOrderStock
            nfrm.GBackOrderProduct = SelectedProductCode
            nfrm.GBackOrderProductDescription = SelectedProductDescription
            nfrm.ShowDialog()
        End If
    End Sub

    Private Sub grdPurchaseOrderList_StartEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPurchaseOrderList.StartEdit
        If lblOrderStatus.Text = "Full Order Received" Then
            MsgBox("Cannot Modify products for Full Order Received Status", MsgBoxStyle.Information, AppTitle)
            e.Cancel = True
        End If
    End Sub

    Private Sub grdPurchaseOrderList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPurchaseOrderList.AfterEdit
        Try
            Dim Row As Integer = grdPurchaseOrderList.RowSel
            If grdPurchaseOrderList.ColSel = 11 Then
                If ParamTable("Select * from Vat_Master where Is_Deleted='N' and Vat_Percentage=@p0", getDecimalValue(grdPurchaseOrderList(Row, 11))).Rows.Count = 0 Then
                    MsgBox("You cannot key in your own VAT Percentages", MsgBoxStyle.Information, AppTitle)
                    grdPurchaseOrderList(Row, 11) = 0
                End If
            End If
            ' The supplier's cost (column 26, in the order's currency) and the cost in the home currency
            ' (column 8) follow each other at the exchange rate.
            If grdPurchaseOrderList.ColSel = 26 And ExchangeRate() > 0 Then
                grdPurchaseOrderList(Row, 8) = Format(getDecimalValue(grdPurchaseOrderList(Row, 26)) / ExchangeRate(), "0.000")
            End If
            If grdPurchaseOrderList.ColSel = 8 Then
                grdPurchaseOrderList(Row, 26) = Format(getDecimalValue(grdPurchaseOrderList(Row, 8)) * ExchangeRate(), "0.000")
            End If
            ' Units of sale follow the packs ordered.
            If grdPurchaseOrderList.ColSel = 9 And getDecimalValue(grdPurchaseOrderList(Row, 15)) > 0 Then
                grdPurchaseOrderList(Row, 13) = getDecimalValue(grdPurchaseOrderList(Row, 9)) * getDecimalValue(grdPurchaseOrderList(Row, 15))
            End If
            UpdateTotals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub grdPurchaseOrderList_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.RowColChange
        If grdPurchaseOrderList.Row < 1 Then Exit Sub
        If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2)) = 0 Then Exit Sub
        If SelectedRowNum = grdPurchaseOrderList.Row And SelectedProductCode = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2) & "" Then Exit Sub
        SelectedRowNum = grdPurchaseOrderList.Row
        SelectedProductCode = grdPurchaseOrderList.Item(SelectedRowNum, 2) & ""
        SelectedProductDescription = grdPurchaseOrderList.Item(SelectedRowNum, 3) & ""
        If BranchPurchaseFromHeadOffice Then
            ' Branch lines of the selected product: id^^branch^^UOS^^new UOS^^received^^branch order, rows split by ``.
            grdIndividualBranches.Rows.Count = 1
            For Each BrLine As String In Split(grdPurchaseOrderList.Item(SelectedRowNum, 22) & "", "``")
                If BrLine <> "" Then
                    Dim f As Object = Split(BrLine, "^^")
                    grdIndividualBranches.Rows.Add()
                    For c As Integer = 0 To Math.Min(UBound(f), 5)
                        grdIndividualBranches.Item(grdIndividualBranches.Rows.Count - 1, IIf(c = 0, 0, c + 1)) = f(c)
                    Next
                End If
            Next
            grdIndividualBranches.Rows.Add()
            Fill_GridIndex(grdIndividualBranches)
            lblActualUOSTotal.Text = grdPurchaseOrderList.Item(SelectedRowNum, 13) & ""
            lblNewUOSTotal.Text = grdPurchaseOrderList.Item(SelectedRowNum, 23) & ""
        End If
        If GroupBox2.Visible Then ShowProductSummary(SelectedProductCode)
    End Sub

    ''' <summary>
    ''' Current stock, back order, the last purchase from the selected and from any supplier, and the
    ''' units sold in each of the last four weeks.
    ''' </summary>
    Private Sub ShowProductSummary(ByVal ProductCode As String)
        Try
            Dim SuppCode As String = Split(cmbSupplierList.Text, "-")(0)
            Dim dt As DataTable = ParamTable("Select isNull(Physical_Qty,0),isNull(BackOrder_Qty,0) from Product_Master where Central_Product_Code=@p0", ProductCode)
            If dt.Rows.Count > 0 Then
                lblCurrentStock.Text = Format(getDecimalValue(dt.Rows(0)(0)), "0.00")
                lblBackOrder.Text = Format(getDecimalValue(dt.Rows(0)(1)), "0.00")
            End If
            dt.Dispose()
            Dim LastSql As String = "Select Top 1 Purchase_Orders.ORDER_DATE,COST_PER_UOP,QTY_IN_UOP,Purchase_Orders.SUPPLIER_CODE from Purchase_Order_Details,Purchase_Orders where Purchase_Orders.PUR_ORDER_CODE=Purchase_Order_Details.PUR_ORDER_CODE and Purchase_Orders.IS_DELETED='N' and CentralProductCode=@p0"
            dt = ParamTable(LastSql & " and Purchase_Orders.SUPPLIER_CODE=@p1 Order By POD_ID desc", ProductCode, SuppCode)
            lblSelectedSupplier_PurchasedDate.Text = "" : lblSelectedSupplier_CostPrice.Text = "0.00" : lblSelectedSupplier_LastOrderQuantity.Text = "0.00"
            If dt.Rows.Count > 0 Then
                lblSelectedSupplier_PurchasedDate.Text = Format(CDate(dt.Rows(0)(0)), "dd/MM/yyyy")
                lblSelectedSupplier_CostPrice.Text = Format(getDecimalValue(dt.Rows(0)(1)), "0.00")
                lblSelectedSupplier_LastOrderQuantity.Text = Format(getDecimalValue(dt.Rows(0)(2)), "0.00")
            End If
            dt.Dispose()
            dt = ParamTable(LastSql & " Order By POD_ID desc", ProductCode)
            lblLastPurchasedSupplier_PurchaseDate.Text = "" : lblLastPurchasedSupplier_CostPrice.Text = "0.00" : lblLastPurchasedSupplier_LastOrderQuantity.Text = "0.00"
            If dt.Rows.Count > 0 Then
                lblLastSupplier.Text = "Last Purchased From " & dt.Rows(0)(3)
                lblLastPurchasedSupplier_PurchaseDate.Text = Format(CDate(dt.Rows(0)(0)), "dd/MM/yyyy")
                lblLastPurchasedSupplier_CostPrice.Text = Format(getDecimalValue(dt.Rows(0)(1)), "0.00")
                lblLastPurchasedSupplier_LastOrderQuantity.Text = Format(getDecimalValue(dt.Rows(0)(2)), "0.00")
            End If
            dt.Dispose()
            Dim Weeks() As Label = {lblSalesWeek1, lblSalesWeek2, lblSalesWeek3, lblSalesWeek4}
            Dim Total As Decimal = 0
            For w As Integer = 0 To 3
                dt = ParamTable("Select isNull(sum(Qty),0) from Sales_Dtl where CentralProductCode=@p0 and Sales_OrderID in (Select Sales_OrderID from Sales_Mst where Sales_OrderDate>=@p1 and Sales_OrderDate<@p2)", ProductCode, Today.AddDays(-7 * (w + 1)), Today.AddDays(-7 * w + 1))
                Dim Qty As Decimal = 0
                If dt.Rows.Count > 0 Then Qty = getDecimalValue(dt.Rows(0)(0))
                dt.Dispose()
                Weeks(w).Text = Format(Qty, "0.00")
                Total = Total + Qty
            Next
            lblTotal4Weeks.Text = Format(Total / 4, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub grdIndividualBranches_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdIndividualBranches.AfterEdit
        Dim CurrVal As Decimal
        Dim DisStr As String = ""
        If grdIndividualBranches.ColSel <> 4 Then Exit Sub
        If getDecimalValue(grdIndividualBranches.Item(grdIndividualBranches.RowSel, 4)) < getDecimalValue(grdIndividualBranches.Item(grdIndividualBranches.RowSel, 5)) Then
            MsgBox("New UOS Quantity cannot be less than Already Received Quantity", MsgBoxStyle.Information, AppTitle)
            grdIndividualBranches.Item(grdIndividualBranches.RowSel, 4) = grdIndividualBranches.Item(grdIndividualBranches.RowSel, 3)
            Exit Sub
        End If
        For Cnt As Integer = 1 To grdIndividualBranches.Rows.Count - 1
            If Len(grdIndividualBranches.Item(Cnt, 2)) > 0 And Len(grdIndividualBranches.Item(Cnt, 4)) > 0 Then
                CurrVal = CurrVal + grdIndividualBranches.Item(Cnt, 4)
                DisStr = DisStr & IIf(DisStr = "", "", "``") & grdIndividualBranches.Item(Cnt, 0) & "^^" & grdIndividualBranches.Item(Cnt, 2) & "^^" & grdIndividualBranches.Item(Cnt, 3) & "^^" & grdIndividualBranches.Item(Cnt, 4) & "^^" & grdIndividualBranches.Item(Cnt, 5) & "^^" & grdIndividualBranches.Item(Cnt, 6)
            End If
        Next Cnt
        grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 22) = DisStr
        grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 23) = CurrVal
        lblNewUOSTotal.Text = CurrVal
        If grdIndividualBranches.Rows.Count - 1 = grdIndividualBranches.RowSel Then grdIndividualBranches.Rows.Add()
        Fill_GridIndex(grdIndividualBranches)
    End Sub

    Private Sub cmdSelectProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectProduct.Click
        Try
            Dim SearchFrm As frmPurchaseProductSearch
            Dim Codes As New List(Of String)
            If cmbSupplierList.Text = "" Then
                MsgBox("Please select the supplier than click select Product", MsgBoxStyle.Information, AppTitle)
                Return
            End If
            Dim tempArr As Object = Split(cmbSupplierList.Text, "-")
            SearchFrm = New frmPurchaseProductSearch
            SearchFrm.SelectedSupplier = cmbSupplierList.Text
            SearchFrm.ShowDialog()
            If SearchFrm.SearchStr <> "" Then
                For Each Code As String In Split(SearchFrm.SearchStr, ",")
                    Code = Replace(Code, "'", "")
                    Dim Added As Boolean = False
                    For rcnt As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
                        If StrComp(Code, grdPurchaseOrderList.Item(rcnt, 2) & "", CompareMethod.Text) = 0 Then Added = True
                    Next rcnt
                    If Added = False Then Codes.Add(Code)
                Next
            End If
            If Codes.Count > 0 Then
                For Each Code As String In Codes
                    ParamFillGridAddFromRow("SELECT     '', '' AS SrNo, Central_Product_Code AS Expr1, Product_Description, Supplier_Product_Code, LeadTime,'' as Notes,case when Unit_Of_Purchase='' then '' else (Select Unit_Name from Unit_Of_Measure where Unit_Id=Unit_Of_Purchase) end, Purchase_Price, QtyinUOP,(QtyinUOP * Purchase_Price) AS LinePrice, Vat_percentage as VATPerc, (QtyinUOP * Purchase_Price) + ((Vat_percentage) * ((QtyinUOP * Purchase_Price)/100)) as LineTotalIncVAT,case when Unit_Of_Sale_Equivalent=0 then QtyInUOS else QtyinUOP*Unit_Of_Sale_Equivalent end, Qtyreceived,Unit_Of_Sale_Equivalent,'','','',Reorder_Level,Stock_Max_Level,AvailableStock FROM View_OrderItems where Supplier_Code=@p0 and Central_Product_Code=@p1", grdPurchaseOrderList.Rows.Count - 1, grdPurchaseOrderList, tempArr(0), Code)
                Next
                RemoveDuplicateRows()
                Update_CostPrices()
                SetCurrencyCosts()
            End If
            grdPurchaseOrderList_RowColChange(Me, e)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The rate of the chosen currency: the current rate once Update Currency was pressed, else the rate
    ''' the order was placed at (1 when no currency is chosen).
    ''' </summary>
    Private Function ExchangeRate() As Decimal
        If ClickedCurrency = False And getDecimalValue(lblOrderDateExchangeRate.Text) > 0 Then Return getDecimalValue(lblOrderDateExchangeRate.Text)
        If getDecimalValue(lblCurrentExcHANEGrATE.Text) > 0 Then Return getDecimalValue(lblCurrentExcHANEGrATE.Text)
        Return 1
    End Function

    ''' <summary>
    ''' Lines without a supplier cost take the home cost at the exchange rate.
    ''' </summary>
    Private Sub SetCurrencyCosts()
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                If Len(grdPurchaseOrderList.Item(i, 25)) = 0 Then grdPurchaseOrderList.Item(i, 25) = grdPurchaseOrderList.Item(i, 8)
                If getDecimalValue(grdPurchaseOrderList.Item(i, 26)) = 0 Then grdPurchaseOrderList.Item(i, 26) = Format(getDecimalValue(grdPurchaseOrderList.Item(i, 8)) * ExchangeRate(), "0.000")
            End If
        Next
        UpdateTotals()
    End Sub

    Private Sub cmdUpdateMultiCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMultiCurrency.Click
        If cmbCurrency.Text = "" Then
            MsgBox("Please select the Currency", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim Rate As Decimal = getDecimalValue(ParamScalar("Select ExchangeRate from ExchangeRates where CurrencyDisplay=@p0", cmbCurrency.Text))
        If Rate = 0 Then
            MsgBox("Please set the Exchange Rate for the Currency", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        lblCurrentExcHANEGrATE.Text = Rate
        ClickedCurrency = True
        ' The supplier's costs stay as agreed; the home-currency costs follow the current rate.
        For i As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            If Len(grdPurchaseOrderList.Item(i, 2)) > 0 And getDecimalValue(grdPurchaseOrderList.Item(i, 26)) > 0 Then
                grdPurchaseOrderList.Item(i, 8) = Format(getDecimalValue(grdPurchaseOrderList.Item(i, 26)) / Rate, "0.000")
            End If
        Next
        UpdateTotals()
    End Sub

    Private Sub grdPurchaseOrderList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.Click
        grdPurchaseOrderList_RowColChange(sender, e)
    End Sub

    Private Sub grdPurchaseOrderList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdPurchaseOrderList.KeyUp
        Try
            If e.KeyValue <> Keys.Delete Then Exit Sub
            If grdPurchaseOrderList.Row < 1 OrElse Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 2)) = 0 Then Exit Sub
            If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
                MsgBox("Cannot delete a product of a placed order", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            grdPurchaseOrderList.RemoveItem(grdPurchaseOrderList.Row)
            If grdPurchaseOrderList.Rows.Count = 1 OrElse Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Rows.Count - 1, 2)) > 0 Then grdPurchaseOrderList.Rows.Add()
            Fill_GridIndex(grdPurchaseOrderList)
            SelectedRowNum = 0
            grdPurchaseOrderList_RowColChange(Me, e)
            UpdateTotals()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

End Class
