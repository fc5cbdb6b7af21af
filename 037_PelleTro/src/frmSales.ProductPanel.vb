' Builds the touch-screen sales grid of category, sub-category and product buttons from database
' rows, and handles the clicks and scroll buttons around it. LoadPanel is the single builder: the
' category, sub-category and product loaders each pass it a query and a target panel, and it
' creates one button per row, wired to the handler for that level. A category click stores the
' chosen id and reloads sub-categories, which then reload products for the first sub-category. A
' product click puts its code in the product code box and fetches its details. The fields
' ClickedCat, clicksubcat, Clicked_Category and Clicked_SubCategory carry the selection between
' levels, so categories must load before sub-categories and those before products, because later
' levels copy sizes and colours from the earlier buttons.
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the contents of pnl with one flat button per row of sqlString, placed left to right
    ''' and wrapped to a new line once the next button would pass PanelWidth. Column 0 of each row
    ''' becomes the Tag and column 1 the text. Type picks the size, colours and click handler; any
    ''' other Type leaves buttons at zero size. PanelHeight is scaled but not otherwise used. Any
    ''' exception shows one message box and keeps whatever buttons were already added.
    ''' </summary>
    Public Sub LoadPanel(ByVal PanelHeight As Long, ByVal PanelWidth As Long, ByVal sqlString As String, ByVal pnl As Panel, Optional ByVal Type As String = "")
        Try

            ' Scales both limits by the resolution factor, e.g. a width of 800 at factor 1.25
            ' becomes 1000.
            If ScreenResolution <> 1 Then
                PanelHeight = PanelHeight * ScreenResolution
                PanelWidth = PanelWidth * ScreenResolution
            End If

            Dim customFactor As Decimal


            ' customFactor stays 0 unless ScreenResolutionheight is nonzero; then, e.g.,
            ' screenreswidth 200 over a panel width of 800 gives 1.25, which later turns the
            ' 8-point font into 10-point.
            If ScreenResolutionheight <> 0 Then
                customFactor = 1 + (screenreswidth / PanelWidth)
            End If

            Dim btWidth As Decimal
            Dim btHeight As Decimal
            Dim btPerRow As Integer
            Dim btPerColumn As Integer
            Dim dt As DataTable
            Dim Total As Integer

            ' Disposes from the last index down, because disposing a control removes it from the
            ' collection and would shift later indexes in a forward loop; Clear then empties
            ' anything left.
            For k As Integer = pnl.Controls.Count - 1 To 0 Step -1
                pnl.Controls(k).Dispose()
            Next
            pnl.Controls.Clear()


            dt = LoadDataTable(sqlString)
            ' On an empty result the panel stays cleared and the method returns before any
            ' selection field changes, so ClickedCat and the others keep their earlier buttons and
            ' ids.
            If dt.Rows.Count > 0 Then
                Total = dt.Rows.Count
            Else
                dt.Dispose()
                Total = 0
                Exit Sub
            End If

            ' btPerRow is set but wrapping depends only on PanelWidth. Sub-category and product
            ' buttons copy the size of the selected category button, so ClickedCat must already
            ' exist.
            Select Case Type
                Case "Category"
                    ' The first load sizes categories to a quarter of pnlCategory_1's width and
                    ' half its height; later loads reuse the selected category button's size.
                    If LOADINGFORFISRTTIME = 0 Then
                        btPerRow = 4
                        btWidth = pnlCategory_1.Width / 4
                        btHeight = pnlCategory_1.Height / 2
                    Else
                        btWidth = ClickedCat.Width
                        btHeight = ClickedCat.Height
                        btPerRow = 6
                    End If

                Case "Sub Category"
                    btWidth = ClickedCat.Width
                    btHeight = ClickedCat.Height
                    btPerRow = 4

                Case "Products"
                    btWidth = ClickedCat.Width
                    btHeight = ClickedCat.Height
                    btPerRow = 4

            End Select

            Dim i As Integer
            Dim IncLeft, IncTop As Decimal

            For i = 1 To Total
                ' Example: panel width 100 and buttons 30 wide give lefts of 0, 30 and 60; the
                ' fourth would end at 120, which is over 100, so it wraps to left 0 and IncTop
                ' grows by btHeight.
                If (IncLeft + btWidth) > PanelWidth Then
                    IncLeft = 0
                    IncTop = IncTop + btHeight
                End If

                Dim bt As New Button
                bt.Left = IncLeft
                IncLeft = IncLeft + btWidth
                bt.Width = btWidth
                bt.Height = btHeight

                If Type = "Category" Then

                    ' The first row becomes the default selection, so its id drives the
                    ' sub-category query that follows.
                    If i = 1 Then
                        ClickedCat = bt
                        Clicked_Category = dt.Rows(i - 1)(0)
                    End If

                    bt.ForeColor = Color.Black
                    ' Colours are names from the row, passed to Color.FromName; blank values keep
                    ' black text and the default back colour.
                    If getStringValue(dt.Rows(i - 1)("BackColor"), True) <> "" Then bt.BackColor = Color.FromName(dt.Rows(i - 1)("BackColor"))
                    If getStringValue(dt.Rows(i - 1)("ForeColor"), True) <> "" Then bt.ForeColor = Color.FromName(dt.Rows(i - 1)("ForeColor"))

                    bt.Tag = dt.Rows(i - 1)(0)
                    AddHandler bt.Click, AddressOf CategoryClicked

                ElseIf Type = "Sub Category" Then

                    If i = 1 Then
                        clicksubcat = bt
                        Clicked_SubCategory = dt.Rows(i - 1)(0)
                    End If

                    bt.ForeColor = Color.Black
                    ' Blank colours fall back to those of the selected category button.
                    If getStringValue(dt.Rows(i - 1)("BackColor"), True) <> "" Then
                        bt.BackColor = Color.FromName(dt.Rows(i - 1)("BackColor"))
                    Else
                        bt.BackColor = ClickedCat.BackColor
                    End If

                    If getStringValue(dt.Rows(i - 1)("ForeColor"), True) <> "" Then
                        bt.ForeColor = Color.FromName(dt.Rows(i - 1)("ForeColor"))
                    Else
                        bt.ForeColor = ClickedCat.ForeColor
                    End If

                    bt.Tag = dt.Rows(i - 1)(0)
                    AddHandler bt.Click, AddressOf SubCategoryClicked
                ElseIf Type = "Products" Then
                    ' ClickedProduct ends up as the last product button built. Colours come from
                    ' the selected sub-category button, so clicksubcat must be set before products
                    ' load.
                    ClickedProduct = bt
                    bt.Tag = dt.Rows(i - 1)(0)
                    bt.ForeColor = Color.White
                    bt.BackColor = clicksubcat.BackColor
                    ' Image bytes are decoded from memory and scaled to 60% of the button, e.g. a
                    ' 100 by 80 button gets a 60 by 48 image. A decoding failure is swallowed and
                    ' the button just has no image.
                    Try
                        If Not IsDBNull(dt.Rows(i - 1)("Prod_Image")) Then
                            Dim byteBLOBData() As Byte = CType(dt.Rows(i - 1)("Prod_Image"), Byte())
                            Using stmBLOBData As New IO.MemoryStream(byteBLOBData), srcImg As System.Drawing.Image = System.Drawing.Image.FromStream(stmBLOBData)
                                bt.Image = ResizeImage(srcImg, New Size(CInt(bt.Width * 0.6), CInt(bt.Height * 0.6)), True)
                            End Using
                            bt.ImageAlign = ContentAlignment.TopCenter
                        End If
                    Catch
                    End Try

                    bt.ForeColor = clicksubcat.ForeColor
                    AddHandler bt.Click, AddressOf ProductsClicked
                End If

                bt.Text = dt.Rows(i - 1)(1)
                bt.Top = IncTop

                ' Font order: a configured hotkey size first, then the scaled 8-point font,
                ' otherwise later loads copy firstcat's font; on the first load each button in
                ' turn is stored as firstcat, so the last one built is kept.
                If HOTKEYSFONTSIZE <> "" Then
                    bt.Font = New Font("Arial", CInt(HOTKEYSFONTSIZE), FontStyle.Regular)
                Else
                    If customFactor > 0 Then
                        bt.Font = New Font("Arial", 8 * (customFactor), FontStyle.Regular)
                    Else
                        If LOADINGFORFISRTTIME <> 0 Then
                            bt.Font = firstcat.Font
                        Else
                            firstcat = bt
                        End If

                    End If
                End If


                bt.FlatStyle = FlatStyle.Flat
                ' Names bt1, bt2 and so on restart in every panel, so they are unique only within
                ' pnl.
                bt.Name = "bt" & i.ToString
                pnl.Controls.Add(bt)
            Next

            dt.Dispose()
        Catch ex As Exception
            MsgBox("Error in Loading Items", MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub
    ''' <summary>
    ''' Both HotKeysByBrand branches send the same queries. Without weighing mode it lists
    ''' sub-categories of the chosen category that hold an undeleted hot product that is not a weigh
    ''' product; in weighing mode, those holding weigh products. Products then load for
    ''' Clicked_SubCategory, which LoadPanel has just set to the first sub-category, or which keeps
    ''' its earlier value if none came back.
    ''' </summary>
    Private Sub LoadSubCategories()
        If HotKeysByBrand Then
            If Len(Clicked_Category) > 0 Then
                If Not weighingItems Then
                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where HotProduct=1 " & _
                                     "  and isNull(WeighProduct,0)=0 " & _
                                     " and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & Clicked_Category & "' order by Category_Name2", pnl_SubCategory2, "Sub Category")
                Else
                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where WeighProduct=1 and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & Clicked_Category & "' order by Category_Name2", pnl_SubCategory2, "Sub Category")

                End If
                LoadProducts()
            End If
        Else
            If Len(Clicked_Category) > 0 Then
                If Not weighingItems Then
                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where HotProduct=1 " & _
                                     "  and isNull(WeighProduct,0)=0 " & _
                                     " and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & Clicked_Category & "' order by Category_Name2", pnl_SubCategory2, "Sub Category")
                Else
                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where WeighProduct=1 and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & Clicked_Category & "' order by Category_Name2", pnl_SubCategory2, "Sub Category")
                End If
                LoadProducts()
            End If
        End If

    End Sub
    ''' <summary>
    ''' The by-brand branch filters products on Category_ID2 and the other on SubCategoryID.
    ''' Weighing mode drops the HotProduct condition. A fixed list of product codes is always
    ''' excluded, and nothing loads while no sub-category is selected.
    ''' </summary>
    Private Sub LoadProducts()
        If HotKeysByBrand Then
            If Len(Clicked_SubCategory) > 0 Then
                If Not weighingItems Then
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where Is_Deleted='N' and isNull(HotProduct,0)=1 " & _
                                    " and isNull(WeighProduct,0)=0 and Category_ID1='" & Clicked_Category & "' " & _
                                    "and Category_ID2='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products")
                Else
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where  " & _
                                         " isNull(WeighProduct,0)=1 and Is_Deleted='N' " & _
                                      " and Category_ID1='" & Clicked_Category & "' and Category_ID2='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products")

                End If
            End If
        Else

            If Len(Clicked_SubCategory) > 0 Then
                If Not weighingItems Then
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where Is_Deleted='N' and isNull(HotProduct,0)=1 " & _
                                   "and isNull(WeighProduct,0)=0 and Category_ID1='" & Clicked_Category & "' " & _
                                   "and SubCategoryID='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products")
                Else
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where  " & _
                                         " isNull(WeighProduct,0)=1 and Is_Deleted='N' " & _
                                      " and Category_ID1='" & Clicked_Category & "' and SubCategoryID='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products")
                End If
            End If

        End If
    End Sub
    Private Sub ResetButtonColors(ByVal pnl As Panel)

    End Sub
    ''' <summary>
    ''' Reads the category id from the button's Tag, then rebuilds sub-categories and, through them,
    ''' products before focus returns to the code box.
    ''' </summary>
    Public Sub CategoryClicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim bt As Button = CType(sender, Button)
        ResetButtonColors(pnlCategory_2)

        ClickedCat = bt
        ' The Tag is cast to Integer, so a non-numeric id throws here.
        Clicked_Category = CType(bt.Tag, Integer)
        InternalClicked = "Category"
        LoadSubCategories()
        NetResize1.SetResizeControl(pnlCategory_2, True)
        txtProductCode.Focus()
    End Sub
    ''' <summary>
    ''' Stores the sub-category id from the Tag and rebuilds only the products panel.
    ''' </summary>
    Public Sub SubCategoryClicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim bt As Button = CType(sender, Button)
        ResetButtonColors(pnl_SubCategory2)

        clicksubcat = bt

        Clicked_SubCategory = CType(bt.Tag, Integer)
        InternalClicked = "SubCategory"
        LoadProducts()
        NetResize1.SetResizeControl(pnl_SubCategory2, True)
        txtProductCode.Focus()
    End Sub
    ''' <summary>
    ''' The product Tag holds the code as a string; a nonempty code is written to txtProductCode
    ''' before GetProductDetails runs.
    ''' </summary>
    Public Sub ProductsClicked(ByVal sender As Object, ByVal e As EventArgs)

        Dim bt As Button = CType(sender, Button)
        ResetButtonColors(pnl_Products2)

        ClickedProduct = bt
        Clicked_Product = CType(bt.Tag, String)
        InternalClicked = "Products"

        If Len(Clicked_Product) > 0 Then
            txtProductCode.Text = Clicked_Product
            GetProductDetails()
        End If
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' AutoScrollPosition reads back negative but is set with a positive value, so negating Y gives
    ''' the current offset. The step is 48, or 72 with ApplyNewSize, scaled by resolution: offset
    ''' 200, step 48, factor 1.5 gives 200 - 72 = 128.
    ''' </summary>
    Private Sub cmdSubCategorUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCategorUp.Click
        Dim y As Int16 = 48
        If ApplyNewSize Then y = 72
        If ScreenResolution <> 1 Then
            pnl_SubCategory2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_SubCategory2.AutoScrollPosition.Y) - CInt(y * ScreenResolution))
        Else
            pnl_SubCategory2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_SubCategory2.AutoScrollPosition.Y) - y)
        End If

        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Same step rule as scrolling up, but added to the current offset.
    ''' </summary>
    Private Sub cmdSubCategoryDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCategoryDown.Click
        Dim y As Int16 = 48
        If ApplyNewSize Then y = 72
        If ScreenResolution <> 1 Then
            pnl_SubCategory2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_SubCategory2.AutoScrollPosition.Y) + CInt(y * ScreenResolution))
        Else
            pnl_SubCategory2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_SubCategory2.AutoScrollPosition.Y) + y)
        End If

        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Scrolls products up by one button height. ProductsButtonsize is split on "*" and the part
    ''' after it is the step, e.g. "100*60" steps 60; otherwise 84 with ApplyNewSize, else 48.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim y As Decimal = 48
        If ProductsButtonsize <> "" Then
            Dim productsize = Split(ProductsButtonsize, "*")
            y = getDecimalValue(Trim(productsize(1)))
        Else
            If ApplyNewSize Then y = 84 Else y = 48
        End If

        If ScreenResolution <> 1 Then
            pnl_Products2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_Products2.AutoScrollPosition.Y) - CInt(y * ScreenResolution))
        Else
            pnl_Products2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_Products2.AutoScrollPosition.Y) - y)
        End If

        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Same step rule as Button8, added to the offset so the products scroll down.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim y As Decimal = 48
        If ProductsButtonsize <> "" Then
            Dim productsize = Split(ProductsButtonsize, "*")
            y = getDecimalValue(Trim(productsize(1)))
        Else
            If ApplyNewSize Then y = 84 Else y = 48
        End If

        If ScreenResolution <> 1 Then
            pnl_Products2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_Products2.AutoScrollPosition.Y) + CInt(y * ScreenResolution))
        Else
            pnl_Products2.AutoScrollPosition = New System.Drawing.Point(0, (-pnl_Products2.AutoScrollPosition.Y) + y)
        End If

        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Moves the sales grid selection up one row but never above row 1.
    ''' </summary>
    Private Sub cmdItemsUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemsUp.Click
        If grdSales.Row > 1 Then
            grdSales.Row = grdSales.Row - 1
        End If
        txtProductCode.Focus()
    End Sub

    Private Sub cmdItemsDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdItemsDown.Click
        ' Moves the selection down one row, stopping at the last row.
        If grdSales.Row < grdSales.Rows.Count - 1 Then
            grdSales.Row = grdSales.Row + 1
        End If
        txtProductCode.Focus()
    End Sub

    ''' <summary>
    ''' Asks for a quantity on the number pad with up to three decimals; closing the pad or entering
    ''' zero leaves txtQty unchanged.
    ''' </summary>
    Private Sub cmdqty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdqty.Click
        Dim frm As New frmNumPad
        frm.DisplayDiscountType = False
        frm.NoOfDigitsAfterDot = 3
        frm.CallingForm = "Quantity of the Product"
        frm.ShowDialog()
        If frm.ClickedClose Then
            Exit Sub
        Else
            If frm.EnteredDiscount = 0 Then Exit Sub
            txtQty.Text = frm.EnteredDiscount
            txtProductCode.Focus()
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' Reprints the last receipt only when a transaction id above zero is stored; print
            ' errors are shown as a message.
            If gLastTransactionId > 0 Then
                PrintSalesRceipt(gLastTransactionId, SalesPrinter, A4SalesPrinter)
            End If
            txtProductCode.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles ClickedWeightProduct, showing green with white text when on and white with steel
    ''' blue text when off.
    ''' </summary>
    Private Sub cmdWeightProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeightProduct.Click
        If Not ClickedWeightProduct Then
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
        Dim frm As New frmAdmin
        frm.ShowDialog()

        txtProductCode.Focus()
    End Sub

    Private Sub lblProductsTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProductsTotal.Click

    End Sub

    ''' <summary>
    ''' Runs the expiry module, then refreshes the expiry link to reflect any change.
    ''' </summary>
    Private Sub lnkExpiryDays_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExpiryDays.LinkClicked
        ExpiryModule()
        CheckLicenseExpiry()
        txtProductCode.Focus()
    End Sub
    ''' <summary>
    ''' Hides the link, makes sure the NoOfDaysToExpiry column exists, and shows the day count when
    ''' it is 30 or less. A null value reads as 0 and so shows the link. Any error is swallowed and
    ''' the link stays hidden.
    ''' </summary>
    Private Sub CheckLicenseExpiry()
        lnkExpiryDays.Visible = False
        Try
            CheckandAddDatabaseColumn("Syskeys", "NoOfDaysToExpiry", "smallint")
            Dim dtExpiry As DataTable = LoadDataTable("Select isNull(NoOfDaysToExpiry,0) as noofdays from syskeys")
            If dtExpiry.Rows.Count > 0 Then
                If dtExpiry.Rows(0)(0) <= 30 Then
                    lnkExpiryDays.Visible = True
                    lnkExpiryDays.Text = dtExpiry.Rows(0)(0) & " days to expire,Click Here to activate"
                Else
                    lnkExpiryDays.Text = ""
                End If
            End If

        Catch
        End Try
    End Sub

End Class
