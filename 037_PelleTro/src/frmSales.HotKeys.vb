Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO.Ports
Imports System.ServiceModel
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Private Sub CheckForXforY(ByVal RowNum1 As Integer)
        If RowNum1 < 1 Then Exit Sub
        Dim TotalQty As Integer
        Dim X As Int16 = grdSales(RowNum1, 16) + grdSales(RowNum1, 17)
        Dim Y As Integer = grdSales(RowNum1, 17)
        Dim i As Integer
        Dim Promotion_id As Integer = grdSales(RowNum1, 15)
        Dim RowNumArray(0) As Object
        RowNumArray(0) = RowNum1
        TotalQty = grdSales(RowNum1, 5)
        Dim tmpcount As Integer = 1

        For i = 1 To grdSales.Rows.Count - 1
            If Promotion_id = grdSales(i, 15) And Not RowNum1 = i Then
                ReDim Preserve RowNumArray(tmpcount)
                RowNumArray(tmpcount) = i
                tmpcount += 1
                TotalQty = TotalQty + grdSales(i, 5)
            End If
        Next

        If TotalQty < X Then Exit Sub

        Y = Math.Floor(CDec(TotalQty / X)) * Y
        Dim dtprices As New DataTable
        dtprices.Columns.Add("Price", Type.GetType("System.Double"))
        dtprices.Columns.Add("RowNum", Type.GetType("System.Double"))

        For i = 0 To UBound(RowNumArray)
            Dim row As DataRow = dtprices.NewRow()
            grdSales(CInt(RowNumArray(i)), 9) = grdSales(CInt(RowNumArray(i)), 5) * grdSales(CInt(RowNumArray(i)), 6)
            grdSales(CInt(RowNumArray(i)), 7) = ""
            row("Price") = grdSales(CInt(RowNumArray(i)), 9) / grdSales(CInt(RowNumArray(i)), 5)
            row("RowNum") = RowNumArray(i)
            dtprices.Rows.Add(row)
            dtprices.AcceptChanges()
        Next

        Dim dtsorted As DataTable = SortData(dtprices, "Price")
        Dim tempvar As Integer = Y
        For j As Integer = 0 To dtsorted.Rows.Count - 1
            Dim tmpRownum As Integer = dtsorted.Rows(j)("RowNum")
            If tempvar > 0 Then
                If grdSales(tmpRownum, 5) > tempvar Then

                    Dim TotalPrice As Decimal = grdSales(tmpRownum, 6) * tempvar
                    grdSales(tmpRownum, 7) = "£" & TotalPrice & " @ Promotions Buy " & CStr(grdSales(tmpRownum, 16) + grdSales(tmpRownum, 17)) & " for " & CStr(grdSales(tmpRownum, 16))
                    UpdateRowAfterDiscount(0, "V"c, tmpRownum, 7)
                    tempvar = tempvar - grdSales(tmpRownum, 5)
                Else
                    Dim TotalPrice As Decimal = grdSales(tmpRownum, 6) * grdSales(tmpRownum, 5)
                    grdSales(tmpRownum, 7) = "£" & TotalPrice & " @ Promotions Buy " & CStr(grdSales(tmpRownum, 16) + grdSales(tmpRownum, 17)) & " for " & CStr(grdSales(tmpRownum, 16))
                    UpdateRowAfterDiscount(0, "V"c, tmpRownum, 7)
                    tempvar = tempvar - grdSales(tmpRownum, 5)
                End If
            End If
        Next

    End Sub

    Private Sub tmrPopUp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPopUp.Tick
        If PopUpMsgonScreen = False Then Exit Sub
        Noofsecsdisplayed = Noofsecsdisplayed + 1
        If Noofsecsdisplayed Mod 2 = 0 Then
            lblPopUpMessages.Visible = False
        Else
            lblPopUpMessages.Visible = True
        End If
        If Noofsecsdisplayed = Secs_toDisplayPopUp Then
            lblPopUpMessages.SendToBack()
            lblPopUpMessages.Visible = False
            Noofsecsdisplayed = 0
            tmrPopUp.Enabled = False
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim frm As New frmAlphaNumericPad
        frm.gEnteredText = txtProductCode.Text
        frm.ShowDialog()
        txtProductCode.Text = frm.gEnteredText
        If Len(txtProductCode.Text) > 0 Then
            Me.Cursor = Cursors.WaitCursor
            GetProductDetails()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Property ClickedHotKeyMenu() As String
        Get
            Return _ClickedHotKeyMenu
        End Get
        Set(ByVal value As String)
            _ClickedHotKeyMenu = value
        End Set
    End Property
