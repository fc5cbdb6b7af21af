Option Explicit On

Imports ADODB

Partial Public Class frmGoodsReceiptConfirmationWOPO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves a goods receipt that has no prior purchase order: it creates a GRN header, a matching
    ''' purchase order already marked as fully received, one detail and log row per grid line with a
    ''' positive received quantity, optional cost price updates, and stock movements per location.
    ''' All writes after the id lookups run in one transaction, which commits at the end or rolls
    ''' back in the Catch block.
    ''' </summary>
    Private Sub UpdatePurchaseOrderDetails()

        Dim goPurchase As Recordset
        Dim goGrnMst As Recordset
        Dim goGrn As Recordset
        Dim lAmendedGrnDtlId As Decimal
        Dim lGrnMstId As Decimal
        Dim sBranchCode As String
        Dim sGrnMstNo As String
        Dim lPurchaseId As Decimal
        Dim sPurOrderCd As String
        Dim i As Integer
        Dim lGrnDtlId As Decimal
        Dim bIsFullRec As Boolean
        Dim sqlString As String = ""
        Dim goLkpTbl As Recordset
        Dim myUnitArray As Object
        Dim myUnitDetails As Object
        Dim iUOMId As Integer
        Dim i2 As Integer
        Dim rsAddStockReq As New Recordset
        Dim rsPrice As New Recordset
        Dim inTrans As Boolean = False


        Try

            goGrnMst = New Recordset
            goLkpTbl = New Recordset

            ' The branch code comes from the first row of Branch_Information. If that table is
            ' empty, the method stops here before anything is written.
            goGrnMst = FetchRs("Select Br_code from Branch_Information")
            If goGrnMst.EOF = False Then
                sBranchCode = CStr(goGrnMst("Br_Code").Value)
            Else
                MsgBox("Please specify the Branch Details", vbInformation, AppTitle)
                Exit Sub
            End If
            goGrnMst.Close()

            ' isNull makes the first GRN id 1 on an empty table; otherwise the id is max+1. The id
            ' is read before the transaction begins.
            goGrn = FetchRs("Select isNull(max(Grn_ID)+1,1) from Grn_Mst")
            If goGrn.EOF = False Then
                lAmendedGrnDtlId = goGrn(0).Value
                ' The GRN number joins the branch code, the text GRN, today's date and the new id
                ' with slashes. It is the key later used to link Grn_Dtl rows and logs to this
                ' header.
                sGrnMstNo = sBranchCode & "/" & "GRN" & "/" & Today.Date & "/" & lAmendedGrnDtlId
            Else
                Exit Sub
            End If
            goGrn.Close()


            ' The purchase id is found the same way as the GRN id: max+1, or 1 when
            ' Purchase_Orders is empty.
            goPurchase = FetchRs("Select isNull(max(PURCHASE_ID)+1,1) from Purchase_Orders")
            If goPurchase.EOF = False Then
                lPurchaseId = goPurchase(0).Value
                sPurOrderCd = sBranchCode & "/" & "POD" & "/" & Today.Date & "/" & lPurchaseId
            Else
                Exit Sub
            End If
            goPurchase.Close()

            ' The GRN, its order, the logs, the cost prices and the stock are saved together or not at all.
            Conn.BeginTrans()
            ' Lets the Catch block roll back only when BeginTrans has actually run, so failures
            ' during the earlier id lookups do not call RollbackTrans.
            inTrans = True

            ' bIsFullRec is never changed after this line, so the status written below is always
            ' "Full Order Received".
            bIsFullRec = True
            ' The supplier code is the text before the first hyphen in the combo entry, for
            ' example "S01" from "S01-North".
            Dim sSuppCode As Object = Split(Me.cmbSupplierList.Text, "-")

            ' The dynamic, optimistic cursor over a single row only provides an updatable
            ' recordset for AddNew; the existing row is left untouched.
            goGrn.Open("Select Top 1 * from Grn_Mst", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            goGrn.AddNew()
            goGrn.Fields("Grn_Id").Value = lAmendedGrnDtlId
            goGrn.Fields("Grn_No").Value = sGrnMstNo
            goGrn.Fields("Grn_Date").Value = Date.Now
            goGrn.Fields("Status").Value = IIf(bIsFullRec = False, "Partial Order Received", "Full Order Received")
            goGrn.Fields("Supplier_Code").Value = sSuppCode(0)
            goGrn.Fields("Branch_Code").Value = sBranchCode
            goGrn.Fields("Order_Received_By").Value = gUserID

            '//Audit Fields
            goGrn.Fields("CreatedBy").Value = gUserID
            goGrn.Fields("CreatedDateTime").Value = Date.Now
            goGrn.Fields("ModifiedBy").Value = gUserID
            goGrn.Fields("ModifiedDateTime").Value = Date.Now
            '//Audit Fields

            goGrn.Fields("Pur_order_Code").Value = sPurOrderCd

            goGrn.Fields("GoodsReceiptNotes").Value = Me.txtNotes.Text
            goGrn.Fields("SupplierInvRef").Value = getStringValue(txtSupplierInvRef.Text, True)

            goGrn.Update()
            goGrn.Close()


            sqlString = ""
            ' The generated purchase order is inserted already closed as fully received. Its
            ' totals are parsed from the total labels with CDec, so non-numeric label text raises
            ' an error and rolls back the transaction.
            sqlString += "Insert Into Purchase_Orders(PURCHASE_ID,PUR_ORDER_CODE, ORDER_DATE, DELIVERY_DATE, NOTES, SUPPLIER_CODE, IS_DELETED, STATUS, FINISH_FLAG,BRANCHCODE,CREATEDBY,CREATEDDATETIME,MODIFIEDBY,MODIFIEDDATETIME,TotalEx_VAT,Total_VAT,TotalInc_VAT,Supp_InvoiceRef,Br_Code) Values ( "
            sqlString += lPurchaseId & ",'" & sPurOrderCd & "','" & FormatDateAlongTime(Date.Now) & "','" & FormatDateAlongTime(Date.Now) & "','" & FixQuotes(Me.txtNotes.Text) & "','" & FixQuotes(sSuppCode(0)) & "','N','Full Order Received','N','" & sBranchCode & "','" & gUserID & "',Getdate(),'" & gUserID & "',Getdate()," & CDec(lblOrderValue.Text) & "," & CDec(lblVATTotal.Text) & "," & CDec(lblTotalIncVAT.Text) & ",'" & FixQuotes(txtSupplierInvRef.Text) & "','" & sBranchCode & "')"
            Conn.Execute(sqlString)

            ' The unit id for 'EACH' is stored as UOP_ID on every detail row. It falls back to 0
            ' when that unit is missing.
            goLkpTbl = FetchRs("Select Unit_Id from unit_Of_Measure where Unit_Name='EACH'")
            iUOMId = 0

            If goLkpTbl.EOF = False Then
                iUOMId = goLkpTbl(0).Value
            Else
                iUOMId = 0
            End If
            goLkpTbl.Close()


            goGrn.Open("Select Top 1  * from Grn_Dtl", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' The upper bound is read once when the loop starts. Data rows run from 1 to
            ' Rows.Count-1, skipping the header row 0.
            Dim iProdCnt As Integer = Me.grdDeliveryNote.Rows.Count - 1
            For iProdCnt = 1 To iProdCnt

                ' Only rows whose received quantity (column 10) is positive produce a Grn_Dtl, log
                ' and order detail row. Later loops depend on this same filter.
                If grdDeliveryNote(iProdCnt, 10) > 0 Then
                    goGrn.AddNew()
                    goGrn.Fields("GrnMst_No").Value = sGrnMstNo
                    goGrn.Fields("CentralProductCode").Value = grdDeliveryNote(iProdCnt, 2)
                    goGrn.Fields("Supplier_Product_Code").Value = grdDeliveryNote(iProdCnt, 4)
                    goGrn.Fields("ReceivedQty").Value = CDec(grdDeliveryNote(iProdCnt, 10))
                    ' There is no order, so the ordered quantity is recorded as equal to the
                    ' received quantity.
                    goGrn.Fields("OrderedQty").Value = CDec(grdDeliveryNote(iProdCnt, 10))

                    '- ---ADD FOR UPDATING PURCHASE ORDEER DETAIL LOGS
                    goGrn.Update()

                    Dim strAddLogs As String = ""
                    strAddLogs = ""
                    ' The log procedure receives the GRN number, column 23, the supplier product
                    ' code, the product code, the received quantity, the unit cost (column 9) and
                    ' the user.
                    strAddLogs += "AddModifyGrnLogs '" & sGrnMstNo & "','" & FixQuotes(grdDeliveryNote(iProdCnt, 23)) & "','" & FixQuotes(grdDeliveryNote(iProdCnt, 4)) & "','" & FixQuotes(grdDeliveryNote(iProdCnt, 2)) & "'," & CDec(grdDeliveryNote(iProdCnt, 10)) & "," & CDec(grdDeliveryNote(iProdCnt, 9)) & ",'" & gUserID & "'"
                    Conn.Execute(strAddLogs)

                    strAddLogs = ""
                    strAddLogs += "Insert Into Purchase_Order_Details(PUR_ORDER_CODE,CentralProductCode,SUPP_PROD_CODE,NOTES,COST_PER_UOP,QTY_IN_UOP,TOTAL_COST,QTY_RECEIVED,UOP_ID,QTY_IN_UOS,Vat_Percentage,OrderedDate_Cost_Per_UOP,Total_Cost_IncVAT,ModifiedDate,StockUpdatedAt) Values ("
                    strAddLogs += "'" & sPurOrderCd & "','" & FixQuotes(grdDeliveryNote(iProdCnt, 2)) & "','" & FixQuotes(grdDeliveryNote(iProdCnt, 4)) & "','',"
                    ' QTY_IN_UOS is the received quantity times the pack size in column 28; for
                    ' example, 2 × 12 gives 24. Total_Cost_IncVAT adds the VAT percentage from
                    ' column 27 to the line cost in column 24; for example, 100 at 20 gives
                    ' 120.00.
                    strAddLogs += "" & CDec(grdDeliveryNote(iProdCnt, 9)) & "," & CDec(grdDeliveryNote(iProdCnt, 10)) & "," & CDec(grdDeliveryNote(iProdCnt, 24)) & "," & CDec(grdDeliveryNote(iProdCnt, 10)) & "," & iUOMId & "," & grdDeliveryNote(iProdCnt, 10) * grdDeliveryNote(iProdCnt, 28) & "," & CDec(grdDeliveryNote(iProdCnt, 27)) & "," & CDec(grdDeliveryNote(iProdCnt, 9)) & "," & FormatNumber((grdDeliveryNote(iProdCnt, 24) * (1 + (grdDeliveryNote(iProdCnt, 27) / 100))), 2) & ",Getdate(),Getdate())"
                    Conn.Execute(strAddLogs)


                    ''----When Cost Price Updated at the time of GRN is Yes to Update cost price in Product Master and Product_Supplier_Barcodes
                    If UpdateCostPriceattimeofGRN = "Yes" Then
                        Dim dtByCostPerPriceList As Recordset
                        Dim strcst_pr_suppbarcodes As String = ""
                        Dim dblProductMasterCostPrice As Decimal
                        ' Rereads the detail row just inserted, so the cost and quantities come
                        ' back as stored by the database.
                        dtByCostPerPriceList = FetchRs("Select * FROM Purchase_Order_Details where PUR_ORDER_CODE='" & sPurOrderCd & "' and CentralProductCode='" & getStringValue(grdDeliveryNote(iProdCnt, 2), True) & "'")
                        If dtByCostPerPriceList.EOF = False Then
                            If getDecimalValue(dtByCostPerPriceList.Fields("COST_PER_UOP").Value) > 0 Then
                                If strcst_pr_suppbarcodes = "" Then
                                    ' Unit_Of_Sale_Equivalent is QTY_IN_UOS divided by QTY_IN_UOP;
                                    ' for example, 24 / 2 gives 12 sale units per purchase unit.
                                    strcst_pr_suppbarcodes = " Purchase_Price=" & getDecimalValue(dtByCostPerPriceList.Fields("COST_PER_UOP").Value) & ",Unit_Of_Sale_Equivalent=" & getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOS").Value) / getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOP").Value) & ""
                                Else
                                    strcst_pr_suppbarcodes = strcst_pr_suppbarcodes & ",Purchase_Price=" & getDecimalValue(dtByCostPerPriceList.Fields("COST_PER_UOP").Value) & ",Unit_Of_Sale_Equivalent=" & getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOS").Value) / getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOP").Value) & ""
                                End If
                            End If
                            If strcst_pr_suppbarcodes <> "" Then
                                Conn.Execute("Update Product_Supplier_BarCodes SET ModifiedDateTime=getdate()," & strcst_pr_suppbarcodes & " where CentralProductCode='" & FixQuotes(grdDeliveryNote(iProdCnt, 2)) & "' and Supplier_Code='" & FixQuotes(sSuppCode(0)) & "'")
                            End If

                            ' The master cost is the cost per purchase unit divided by that
                            ' equivalent, rounded to 2 places; for example, 12 / 12 gives 1.00. It
                            ' is written only when both values are positive.
                            If getDecimalValue(dtByCostPerPriceList.Fields("COST_PER_UOP").Value) > 0 And getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOS").Value) / getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOP").Value) > 0 Then
                                dblProductMasterCostPrice = FormatNumber(getDecimalValue(dtByCostPerPriceList.Fields("COST_PER_UOP").Value) / (getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOS").Value) / getDecimalValue(dtByCostPerPriceList.Fields("QTY_IN_UOP").Value)), 2)
                                Conn.Execute("Update Product_Master SET ModifiedDateTime=getdate(),Cost_Price=" & dblProductMasterCostPrice & " where Central_Product_Code='" & FixQuotes(grdDeliveryNote(iProdCnt, 2)) & "'")
                            End If
                        End If
                        dtByCostPerPriceList.Close()

                    End If
                End If

            Next

            goGrn.Close()

            ' Ordering by Grn_DtlId returns the new detail ids in insertion order. That order
            ' matches the grid rows with a positive quantity, so the loop below can copy each id
            ' into column 0 of its row.
            goGrn = FetchRs("Select Grn_DtlId from Grn_Dtl where GrnMst_No='" & sGrnMstNo & "' order by Grn_DtlId")
            iProdCnt = 1

            If goGrn.EOF = False Then
                Do While goGrn.EOF = False
                    ' Rows with no positive quantity received no detail row. They keep their
                    ' column 0 value, and the recordset does not advance for them.
                    If grdDeliveryNote(iProdCnt, 10) > 0 Then
                        Me.grdDeliveryNote(iProdCnt, 0) = goGrn(0).Value
                        goGrn.MoveNext()
                    End If
                    iProdCnt = iProdCnt + 1
                Loop
            End If
            goGrn.Close()

            Dim sqlStr As String
            Dim OOB2 As Decimal
            Dim sDoDetUpt As String
            Dim DtlId2 As Integer
            Dim lExpiryDate2 As Date
            Dim sBarCheck2 As String
            Dim bCost_Price2 As Decimal, bSellingPrice2 As Decimal
            Dim bVat_Percentage2 As Decimal

            rsAddStockReq.Open("Select Top 1 * from Stock_Transactions", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


            For i = 1 To Me.grdDeliveryNote.Rows.Count - 1

                'Add updation of Batch Information
                sBarCheck2 = "N"
                OOB2 = 0
                ' Stock is booked only for rows that carry location text in column 16 or 20, or
                ' have column 22 set.
                If Len(Me.grdDeliveryNote(i, 16)) > 0 Or Len(Me.grdDeliveryNote(i, 20)) > 0 Or Me.grdDeliveryNote(i, 22) = True Then

                    If Me.lblMultiBranchingOrder.Text = "True" Then
                        ' Multi-branch orders read their location list from column 20, others from
                        ' column 16. Entries are separated by "~~", and each entry's parts by
                        ' "¬¬".
                        myUnitArray = Split(CStr(grdDeliveryNote(i, 20)), "~~")
                    Else
                        myUnitArray = Split(CStr(grdDeliveryNote(i, 16)), "~~")
                    End If


                    OOB2 = 0
                    ' Rows with no positive received quantity are skipped, matching the filter
                    ' used when the detail rows were saved.
                    If CDec(getDecimalValue(grdDeliveryNote(i, 10))) > 0 Then
                        For i2 = 0 To UBound(myUnitArray)
                            myUnitDetails = Split(myUnitArray(i2), "¬¬")

                            ' In multi-branch mode, only entries with an empty first part are
                            ' processed, and their location is the second part. In single-branch
                            ' mode, part 0 is the location and part 1 the quantity. The stock
                            ' writes further down run only in single-branch mode.
                            If (Me.lblMultiBranchingOrder.Text = "True" And Len(myUnitDetails(0)) = 0) Or (Me.lblMultiBranchingOrder.Text = "False") Then
                                If Me.lblMultiBranchingOrder.Text = "True" Then
                                    goGrn = FetchRs("Select CentralProductCode,Expiry_Date,Quantity from Product_StockList where CentralProductCode='" & FixQuotes(grdDeliveryNote(i, 2)) & "' and Location_Code='" & FixQuotes(myUnitDetails(1)) & "'")
                                Else
                                    goGrn = FetchRs("Select CentralProductCode,Expiry_Date,Quantity from Product_StockList where CentralProductCode='" & FixQuotes(grdDeliveryNote(i, 2)) & "' and Location_Code='" & FixQuotes(myUnitDetails(0)) & "'")
                                End If

                                ' 01/01/1900 is the expiry written when the row does not track
                                ' expiry (column 18 false).
                                lExpiryDate2 = CDate("01/01/1900")

                                If goGrn.EOF = False Then
                                    ' "T" marks that a stock row already exists for this product
                                    ' and location. This choice decides between update and insert
                                    ' below, and is also passed to the stored procedure.
                                    sBarCheck2 = "T"
                                    If grdDeliveryNote(i, 18) = True Then

                                        '' If ExpirayDate Updated, Than First Update the quanuty which it have Older Expiry Date
                                        If goGrn.Fields("Quantity").Value < grdDeliveryNote(i, 10) Then
                                            ' Existing stock smaller than the received quantity
                                            ' takes the new expiry from column 19. Otherwise the
                                            ' older stored expiry is kept; for example, 5 in stock
                                            ' and 10 received uses the new date.
                                            lExpiryDate2 = grdDeliveryNote(i, 19)
                                        Else
                                            lExpiryDate2 = goGrn.Fields("Expiry_Date").Value
                                        End If

                                    End If
                                Else
                                    If grdDeliveryNote(i, 18) = True Then
                                        lExpiryDate2 = grdDeliveryNote(i, 19)
                                    End If
                                    ' No stock row exists yet, so one is inserted below, with the
                                    ' column 19 expiry when expiry is tracked.
                                    sBarCheck2 = "N"
                                End If


                                goGrn.Close()
                                ' Column 0 holds the Grn_Dtl id copied in by the earlier loop; an
                                ' empty cell is sent as 0.
                                If Len(grdDeliveryNote(i, 0)) = 0 Then
                                    DtlId2 = 0
                                Else
                                    DtlId2 = grdDeliveryNote(i, 0)
                                End If

                                If Me.lblMultiBranchingOrder.Text = "False" Then

                                    If sBarCheck2 = "T" Then
                                        ' The stock change is the entry quantity times the pack
                                        ' size in column 28; for example, 3 × 12 adds 36.
                                        Conn.Execute("Update Product_StockList set Quantity=Quantity+" & myUnitDetails(1) * grdDeliveryNote(i, 28) & ",Expiry_Date='" & FormatDate(lExpiryDate2) & "' where Location_Code='" & FixQuotes(myUnitDetails(0)) & "' and CentralProductCode='" & FixQuotes(grdDeliveryNote(i, 2)) & "'")
                                    Else
                                        Conn.Execute("insert into Product_StockList (CentralProductCode,Quantity,ModifiedBy,ModifiedDateTime,Location_Code,br_code,Expiry_Date) values ('" & FixQuotes(grdDeliveryNote(i, 2)) & "'," & myUnitDetails(1) * grdDeliveryNote(i, 28) & ",'" & gUserID & "',getdate(),'" & FixQuotes(myUnitDetails(0)) & "','" & FixQuotes(sBranchCode) & "','" & FormatDate(lExpiryDate2) & "')")
                                    End If

                                    ' The selling price is the first active price-list row the
                                    ' server returns for this product whose Number_Of_Items is no
                                    ' more than the entry quantity. With no such row the subquery
                                    ' yields NULL, which becomes 0 below.
                                    rsPrice = FetchRs("Select Cost_Price,Vat_Percentage,(Select Top 1 Price from Product_Qty_PriceList where Is_Deleted='N' and Product_Qty_PriceList.CentralProductCode=Product_Master.Central_Product_Code and Number_Of_Items<=" & CDec(myUnitDetails(1)) & ") as SellingPrice from   Product_Master where Central_Product_Code='" & FixQuotes(grdDeliveryNote(i, 2)) & "'")
                                    bCost_Price2 = 0
                                    bSellingPrice2 = 0
                                    bVat_Percentage2 = 0
                                    If rsPrice.EOF = False Then
                                        bCost_Price2 = rsPrice.Fields("Cost_Price").Value
                                        If Not IsDBNull(rsPrice.Fields("SellingPrice").Value) Then
                                            bSellingPrice2 = rsPrice.Fields("SellingPrice").Value
                                        End If
                                        bVat_Percentage2 = rsPrice.Fields("Vat_Percentage").Value
                                    End If
                                    rsPrice.Close()

                                    ' The procedure receives the detail id, product code, OOB2
                                    ' (still 0 here), received quantity, order list text, GRN
                                    ' number, location, stock quantity in sale units, the
                                    ' existence flag, user, branch and the three prices.
                                    sqlStr = "Sp_GrnConfirmation_DeliveryNote " & DtlId2 & ",'" & FixQuotes(grdDeliveryNote(i, 2)) & "'" & "," & OOB2 & "," & CDec(grdDeliveryNote(i, 10)) & ",'" & FixQuotes(cmbPurchaseOrderList.Text) & "','" & sGrnMstNo & "','" & FixQuotes(myUnitDetails(0)) & "'," & myUnitDetails(1) * grdDeliveryNote(i, 28) & ",'" & sBarCheck2 & "','" & gUserID & "','" & sBranchCode & "'," & bCost_Price2 & "," & bSellingPrice2 & "," & bVat_Percentage2 & ""
                                    Conn.Execute(sqlStr)

                                End If

                            End If


                        Next
                    End If
                End If
            Next


            rsAddStockReq.Close()
            ' Commits everything from the GRN header to the last stock movement in one step.
            Conn.CommitTrans()
            inTrans = False

            MsgBox("GRN Process Successfully Done", MsgBoxStyle.Information, AppTitle)
            ' The form closes only after a successful commit; on failure it stays open with its
            ' data for another attempt.
            Me.Close()
        Catch ex As Exception
            ' Open recordsets are closed before the rollback, so no cursor is still open on the
            ' connection when RollbackTrans runs.
            If rsAddStockReq.State = ObjectStateEnum.adStateOpen Then rsAddStockReq.Close()
            If rsPrice IsNot Nothing AndAlso rsPrice.State = ObjectStateEnum.adStateOpen Then rsPrice.Close()
            If goGrn IsNot Nothing AndAlso goGrn.State = ObjectStateEnum.adStateOpen Then goGrn.Close()
            If inTrans Then Conn.RollbackTrans()
            ' Err.Description holds the message of the exception just caught and is shown as an
            ' information box.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub


End Class
