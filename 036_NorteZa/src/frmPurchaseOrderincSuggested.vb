' Saves a purchase order entered on the form: AddRecord validates the input, writes one header row
' to Purchase_Orders and then one Purchase_Order_Details row per filled grid row, linking them by
' a shared order code. The two private fields steer the flow. BranchPurchaseFromHeadOffice decides
' whether product back-order quantities are raised or Update_BranchPurchaseOrders is called
' instead. HOBranchCode prefixes the code Add_HO_BranchOrder builds for a Br_Purchase_Orders row.
' Errors are shown in message boxes rather than passed to callers.
Partial Public Class frmPurchaseOrderincSuggested
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the header gets BranchPurchase_FromHO = 1, back-order quantities are left
    ''' unchanged, and Update_BranchPurchaseOrders runs after the details are saved.
    ''' </summary>
    Private BranchPurchaseFromHeadOffice As Boolean
    ''' <summary>
    ''' Used by Add_HO_BranchOrder as both the order-code prefix and the BRANCHCODE value.
    ''' </summary>
    Private HOBranchCode As String

    Private Sub AddRecord()
        Try

            If ValidateForm() = False Then Exit Sub
            ' The form is disabled during the save so the order cannot be submitted twice; the
            ' success path and the outer Catch turn it back on.
            Me.Enabled = False

            Dim strSQL As String
            Dim i As Integer
            Dim ArrSupCode As Object

            ' The supplier list text is split on "-" and element 0 is used as the supplier code,
            ' e.g. "S001-X" gives "S001".
            ArrSupCode = Split(cmbSupplierList.Text, "-")


            Dim BranchCode As String
            Dim Rs As ADODB.Recordset
            Dim PurchaseID As Decimal
            Dim PurchaseCode As String

            Rs = New ADODB.Recordset
            ' Only the first row of Branch_Information is used.
            Rs = FetchRs("Select Br_code from Branch_Information")
            If Not Rs.EOF Then
                BranchCode = Rs("Br_Code").Value
            Else
                MsgBox("Please specify the Branch Details", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)

                Exit Sub
            End If
            Rs.Close()

            ' Next ID is the highest existing ID plus one, or 1 when the table is empty, because
            ' max returns NULL there. The code is BranchCode/POD/date/ID, e.g. branch "B1" and ID
            ' 15 give "B1/POD/<today>/15", with the date in the current culture's short format.
            Rs = FetchRs("Select isNull(max(PURCHASE_ID)+1,1) from Purchase_Orders")
            If Not Rs.EOF Then
                PurchaseID = Rs(0).Value
                PurchaseCode = BranchCode & "/POD/" & Today.Date & "/" & PurchaseID
            Else
                Exit Sub
            End If

            Rs.Close()

            ' Opened with an updatable cursor only so AddNew can insert; Top 1 keeps the fetch
            ' small.
            Rs.Open("Select Top 1 * from Purchase_Orders", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Rs.AddNew()

            Rs("PURCHASE_ID").Value = PurchaseID
            Rs("PUR_ORDER_CODE").Value = PurchaseCode
            Rs("ORDER_DATE").Value = Now()
            Rs("NOTES").Value = Me.txtNotes.Text
            Rs("SUPPLIER_CODE").Value = ArrSupCode(0)
            Rs("STATUS").Value = "Order Placed"
            Rs("BRANCHCODE").Value = BranchCode

            Rs("Delivery_Date").Value = Me.dtpDeliveryDate.Value

            Rs("CREATEDBY").Value = gUserID
            Rs("CREATEDDateTime").Value = Now()
            Rs("ModifiedBy").Value = gUserID
            Rs("ModifiedDateTime").Value = Now()

            If BranchPurchaseFromHeadOffice = True Then
                Rs("BranchPurchase_FromHO").Value = 1
            Else
                Rs("BranchPurchase_FromHO").Value = 0

            End If


            ' Totals are read from the labels, so each must hold text CDec can parse or the save
            ' drops into the Catch.
            Rs("TotalEx_VAT").Value = CDec(lblOrderValue.Text)
            Rs("Total_VAT").Value = CDec(lblVATTotal.Text)
            Rs("TotalInc_VAT").Value = CDec(lblTotalIncVAT.Text)

            Rs.Update()
            Rs.Close()
            Dim RsOrderDetails As New ADODB.Recordset

            ' Details go through the same Rs object reopened on the details table; RsOrderDetails
            ' is used only for unit lookups.
            Rs.Open("Select Top 1 * from Purchase_Order_Details", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Dim UnitId As Long
            ' Grid row 0 is the header, so data starts at 1; rows with an empty product code in
            ' column 2 are skipped.
            For i = 1 To grdPurchaseOrderList.Rows.Count - 1
                If Len(grdPurchaseOrderList.Item(i, 2)) > 0 Then
                    ' The unit name in column 7 is mapped to Unit_Id, which falls back to 0 when
                    ' no unit matches.
                    RsOrderDetails = FetchRs("Select Unit_Id from unit_Of_Measure where Unit_Name='" & FixQuotes(grdPurchaseOrderList.Item(i, 7)) & "'")
                    UnitId = 0
                    If Not RsOrderDetails.EOF Then
                        UnitId = RsOrderDetails(0).Value
                    Else
                        UnitId = 0
                    End If
                    RsOrderDetails.Close()


                    Rs.AddNew()
                    Rs("PUR_ORDER_CODE").Value = PurchaseCode
                    Rs("CentralProductCode").Value = Me.grdPurchaseOrderList.Item(i, 2)
                    Rs("SUPP_PROD_CODE").Value = Me.grdPurchaseOrderList.Item(i, 4)
                    Rs("Notes").Value = Me.grdPurchaseOrderList.Item(i, 6)

                    ' Costs are passed as text rounded to three decimals, e.g. 2.34567 becomes
                    ' "2.346".
                    Rs("COST_PER_UOP").Value = Format(Me.grdPurchaseOrderList.Item(i, 8), "0.000")
                    Rs("OrderedDate_Cost_Per_UOP").Value = Format(Me.grdPurchaseOrderList.Item(i, 8), "0.000")
                    Rs("QTY_IN_UOP").Value = CDec(Me.grdPurchaseOrderList.Item(i, 9))
                    Rs("TOTAL_COST").Value = Format(Me.grdPurchaseOrderList.Item(i, 10), "0.000")

                    Rs("Vat_Percentage").Value = Format(Me.grdPurchaseOrderList.Item(i, 11), "0.00")
                    Rs("Total_Cost_IncVAT").Value = Format(Me.grdPurchaseOrderList.Item(i, 12), "0.00")

                    Rs("UOP_ID").Value = CDec(UnitId)

                    Rs("QTY_IN_UOS").Value = CDec(Me.grdPurchaseOrderList.Item(i, 13))
                    Rs.Update()

                    If BranchPurchaseFromHeadOffice = False Then

                        ' The column 13 quantity is added to back-order stock; InvariantCulture
                        ' keeps a dot as the decimal separator in the SQL, so 2,5 under a comma
                        ' locale still becomes 2.5.
                        Conn.Execute("Update Product_Master set BackOrder_Qty=BackOrder_Qty+" & CDec(Me.grdPurchaseOrderList.Item(i, 13)).ToString(System.Globalization.CultureInfo.InvariantCulture) & " where Central_Product_Code='" & _
                                     FixQuotes(Me.grdPurchaseOrderList.Item(i, 2)) & "'")
                    End If
                End If
            Next

            Rs.Close()

            If BranchPurchaseFromHeadOffice = True Then

                Update_BranchPurchaseOrders(PurchaseCode, ArrSupCode(0))

            End If


            Me.Enabled = True
            ' For supplier code "BestWy" with HasBestOne set, a batch file in the application
            ' folder is started hidden; a start failure is ignored so the order still completes.
            If HasBestOne = True Then

                If ArrSupCode(0) = "BestWy" Then
                    Try
                        Dim runGenXMLPDA As System.Diagnostics.ProcessStartInfo
                        runGenXMLPDA = New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\InvokeBestOne.bat")
                        runGenXMLPDA.WindowStyle = ProcessWindowStyle.Hidden
                        Dim myProcessPDA As System.Diagnostics.Process
                        myProcessPDA = System.Diagnostics.Process.Start(runGenXMLPDA)
                    Catch
                    End Try
                End If
            End If

            MsgBox("Purchase Order Successfully Processed", MsgBoxStyle.Information, AppTitle)

            ' Errors in this queue check are swallowed so the form still closes after a successful
            ' save.
            Try
                Dim dtqueuecount As DataTable
                dtqueuecount = LoadDataTable("Select count(*) from POQueue where isNull(Deleted,0)=0")
                ' The user is asked only when undeleted POQueue rows exist, meaning Deleted is
                ' null or 0.
                If dtqueuecount.Rows(0)(0) > 0 Then
                    If MsgBox("Do you want to delete rows from POQueue", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
                        cmdDeletequeuefromPDA_Click(Me, Nothing)
                    End If
                End If
                dtqueuecount.Dispose()
            Catch

            End Try


            Me.Close()

        Catch
            ' Rows already written before the error are not rolled back here.
            Me.Enabled = True

            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub Update_BranchPurchaseOrders(ByVal HOPurchaseOrderCode As String, ByVal SupplierCode As String)
        Try


        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one Br_Purchase_Orders header for HOBranchCode and returns its code. If an error
    ''' occurs before the code is built, Nothing is returned.
    ''' </summary>
    Private Function Add_HO_BranchOrder(ByVal SupplierCode As String) As String
        Try
            Dim rsBrPurchase As New ADODB.Recordset

            rsBrPurchase.Open("Select * from Br_Purchase_Orders", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Dim PurchaseID As Decimal


            ' The ID comes from GetMaxID, and the code follows the main order's format with
            ' HOBranchCode as the prefix.
            PurchaseID = GetMaxID("Br_Purchase_Orders")
            Add_HO_BranchOrder = HOBranchCode & "/POD/" & Today.Date & "/" & PurchaseID

            rsBrPurchase.AddNew()

            rsBrPurchase("Br_PURCHASE_ID").Value = PurchaseID
            rsBrPurchase("Branch_PUR_ORDER_CODE").Value = Add_HO_BranchOrder
            rsBrPurchase("ORDER_DATE").Value = Now()
            rsBrPurchase("NOTES").Value = Me.txtNotes.Text
            rsBrPurchase("SUPPLIER_CODE").Value = SupplierCode
            rsBrPurchase("STATUS").Value = "Order Placed"
            rsBrPurchase("BRANCHCODE").Value = HOBranchCode
            ' Delivery date is set to today rather than taken from the date picker.
            rsBrPurchase("Delivery_Date").Value = Today.Date
            rsBrPurchase("CREATEDBY").Value = gUserID
            rsBrPurchase("CREATEDDateTime").Value = Now()
            rsBrPurchase("ModifiedBy").Value = gUserID
            rsBrPurchase("ModifiedDateTime").Value = Now()

            rsBrPurchase.Update()
            rsBrPurchase.Close()


        Catch ex As Exception
            MsgBox("Error in Creating the new Purchase Order for Branch", MsgBoxStyle.Information, AppTitle)
        End Try

    End Function
End Class