#Region "Hotkeys"
    Private Sub MiscCtrl1_aButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles MiscCtrl1.aButtonClicked
        If CashDrawerStatusCall() Then
            txtProductCode.Text = ""
            txtProductCode.Focus()
            Exit Sub
        End If
        Dim miscRowNum As Integer
        Dim miscDescrip As String = MiscCtrl1.txtDescription.Text
        Dim miscPrice As Decimal = getDecimalValue(MiscCtrl1.txtPrice.Text)

        If miscDescrip = "" Then
            txtProductCode.Focus()
            Exit Sub
        End If

        If miscPrice > 0 Then
            If DisableCashRegister Then
                miscPrice = FormatNumber(miscPrice, 2)
            Else
                miscPrice = FormatNumber(miscPrice / 100, 2)
            End If
        End If

        Quantity = IIf(getDecimalValue(txtQty.Text) = 0, 1, getDecimalValue(txtQty.Text))
        miscRowNum = GetEmptyRowNumber()

        Dim miscQty As Decimal = Quantity
        Dim miscQtyText As String = miscQty.ToString(CultureInfo.InvariantCulture)
        Dim miscSignedQtyText As String = If(chkSalesRefund.Checked = False, miscQty, -miscQty).ToString(CultureInfo.InvariantCulture)
        Dim miscPriceText As String = miscPrice.ToString(CultureInfo.InvariantCulture)
        Dim miscPayOutText As String = (-miscPrice).ToString(CultureInfo.InvariantCulture)

        Dim productselectsqlstr As String

        If ClickedHotKeyMenu = "cmdMisc" Then
            productselectsqlstr = "Select '9999','','9999','" & FixQuotes(miscDescrip) & "','Each'," &
            miscSignedQtyText & "," & miscPriceText & ",''"
        ElseIf ClickedHotKeyMenu = "cmdMiscNonVAT" Then
            productselectsqlstr = "Select '0000','','0000','" & FixQuotes(miscDescrip) & "','Each'," &
            miscSignedQtyText & "," & miscPriceText & ",''"
        ElseIf ClickedHotKeyMenu = "cmdPayOut" Then
            productselectsqlstr = "Select '1111','','1111','" & FixQuotes(miscDescrip) & "','Each'," &
            miscQtyText & "," & miscPayOutText & ""
        ElseIf ClickedHotKeyMenu = "cmdPayPoint" Then
            productselectsqlstr = "Select '22222222','','22222222','" & FixQuotes(miscDescrip) & "','Each'," &
            miscSignedQtyText & "," & miscPriceText & ",''"
        ElseIf ClickedHotKeyMenu = "cmdPayzone" Then
            productselectsqlstr = "Select '33333333','','33333333','" & FixQuotes(miscDescrip) & "','Each'," &
            miscSignedQtyText & "," & miscPriceText & ",''"
        End If

        FillGridAddFromRow(productselectsqlstr, miscRowNum, grdSales, False, "")
        MiscCtrl1.txtDescription.Text = ""
        MiscCtrl1.txtPrice.Text = ""
        RowNum = miscRowNum
        AddRow()
        chkSalesRefund.Checked = False
        txtProductCode.Focus()
    End Sub

    Private Sub sethotkeycolors(ByVal bt As Button)
    End Sub
    Private Sub cmdHotKeys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHotKeys.Click
        MiscCtrl1.Visible = False : MiscCtrl1.SendToBack()
        sethotkeycolors(cmdHotKeys)
        weighingItems = False
        If dtOriginalCategories Is Nothing Then
            dtOriginalCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 " &
        "and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where " &
        "HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') order by Category_Name1")
        End If
        LoadOriginalCategories()

        txtProductCode.Focus()
    End Sub
    Private Sub btnWeightProducts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWeightProducts.Click
        WeightOverwritten = False
        MiscCtrl1.Visible = False : MiscCtrl1.SendToBack()
        If dtWeighingScaleCategories Is Nothing Then
            dtWeighingScaleCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 " &
        "and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where " &
         "WeighProduct=1 and is_Deleted='N') order by Category_Name1")
        End If
        weighingItems = True
        sethotkeycolors(btnWeightProducts)
        LoadWeighingscaleCategories()
        txtProductCode.Focus()
    End Sub
    Public Sub LoadPanel_datatable(ByVal PanelHeight As Long, ByVal PanelWidth As Long, ByVal dt As DataTable, ByVal pnl As Panel, Optional ByVal Type As String = "")
        Try
            For k As Integer = pnl.Controls.Count - 1 To 0 Step -1
                Dim oldCtl As Control = pnl.Controls(k)
                Dim oldFont As Font = oldCtl.Font
                oldCtl.Dispose()
                If oldFont IsNot pnl.Font Then oldFont.Dispose()
            Next
            pnl.Controls.Clear()
            Dim ItemsCount As Integer = dt.Rows.Count
            If dt.Rows.Count = 0 Then Exit Sub

            Dim MaxisItemsperRow As Integer
            Dim Row As Integer = 0
            Dim i As Integer
            Dim ButtonWidth, ButtonHeight, Y As Decimal
            Dim a As Decimal
            Select Case Type
                Case "Category"
                    If ApplyNewSize Then
                        If Not ScreenResolution = 1 Then
                            ButtonWidth = (117 * ScreenResolution)
                            ButtonHeight = (72 * ScreenResolution)
                        Else : ButtonWidth = 117 : ButtonHeight = 72
                        End If
                    Else
                        If ItemsCount > 12 Then : ButtonWidth = 78 : ButtonHeight = 48 : MaxisItemsperRow = 6
                        Else : MaxisItemsperRow = Math.Sqrt(ItemsCount) : Row = IIf((ItemsCount Mod MaxisItemsperRow) > 0, IIf((ItemsCount / MaxisItemsperRow) > MaxisItemsperRow, ItemsCount / MaxisItemsperRow, (ItemsCount / MaxisItemsperRow) + 1), ItemsCount / MaxisItemsperRow) : ButtonWidth = PanelWidth / MaxisItemsperRow : ButtonHeight = PanelHeight / Row
                        End If
                    End If
                Case "Sub Category"
                    If ApplyNewSize Then
                        If Not ScreenResolution = 1 Then
                            ButtonWidth = (117 * ScreenResolution)
                            ButtonHeight = (72 * ScreenResolution)
                        Else : ButtonWidth = 117 : ButtonHeight = 72
                        End If
                    Else
                        If ItemsCount > 24 Then : ButtonWidth = 78 : ButtonHeight = 48 : MaxisItemsperRow = 6
                        Else : MaxisItemsperRow = Math.Sqrt(ItemsCount) : Row = IIf((ItemsCount Mod MaxisItemsperRow) > 0, IIf((ItemsCount / MaxisItemsperRow) > MaxisItemsperRow, ItemsCount / MaxisItemsperRow, (ItemsCount / MaxisItemsperRow) + 1), ItemsCount / MaxisItemsperRow) : ButtonWidth = PanelWidth / MaxisItemsperRow : ButtonHeight = PanelHeight / Row
                        End If
                    End If
                Case "Products"
                    If ApplyNewSize Then
                        If Not ScreenResolution = 1 Then
                            ButtonWidth = (117 * ScreenResolution)
                            ButtonHeight = (84 * ScreenResolution)
                        Else : ButtonWidth = 117 : ButtonHeight = 84
                        End If
                    Else
                        If ItemsCount > 60 Then ButtonWidth = 78 : ButtonHeight = 48 : MaxisItemsperRow = 6 Else MaxisItemsperRow = Math.Sqrt(ItemsCount) : Row = IIf(ItemsCount Mod MaxisItemsperRow > 0, IIf(ItemsCount / MaxisItemsperRow > MaxisItemsperRow, ItemsCount / MaxisItemsperRow, ItemsCount / MaxisItemsperRow + 1), ItemsCount / MaxisItemsperRow) : ButtonWidth = PanelWidth / MaxisItemsperRow : ButtonHeight = PanelHeight / Row
                    End If
            End Select

            For i = 1 To ItemsCount
                If a > 0 AndAlso Math.Round(a + ButtonWidth) > PanelWidth Then
                    a = 0
                    Y += ButtonHeight
                End If
                Dim button As New Button
                button.Left = a
                a += ButtonWidth
                button.Width = ButtonWidth
                button.Height = ButtonHeight
                If Type = "Category" Then
                    If i = 1 Then
                        ClickedCat = button
                        button.ForeColor = clickedForeColor
                        button.BackColor = clickedColor
                        Clicked_Category = dt.Rows(i - 1)(0)
                    Else
                        button.ForeColor = Color.Black
                        If Not getStringValue(dt.Rows(i - 1)("BackColor"), True) = "" Then
                            button.BackColor = Color.FromName(dt.Rows(i - 1)("BackColor"))
                        End If
                        If Not getStringValue(dt.Rows(i - 1)("ForeColor"), True) = "" Then
                            button.ForeColor = Color.FromName(dt.Rows(i - 1)("ForeColor"))

                        End If
                    End If
                    button.Tag = dt.Rows(i - 1)(0)
                    AddHandler button.Click, AddressOf CategoryClicked
                ElseIf Type = "Sub Category" Then
                    If i = 1 Then
                        button.ForeColor = clickedForeColor
                        button.BackColor = clickedColor
                        Clicked_SubCategory = dt.Rows(i - 1)(0)
                    Else
                        button.ForeColor = Color.Black
                    End If

                    button.Tag = dt.Rows(i - 1)(0)
                    AddHandler button.Click, AddressOf SubCategoryClicked
                ElseIf Type = "Products" Then

                    button.Tag = dt.Rows(i - 1)(0)
                    button.ForeColor = Color.White
                    AddHandler button.Click, AddressOf ProductsClicked
                End If

                button.Text = dt.Rows(i - 1)(1)
                button.Top = Y

                button.FlatStyle = FlatStyle.Flat
                Dim myFont As New Font(button.Font.Name, 8.0F)
                button.Font = myFont
                button.Name = "bt" + i.ToString
                pnl.Controls.Add(button)
            Next
        Catch ex As Exception
            MsgBox("Error in Loading Items", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End Try
    End Sub


#End Region


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If weighingItems And WeightOverwritten = False Then readweight()
    End Sub

    Private Sub readweight()
        Try
            LabelErrortext.Text = ""
            Dim file As String = "C:\obsatiaWeighScale\ObsatiaError.txt"
            LabelErrortext.Text = PelleTro.modTeldeNia.GetFileContents(file, False)
            file = "C:\obsatiaWeighScale\ObsatiaWeighScale.txt"
            lblWeightItemWeight.Text = PelleTro.modTeldeNia.GetFileContents(file, False)
            lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub AddWeightItemLine()
        Dim weightProductWt As Decimal = getDecimalValue(lblWeightItemWeight.Text)
        Quantity = 1
        Dim centralProductCode As String
        Dim weightRowNum As Integer
        Dim weightProductDescr As String
        centralProductCode = lblWeightItemProductDescription.Tag
        weightProductDescr = lblWeightItemProductDescription.Text

        If Len(weightProductDescr) > 0 And Len(centralProductCode) > 0 And getDecimalValue(weightProductWt) > 0 Then
            Quantity = 1
            weightProductDescr = weightProductDescr & " (" & lblWeightItemWeight.Text & "kg @ £" & lblWeightItemUnitPrice.Text & "/kg)"
            weightRowNum = GetEmptyRowNumber()
            str = "Select '" & FixQuotes(centralProductCode) & "','','WeightProduct','" & FixQuotes(weightProductDescr) &
 "','Each','1'," & getDecimalValue(lblWeightItemTotalPrice.Text).ToString(CultureInfo.InvariantCulture) & ",'','','','','','','',0,'','','',0," & getDecimalValue(weightProductWt).ToString(CultureInfo.InvariantCulture)
            FillGridAddFromRow(str, weightRowNum, grdSales, False, "")
            RowNum = weightRowNum
            AddRow()
            cmdCancelWeighingScale_Click(Me, Nothing)
            txtProductCode.Focus()
        End If
    End Sub

    Private Sub cmdCancelWeighingScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelWeighingScale.Click
        If weighingItems = False Then Exit Sub
        weighingItems = False
        grpWeighingScale.SendToBack()
        ResetWeightScaleControls()
        LoadOriginalCategories()
        sethotkeycolors(cmdHotKeys)
        txtProductCode.Focus()
    End Sub
    Private Sub ResetWeightScaleControls()
        lblWeightItemTotalPrice.Text = "0.00"
        lblWeightItemUnitPrice.Text = "0.00"
        lblWeightItemWeight.Text = "0.00"
        LabelError.Text = ""
        LabelErrortext.Text = ""
        lblWeightItemProductDescription.Text = ""
        lblWeightItemProductDescription.Tag = ""
    End Sub
    Private Sub GetItemPriceDtls(ByVal productcode As String)
        Dim dtmain As DataTable
        Dim sqlstr As String = "Select Price,centralProductcode from product_qty_pricelist where " &
                "Number_of_items=1 and is_deleted='N' and centralproductcode='" & FixQuotes(productcode) & "'"
        dtmain = LoadDataTable(sqlstr)
        If dtmain.Rows.Count > 0 Then
            lblWeightItemUnitPrice.Text = FormatNumber(dtmain.Rows(0)(0), -1)
            lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)
        End If
        dtmain.Dispose()
    End Sub

    Private Sub cmdConfirmWeighingScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConfirmWeighingScale.Click
        AddWeightItemLine()
    End Sub

    Private Sub cmdRecalculateWeighingScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRecalculateWeighingScale.Click
        lblWeightItemTotalPrice.Text = FormatNumber(getDecimalValue(lblWeightItemUnitPrice.Text) * getDecimalValue(lblWeightItemWeight.Text), 2)
    End Sub

    Private Sub grdSales_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSales.RowColChange
        If grdSales.Row < 1 Then Exit Sub
        If showStockOnSalesScreen Then
            lblCurrentStock.Text = 0
            lblCurrentStock.Visible = True
            Dim DtStock As DataTable = LoadDataTable("Select isNull(physical_qty,0) as physicalqty from product_master where central_product_code='" & FixQuotes(grdSales(grdSales.Row, 0)) & "'")
            If DtStock.Rows.Count > 0 Then
                lblCurrentStock.Text = getDecimalValue(DtStock.Rows(0)(0))
            End If
            DtStock.Dispose()
        End If
    End Sub
End Class
