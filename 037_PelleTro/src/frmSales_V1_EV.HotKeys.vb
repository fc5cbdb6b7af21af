Imports System.Data.SqlClient
Imports System.Data
Imports ADODB
Imports System.Object
Imports System.Windows.Forms
Imports PelleTro.Obsatia
Imports PelleTro.modTeldeNia
Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    Private Sub cmdItemsUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemsUp.Click

        If grdSales.Row > 1 Then
            grdSales.Row = grdSales.Row - 1
        End If

        txtProductCode.Focus()

    End Sub

    Private Sub cmdItemsDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemsDown.Click
        If grdSales.Row < grdSales.Rows.Count - 1 Then
            grdSales.Row = grdSales.Row + 1
        End If

        txtProductCode.Focus()


    End Sub

    Private Sub cmdqty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdqty.Click
        Dim objNumPad As New frmNumPad()
        objNumPad.DisplayDiscountType = False

        objNumPad.NoOfDigitsAfterDot = 3
        objNumPad.CallingForm = "Quantity of the Product"

        objNumPad.ShowDialog()
        If objNumPad.ClickedClose Then
        Else
            If objNumPad.EnteredDiscount = 0 Then
            Else
                'Update the quantity textbox with the entered value
                txtQty.Text = objNumPad.EnteredDiscount
                txtProductCode.Focus()

            End If
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            'Receipt Printer
            If gLastTransactionId > 0 Then
                PrintSalesRceipt(gLastTransactionId, SalesPrinter, A4SalesPrinter)
            End If

            txtProductCode.Text = ""
            txtProductCode.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdWeightProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeightProduct.Click
        If ClickedWeightProduct = False Then
            cmdWeightProduct.BackColor = Color.Green
            cmdWeightProduct.ForeColor = Color.White
            ClickedWeightProduct = True
            txtProductCode.Focus()
        Else
            cmdWeightProduct.BackColor = Color.White
            cmdWeightProduct.ForeColor = Color.SteelBlue
            ClickedWeightProduct = False
            txtProductCode.Focus()
        End If

        txtProductCode.Focus()
    End Sub

    Private Sub cmdAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdmin.Click
        Dim frmAdmin As New frmAdmin
        frmAdmin.ShowDialog()
        txtProductCode.Focus()
    End Sub

    Private Sub lblProductsTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductsTotal.Click

    End Sub

    Private Sub lnkExpiryDays_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExpiryDays.LinkClicked
        ExpiryModule()

        CheckLicenseExpiry()
        txtProductCode.Focus()
    End Sub

    Private Sub CheckLicenseExpiry()
        lnkExpiryDays.Visible = False
        Try
            CheckandAddDatabaseColumn("Syskeys", "NoOfDaysToExpiry", "smallint")
            Dim dt As DataTable = LoadDataTable("Select isNull(NoOfDaysToExpiry,0) as noofdays from syskeys")

            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item(0) <= 30 Then

                    lnkExpiryDays.Visible = True
                    lnkExpiryDays.Text = dt.Rows(0).Item(0) & " days to expire,Click Here to activate"
                Else
                    lnkExpiryDays.Text = ""
                End If
            End If
        Catch

        End Try

    End Sub

    Private Sub CheckForXforY(ByVal RowNum1 As Integer)

        If RowNum1 < 1 Then Exit Sub
        Dim i As Integer, j As Integer
        Dim X As Short = grdSales(RowNum1, 16) + grdSales(RowNum1, 17)
        Dim Y As Integer = grdSales(RowNum1, 17)
        Dim ProId As Integer = grdSales(RowNum1, 15)
        Dim BiProductArr(0) As Object
        BiProductArr(0) = RowNum1
        Dim dblQtyBought As Integer = grdSales(RowNum1, 5)
        Dim ItemCount As Integer = 1
        For i = 1 To grdSales.Rows.Count - 1

            If ProId = grdSales(i, 15) And RowNum1 <> i Then

                ReDim Preserve BiProductArr(ItemCount)
                BiProductArr(ItemCount) = i
                ItemCount = ItemCount + 1
                dblQtyBought = dblQtyBought + grdSales(i, 5)
            End If

        Next


        'Exit if the quanity bought is less than the buy requirement 

        If dblQtyBought < X Then Exit Sub

        'Check if the total item quantity bought allows for the "get free offer"

        Y = Math.Floor(dblQtyBought \ X) * Y

        Dim ProductTable As New DataTable
        ProductTable.Columns.Add("Price", System.Type.GetType("System.Double"))
        ProductTable.Columns.Add("RowNum", System.Type.GetType("System.Double"))

        'Loop through the width of the array
        For i = 0 To UBound(BiProductArr)
            Dim ProductRow As DataRow = ProductTable.NewRow
            grdSales(BiProductArr(i), 9) = grdSales(BiProductArr(i), 5) * grdSales(BiProductArr(i), 6)
            grdSales(BiProductArr(i), 7) = ""
            ProductRow("Price") = grdSales(BiProductArr(i), 9) / grdSales(BiProductArr(i), 5)
            ProductRow("RowNum") = BiProductArr(i)

            ProductTable.Rows.Add(ProductRow)
            ProductTable.AcceptChanges()

        Next

        Dim RtnTable As DataTable = SortData(ProductTable, "Price")

        Dim NoOfYtobediscounted As Integer = Y

        For j = 0 To RtnTable.Rows.Count - 1
            Dim RowNum As Integer = RtnTable.Rows(j).Item("RowNum")
            If NoOfYtobediscounted > 0 Then
                If grdSales(RowNum, 5) > NoOfYtobediscounted Then

                    Dim ProductTotalDiscount As Decimal = grdSales(RowNum, 6) * NoOfYtobediscounted
                    grdSales(RowNum, 7) = "£" & ProductTotalDiscount & " @ Promotions Buy " & grdSales(RowNum, 16) + grdSales(RowNum, 17) & " for " & grdSales(RowNum, 16)

                    UpdateRowAfterDiscount(0, "V", RowNum, 7)
                    NoOfYtobediscounted = NoOfYtobediscounted - grdSales(RowNum, 5)

                Else
                    Dim ProductTotalDiscount As Decimal = grdSales(RowNum, 6) * grdSales(RowNum, 5)

                    grdSales(RowNum, 7) = "£" & ProductTotalDiscount & " @ Promotions Buy " & grdSales(RowNum, 16) + grdSales(RowNum, 17) & " for " & grdSales(RowNum, 16)

                    UpdateRowAfterDiscount(0, "V", RowNum, 7)
                    NoOfYtobediscounted = NoOfYtobediscounted - grdSales(RowNum, 5)

                End If

            End If

        Next j


    End Sub

    Private Sub tmrPopUp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPopUp.Tick

        If PopUpMsgonScreen Then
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
        End If

    End Sub


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

        Dim objPad As New frmAlphaNumericPad()

        'Show Account form number pad
        objPad.gEnteredText = txtProductCode.Text
        objPad.ShowDialog()

        'Update the Product Code textbox with the Description enter
        txtProductCode.Text = objPad.gEnteredText
        If Len(txtProductCode.Text) > 0 Then
            'Find Product
            Cursor = Cursors.WaitCursor
            GetProductDetails()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Property ClickedHotKeyMenu() As String
        Get
            Return _ClickedHotKeyMenu
        End Get
        Set(ByVal Value As String)
            _ClickedHotKeyMenu = Value

        End Set
    End Property
    Private Sub MiscCtrl1_aButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles MiscCtrl1.aButtonClicked

        If CashDrawerStatusCall() Then
            txtProductCode.Text = ""
            txtProductCode.Focus()
            Exit Sub
        End If


        Dim ProductPrice As Decimal
        Dim ProductDescription As String
        Dim CurrentRowNum As Integer
        Dim SqlInsert As String
        ProductDescription = MiscCtrl1.txtDescription.Text
        ProductPrice = getDecimalValue(MiscCtrl1.txtPrice.Text)
        If ProductDescription = "" Then
            txtProductCode.Focus()
            Exit Sub
        End If
        If ProductPrice > 0 Then
            If DisableCashRegister Then
                ProductPrice = FormatNumber(ProductPrice, 2)
            Else
                ProductPrice = FormatNumber(ProductPrice / 100, 2)
            End If
        End If

        'Check if HALO rules are to be applied
        If Checkfor_HALO_QtyPrice(ProductPrice, "Price") Then
            txtProductCode.Focus()
            Exit Sub
        End If

        Quantity = IIf(getDecimalValue(txtQty.Text) = 0, 1, txtQty.Text)
        CurrentRowNum = GetEmptyRowNumber()
        Dim SafeDescription As String = Replace(ProductDescription, "'", "''")
        If ClickedHotKeyMenu = "cmdMisc" Then
            SqlInsert = "Select '9999','','9999','" & SafeDescription & "','Each'," & IIf(Not chkSalesRefund.Checked, Quantity, -Quantity) & "," & ProductPrice & ""
        ElseIf ClickedHotKeyMenu = "cmdMiscNonVAT" Then
            SqlInsert = "Select '0000','','0000','" & SafeDescription & "','Each'," & IIf(Not chkSalesRefund.Checked, Quantity, -Quantity) & "," & ProductPrice & ""
        ElseIf ClickedHotKeyMenu = "cmdPayOut" Then
            SqlInsert = "Select '1111','','1111','" & SafeDescription & "','Each'," & Quantity & "," & -ProductPrice & ""
        ElseIf ClickedHotKeyMenu = "cmdPayPoint" Then
            SqlInsert = "Select '22222222','','22222222','" & SafeDescription & "','Each'," & IIf(Not chkSalesRefund.Checked, Quantity, -Quantity) & "," & ProductPrice & ""
        ElseIf ClickedHotKeyMenu = "cmdPayzone" Then
            SqlInsert = "Select '33333333','','33333333','" & SafeDescription & "','Each'," & IIf(Not chkSalesRefund.Checked, Quantity, -Quantity) & "," & ProductPrice & ""
        End If

        FillGridAddFromRow(SqlInsert, CurrentRowNum, grdSales, False, "")
        MiscCtrl1.txtDescription.Text = ""
        MiscCtrl1.txtPrice.Text = ""

        RowNum = (CurrentRowNum)
        AddRow()

        chkSalesRefund.Checked = False
        txtProductCode.Focus()

    End Sub

    Private Sub sethotkeycolors(ByVal bt As Button)
    End Sub

    Private Sub cmdHotKeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHotKeys.Click
        MiscCtrl1.Visible = False
        MiscCtrl1.SendToBack()
        pnl_Products1.Visible = True
        pnl_SubCategory1.Visible = True
        sethotkeycolors(cmdHotKeys)
        weighingItems = False

        If dtOriginalCategories Is Nothing Then
            If HasResilience Then
                dtOriginalCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') and  Category_ID1 in (select CategoryID from Till_Category_Linking where isnull(display,0)=1 and TillNo='" & Replace(lblTillNo.Text, "'", "''") & "') order by Category_Name1")
            Else
                dtOriginalCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') order by Category_Name1")

            End If

        End If
        LoadOriginalCategories()

        txtProductCode.Focus()

    End Sub

    Private Sub btnWeightProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeightProducts.Click
        WeightOverwritten = False
        MiscCtrl1.Visible = False
        MiscCtrl1.SendToBack()



        pnl_Products1.Visible = True
        pnl_SubCategory1.Visible = True

        If dtWeighingScaleCategories Is Nothing Then
            If HasResilience Then
                dtWeighingScaleCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where  isNull(WeighProduct,0)=1 and is_Deleted='N') and  Category_ID1 in (select CategoryID from Till_Category_Linking where isnull(display,0)=1 and TillNo='" & Replace(lblTillNo.Text, "'", "''") & "') order by Category_Name1")
            Else
                dtWeighingScaleCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where WeighProduct=1 and is_Deleted='N') order by Category_Name1")
            End If
        End If
        weighingItems = True
        sethotkeycolors(btnWeightProducts)

        LoadWeighingscaleCategories()

        txtProductCode.Focus()

    End Sub

    Public Sub LoadPanel_datatable(ByVal PanelHeight As Long, ByVal PanelWidth As Long, ByVal dt As DataTable, ByVal pnl As System.Windows.Forms.Panel, Optional ByVal Type As String = "")
        Try

            Dim i As Decimal, k As Decimal, XCo_ord As Decimal, YCo_ord As Decimal, NoInARow As Integer
            Dim LoadCount As Integer
            Dim ButtonWidth As Integer
            Dim ButtonHeight As Integer
            Do While pnl.Controls.Count > 0
                pnl.Controls(0).Dispose()
            Loop
            pnl.Controls.Clear()
            LoadCount = dt.Rows.Count

            If dt.Rows.Count = 0 Then Exit Sub
            Select Case Type
                Case "Category"
                    If ApplyNewSize Then
                        If ScreenResolution <> 1 Then
                            i = 117 * ScreenResolution
                            k = 72 * ScreenResolution
                        Else
                            i = 117
                            k = 72
                        End If
                    Else
                        If LoadCount > 12 Then
                            i = 78
                            k = 48
                            ButtonWidth = 6
                        Else
                            ButtonWidth = Math.Sqrt(LoadCount)
                            ButtonHeight = IIf((LoadCount Mod ButtonWidth > 0), (IIf(CInt(LoadCount / ButtonWidth) > ButtonWidth, (LoadCount / ButtonWidth), (LoadCount / ButtonWidth) + 1)), (LoadCount / ButtonWidth))
                            i = PanelWidth / ButtonWidth
                            k = PanelHeight / ButtonHeight
                        End If
                    End If

                Case "Sub Category"
                    If ApplyNewSize Then
                        If ScreenResolution <> 1 Then
                            i = 117 * ScreenResolution
                            k = 72 * ScreenResolution
                        Else
                            i = 117
                            k = 72
                        End If
                    Else
                        If LoadCount > 24 Then
                            i = 78
                            k = 48
                            ButtonWidth = 6

                        Else
                            ButtonWidth = Math.Sqrt(LoadCount)
                            ButtonHeight = IIf((LoadCount Mod ButtonWidth > 0), (IIf(CInt(LoadCount / ButtonWidth) > ButtonWidth, (LoadCount / ButtonWidth), (LoadCount / ButtonWidth) + 1)), (LoadCount / ButtonWidth))
                            i = PanelWidth / ButtonWidth
                            k = PanelHeight / ButtonHeight

                        End If
                    End If
                Case "Products"
                    If ApplyNewSize Then
                        If ScreenResolution <> 1 Then
                            i = 117 * ScreenResolution
                            k = 84 * ScreenResolution
                        Else
                            i = 117
                            k = 84
                        End If
                    Else
                        If LoadCount > 60 Then
                            i = 78
                            k = 48
                            ButtonWidth = 6

                        Else
                            ButtonWidth = Math.Sqrt(LoadCount)
                            ButtonHeight = IIf((LoadCount Mod ButtonWidth > 0), (IIf(CInt(LoadCount / ButtonWidth) > ButtonWidth, (LoadCount / ButtonWidth), (LoadCount / ButtonWidth) + 1)), (LoadCount / ButtonWidth))
                            i = PanelWidth / ButtonWidth
                            k = PanelHeight / ButtonHeight

                        End If
                    End If

            End Select

            For NoInARow = 1 To LoadCount

                If XCo_ord >= PanelWidth Then
                    XCo_ord = 0
                    YCo_ord = YCo_ord + k
                End If

                Dim bt As New Button

                bt.Left = XCo_ord
                XCo_ord = XCo_ord + i
                bt.Width = i
                bt.Height = k

                'CATEGORIES/MENUS
                If Type = "Category" Then
                    If NoInARow = 1 Then
                        ClickedCat = bt

                        bt.ForeColor = clickedForeColor
                        bt.BackColor = clickedColor

                        Clicked_Category = dt.Rows(NoInARow - 1)(0)
                    End If
                    bt.ForeColor = Color.Black
                    If getStringValue(dt.Rows(NoInARow - 1).Item("BackColor"), True) <> "" Then bt.BackColor = Color.FromName(dt.Rows(NoInARow - 1)("BackColor"))
                    If getStringValue(dt.Rows(NoInARow - 1).Item("ForeColor"), True) <> "" Then bt.ForeColor = Color.FromName(dt.Rows(NoInARow - 1)("ForeColor"))
                    bt.Tag = dt.Rows(NoInARow - 1)(0)
                    AddHandler bt.Click, AddressOf CategoryClicked


                ElseIf Type = "Sub Category" Then
                    If NoInARow = 1 Then
                        bt.ForeColor = clickedForeColor
                        bt.BackColor = clickedColor

                        Clicked_SubCategory = dt.Rows(NoInARow - 1)(0)
                    End If
                    bt.ForeColor = Color.Black
                    bt.Tag = dt.Rows(NoInARow - 1)(0)

                    AddHandler bt.Click, AddressOf SubCategoryClicked


                ElseIf Type = "Products" Then

                    bt.Tag = dt.Rows(NoInARow - 1)(0)
                    bt.ForeColor = Color.White
                    AddHandler bt.Click, AddressOf ProductsClicked

                End If

                bt.Text = dt.Rows(NoInARow - 1)(1)
                bt.Top = YCo_ord

                bt.FlatStyle = Windows.Forms.FlatStyle.Flat
                'Set Row Layout
                Dim newFont As New Font(bt.Font.Name, 8)
                bt.Font = newFont
                bt.Name = "bt" & NoInARow.ToString()
                pnl.Controls.Add(bt)

            Next

        Catch ex As Exception
            MsgBox("Error in Loading Items", MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If weighingItems And WeightOverwritten = False Then
            readweight()
        End If
    End Sub

End Class
