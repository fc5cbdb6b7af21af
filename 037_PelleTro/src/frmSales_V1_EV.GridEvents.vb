Imports System.Data.SqlClient
Imports ADODB

Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

#Region " Grid Events "
    Private Sub grdSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSales.Click
        Try
            If grdSales.Rows.Count = 1 Then
                txtProductCode.Focus()
                Exit Sub
            End If
            Dim RowNumnum As Integer = grdSales.Row
            Dim ColumnNum As Integer = grdSales.Col
            DisplayImage(RowNumnum)
            If ColumnNum = 6 Then
                If HasPriceOverride Then
                    If gSalesModule_Discount Then
                        Dim OldPrice As Decimal
                        OldPrice = getDecimalValue(grdSales(grdSales.Row, 6))
                        Using x2 As New frmNumPad
                        x2.DisplayDiscountType = False
                        x2.CallingForm = "Enter the Price"
                        x2.ShowDialog()
                        If x2.ClickedClose Then
                            txtProductCode.Focus()
                            Exit Sub
                        Else
                            If DisableCashRegister = False Then
                                grdSales(grdSales.Row, 6) = FormatNumber(x2.EnteredDiscount / 100, 2)
                            Else
                                grdSales(grdSales.Row, 6) = x2.EnteredDiscount
                            End If
                        End If
                        If OldPrice <> getDecimalValue(grdSales(grdSales.Row, 6)) Then
                            grdSales(grdSales.Row, 18) = 1
                            grdSales(grdSales.Row, 20) = OldPrice
                        End If
                        RefreshGrid()
                        FillTotals(False)
                        LineDisplay(grdSales.Row)
                        txtProductCode.Focus()
                        End Using
                    End If
                End If
            End If
            If ColumnNum = 8 Or ColumnNum = 5 Then
                If ColumnNum = 5 Then

                    If getDecimalValue(grdSales(grdSales.Row, 19)) > 0 Then
                        txtProductCode.Focus()
                        Exit Sub
                    End If
                    If IsAService(grdSales.Row) = True Then
                        Exit Sub
                    Else
                        Dim OldQty As Decimal = grdSales(grdSales.Row, 5)
                        Using x2 As New frmNumPad
                        x2.DisplayDiscountType = False
                        x2.CallingForm = "Quantity of the Product"
                        x2.ShowDialog()
                        If ColumnNum = 5 Then
                            If x2.ClickedClose Then
                                txtProductCode.Focus()
                                Exit Sub
                            ElseIf x2.EnteredDiscount = 0 Then
                                txtProductCode.Focus()
                                Exit Sub
                            Else

                                If DisplaysupplierNumberofitems Then
                                    Dim dtable9 As DataTable = LoadDataTable("Select NumberOfItems from Product_supplier_Barcodes where centralproductcode='" & FixQuotes(grdSales(RowNumnum, 0)) & "' and isNull(NumberOfItems,0)>1 order by NumberOfItems")

                                    If dtable9.Rows.Count > 0 Then

                                        Dim frm As New frmNumberofitems
                                        frm.dtProducts = dtable9
                                        frm.ShowDialog()
                                        grdSales(RowNumnum, ColumnNum) = x2.EnteredDiscount * frm.selectedqty
                                        Quantity = x2.EnteredDiscount * frm.selectedqty
                                        frm.Dispose()


                                    Else
                                        grdSales(RowNumnum, ColumnNum) = x2.EnteredDiscount
                                        Quantity = x2.EnteredDiscount
                                    End If

                                    dtable9.Dispose()
                                Else
                                    grdSales(RowNumnum, ColumnNum) = x2.EnteredDiscount
                                    Quantity = x2.EnteredDiscount
                                End If

                            End If
                            RowNum = RowNumnum
                            If grdSales(RowNumnum, 0) <> "9999" And grdSales(RowNumnum, 0) <> "0000" And grdSales(RowNumnum, 0) <> "1111" And grdSales(RowNumnum, 0) <> "22222222" And grdSales(RowNumnum, 0) <> "33333333" And grdSales(RowNumnum, 18) <> True And grdSales(RowNumnum, 21) <> True Then

                                Try

                                    Dim sc As New SqlClient.SqlCommand("getProductUnitPrice", conn_sql)
                                    sc.CommandType = CommandType.StoredProcedure
                                    sc.CommandTimeout = 60

                                    'insert parameters
                                    sc.Parameters.Add(New SqlParameter("@CentralProductCode", SqlDbType.VarChar, 50)).Value = grdSales(RowNumnum, 0)
                                    sc.Parameters.Add(New SqlParameter("@Quantity", SqlDbType.Int)).Value = Math.Floor(grdSales(RowNumnum, ColumnNum))
                                    sc.Parameters.Add(New SqlParameter("@PreviousTot", SqlDbType.Money)).Value = 0
                                    sc.Parameters.Add(New SqlParameter("@TotP", SqlDbType.VarChar, 50)).Direction = ParameterDirection.Output
                                    sc.Parameters.Add(New SqlParameter("@Err", SqlDbType.VarChar, 25)).Direction = ParameterDirection.Output

                                    Dim i As Integer = 0
                                    i = sc.ExecuteNonQuery()
                                    Dim sTot As Object = sc.Parameters("@TotP").Value
                                    Dim Qty2 As Object = Math.Floor(grdSales(RowNumnum, ColumnNum))
                                    Dim UnitPri As Decimal = FormatNumber((sTot / Qty2), 4)
                                    Dim Er As String = getStringValue(sc.Parameters("@Err").Value, True)
                                    sc = Nothing
                                    str = "Select top 1 Central_Product_Code ,'' as SrNo,SupplierProductCode,Product_Description,UnitOfProduct,'' as qty," & UnitPri & " from ViewProductsSummaryQuery where  Central_Product_Code in ('" & FixQuotes(grdSales(RowNumnum, 0)) & "') "

                                Catch ex As Exception
                                    str = "Select top 1 Central_Product_Code ,'' as SrNo,SupplierProductCode,Product_Description,UnitOfProduct,'' as qty, (Select Price from Product_Qty_PriceList where CentralProductCode=Central_Product_Code and Number_Of_Items=(select max(Number_Of_Items) from Product_Qty_PriceList where CentralProductCode=Central_Product_Code and Number_Of_Items<=" & grdSales(RowNumnum, ColumnNum) & " and Is_Deleted='N') and Is_Deleted='N') from ViewProductsSummaryQuery where  Central_Product_Code in ('" & FixQuotes(grdSales(RowNumnum, 0)) & "') "
                                End Try
                            Else
                                str = "Select '" & FixQuotes(grdSales(RowNumnum, 0)) & "','','" & FixQuotes(grdSales(RowNumnum, 0)) & "','" & FixQuotes(grdSales(RowNumnum, 3)) & "','Each'," & Quantity & "," & grdSales(RowNumnum, 6) & ""
                            End If
                            If Not IsDBNull(grdSales(RowNumnum, 2)) Then
                                If Len(Trim(grdSales(RowNumnum, 2))) > 0 Then
                                    str = str
                                End If
                            End If
                            FillGridAddFromRow(str, grdSales.Row, grdSales, True, "")
                            CheckandApplyZeroRatedVAT(RowNumnum)
                            AddRow()
                            txtProductCode.Focus()
                        End If
                        End Using
                    End If
                Else
                    If ColumnNum = 8 Then

                        If gSalesModule_Discount Then

                            Using x2 As New frmNumPadWithDiscount

                            If grdSales(RowNumnum, 12) <> "" Then

                                x2.DiscountReason = grdSales(RowNumnum, 12)

                            End If
                            If (grdSales(RowNumnum, 8) <> "") Then
                                If InStr(grdSales(RowNumnum, 8), "V") Then
                                    x2.EnteredDiscount = Replace(grdSales(RowNumnum, 8), "V", "")
                                ElseIf InStr(grdSales(RowNumnum, 8), "%") Then
                                    x2.EnteredDiscount = Replace(grdSales(RowNumnum, 8), "%", "")
                                End If

                            End If

                            If Len(grdSales(RowNumnum, 7)) > 0 Then
                                x2.SalesUnitPrice = grdSales(RowNumnum, 9) / grdSales(RowNumnum, 5)
                            Else
                                x2.SalesUnitPrice = grdSales(RowNumnum, 6)
                            End If
                            x2.DisplayDiscountType = True
                            x2.CallingForm = "Discount Against Product"
                            x2.ShowDialog()
                            If x2.ClickedClose Then
                                txtProductCode.Focus()
                                Exit Sub
                            Else
                                If InStr(x2.DiscType, "£") > 0 Then
                                    grdSales(RowNumnum, ColumnNum) = "V " & x2.EnteredDiscount
                                    UpdateRowAfterDiscount(x2.EnteredDiscount, "V"c, grdSales.Row, grdSales.Col)
                                ElseIf InStr(x2.DiscType, "%") > 0 Then
                                    grdSales(RowNumnum, ColumnNum) = x2.EnteredDiscount & " %"
                                    UpdateRowAfterDiscount(x2.EnteredDiscount, "P"c, grdSales.Row, grdSales.Col)
                                End If


                            End If
                            grdSales(RowNumnum, 12) = x2.DiscountReason

                            LineDisplay(RowNumnum)
                            txtProductCode.Focus()
                            End Using
                        Else
                            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
                            Exit Sub

                        End If
                    End If
                End If
                grdSales.Col = 3
            End If
            txtProductCode.Focus()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try

    End Sub
    Private Sub CheckandApplyZeroRatedVAT(ByVal RowNum11 As Integer)
        If ZeroRatedVAT = True And (grdSales(RowNum11, 0) <> "9999" And grdSales(RowNum11, 0) <> "111111") And grdSales(RowNum11, 18) = 0 Then
            Dim dt1 As DataTable = LoadDataTable("Select Vat_Percentage from Product_master where central_product_code='" & FixQuotes(getStringValue(grdSales(RowNum11, 0), True)) & "'")
            If getDecimalValue(dt1.Rows(0)("Vat_Percentage")) > 0 Then
                If USE_STANDARDVAT_PRODUCTVAT = "Yes" Then
                    grdSales(RowNum11, 6) = FormatNumber(grdSales(RowNum11, 6) / (1 + (getDecimalValue(StandardVATPerc) / 100)), 2)
                Else
                    grdSales(RowNum11, 6) = FormatNumber(grdSales(RowNum11, 6) / (1 + (getDecimalValue(dt1.Rows(0)("Vat_Percentage")) / 100)), 2)
                End If
                grdSales(RowNum11, 18) = 1
            End If
            dt1.Dispose()
        End If
    End Sub
#End Region

    Private Sub UpdateGridForFreeProductPromotion(ByVal BuyingProducts As String, ByVal GettingProducts As String, ByVal BuyingQty As Long, ByVal gettingQty As Long, ByVal DiscPerc As Decimal, Optional ByVal promotionname As String = "")
        modSalesScreenSteps.UpdateGridForFreeProductPromotion(grdSales, BuyingProducts, GettingProducts, BuyingQty, gettingQty, DiscPerc, promotionname)
    End Sub

    Private Function IsAService(ByVal RowNum As Integer) As Boolean
        ' Any product code containing "SERVICE", in any case, counts as a service line.
        Return InStr(getStringValue(grdSales.Item(RowNum, 0), True), "SERVICE", CompareMethod.Text) > 0
    End Function

    Private Sub txtProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductCode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If Len(Trim(txtProductCode.Text)) = 0 Then
                OkMsg("Please enter the product to add")
                txtProductCode.Focus()
                Exit Sub
            End If
            CALLWEIGHINGCODE()
            txtProductCode.Text = Removenewline(Trim(txtProductCode.Text))
            Me.Cursor = Cursors.WaitCursor
            GetProductDetails()
            Me.Cursor = Cursors.Default
            txtProductCode.Text = ""
        End If
    End Sub

    Private Sub Callweighingbarcode()
        cmdWeightProduct_Click(Me, Nothing)
        txtProductCode.Focus()
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        onlyNumbers(txtQty, e, False, False)
        If Asc(e.KeyChar) = 13 Then
            If Len(Trim(txtProductCode.Text)) = 0 Then
                txtProductCode.Focus()
                Exit Sub
            End If
            GetProductDetails()
        End If
    End Sub

    Private Sub lblQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQty.Click
        cmdqty_Click(sender, e)
    End Sub

    Private Sub chkSalesRefund_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSalesRefund.CheckedChanged
        txtProductCode.Focus()
    End Sub

    Private Sub lblProductsNett_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductsNett.Enter
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Every resize forces the form back to maximised with no window buttons. KeyPreview lets the
    ''' function keys work while a text box has focus.
    ''' </summary>
    Private Sub frmSales_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.WindowState = FormWindowState.Maximized
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        Me.KeyPreview = True
    End Sub

    Private Sub frmSales_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    End Sub

    Private Sub grdSales_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdSales.Paint
    End Sub

    Private Sub pnl_Products2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl_Products2.Paint
    End Sub

    Private Sub pnl_SubCategory2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnl_SubCategory2.Paint
    End Sub

    Private Sub UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        lMaxLogId = modSalesScreenSteps.UpdateLogMaster(TaskDone, TableName, ColumnName, ColumnValue)
    End Sub

    Private Sub UpdateLogChanges()
        modSalesScreenSteps.UpdateLogChanges(lMaxLogId, AppointmentID, New String() {getDecimalValue(lblNettAmounttoPay.Text) + getDecimalValue(lblDeposit.Text), lblServicesNett.Text, lblProductsNett.Text})
    End Sub
End Class
