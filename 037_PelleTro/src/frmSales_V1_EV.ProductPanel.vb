Imports System.Data.SqlClient
Imports GCV2.ModPOS
Imports GCV2.ModEscpos
Imports System.Drawing.Printing
Imports System.Data.DataTable


Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    Sub LoadPanel(ByVal PanelHeight As Long, ByVal PanelWidth As Long, ByVal sqlString As String, ByVal pnl As Panel, Optional ByVal Type As String = "", Optional ByVal dt_Data As DataTable = Nothing)
        Try
            If ScreenResolution <> 1 Then
                PanelHeight = PanelHeight * ScreenResolution
                PanelWidth = PanelWidth * ScreenResolution
            End If

            Dim diff As Decimal
            If ScreenResolutionheight <> Nothing Then
                ' diff stays 0 when ScreenResolutionheight is Nothing, and the font code below
                ' then skips scaling. With screenreswidth 400 and PanelWidth 800, diff is 1.5 and
                ' the font becomes 8 * 1.5 = 12 points.
                diff = 1 + ((screenreswidth) / PanelWidth)
            End If
            Dim no_of_items_rowwise As Integer
            Dim h, w As Decimal
            Dim n, c As Integer
            Dim rs As DataTable
            Dim left, Top As Decimal
            For j As Integer = pnl.Controls.Count - 1 To 0 Step -1
                pnl.Controls(j).Dispose()
            Next
            pnl.Controls.Clear()
            If dt_Data IsNot Nothing Then
                rs = dt_Data
            Else
                rs = LoadDataTable(sqlString)
            End If

            If LOADINGFORFISRTTIME = False And Type = "Category" Then
                no_of_items_rowwise = 4
                w = (pnlCategory_1.Width / 4)
                h = (pnlCategory_1.Height / 2)
                ActualButtonSize.Width = w
                ActualButtonSize.Height = h

            End If

            ' On no rows the panel has already been cleared, so it stays empty. The Clicked_
            ' fields and ClickedCat or clicksubcat then keep their previous values.
            If rs.Rows.Count > 0 Then
                n = rs.Rows.Count
            Else
                rs.Dispose()
                Exit Sub
            End If


            Dim i As Integer

            ' Only a category load measures the button size, from pnlCategory_1: a quarter of its
            ' width and half its height. Every other type reuses that stored size, so categories
            ' must be loaded before subcategories or products.
            Select Case Type
                Case "Category"
                    If LOADINGFORFISRTTIME = 0 Then
                        no_of_items_rowwise = 4
                        w = (pnlCategory_1.Width / 4)
                        h = (pnlCategory_1.Height / 2)
                        ActualButtonSize.Width = w
                        ActualButtonSize.Height = h

                    Else
                        w = ActualButtonSize.Width
                        h = ActualButtonSize.Height
                        no_of_items_rowwise = 4

                    End If

                Case "Sub Category"
                    w = ActualButtonSize.Width
                    h = ActualButtonSize.Height
                    no_of_items_rowwise = 4
                Case "Products"
                    w = ActualButtonSize.Width
                    h = ActualButtonSize.Height
                    no_of_items_rowwise = 4
                Case "QuickProducts"
                    w = ActualButtonSize.Width
                    h = ActualButtonSize.Height
                    no_of_items_rowwise = 4
            End Select

            For i = 1 To n

                ' Buttons fill a row left to right and wrap once the next one would pass
                ' PanelWidth. With PanelWidth 800 and w 200, four buttons sit at 0, 200, 400 and
                ' 600, and the fifth starts a new row.
                If (left + w > PanelWidth) Then
                    left = 0
                    Top = Top + h

                End If
                Dim btn As New Button()
                btn.Left = left
                left = left + w

                btn.Width = w
                btn.Height = h
                If Type = "Category" Then
                    ' The first category row becomes the default selection. LoadSubCategories and
                    ' the subcategory colour fallback both depend on it.
                    If i = 1 Then
                        ClickedCat = btn
                        Clicked_Category = rs.Rows(i - 1).Item(0)
                    End If
                    btn.ForeColor = Color.Black
                    If getStringValue(rs.Rows(i - 1).Item("BackColor"), True) <> "" Then
                        btn.BackColor = Color.FromName(rs.Rows(i - 1).Item("BackColor"))
                    End If

                    If getStringValue(rs.Rows(i - 1).Item("ForeColor"), True) <> "" Then
                        btn.ForeColor = Color.FromName(rs.Rows(i - 1).Item("ForeColor"))
                    End If

                    btn.Tag = rs.Rows(i - 1).Item(0)
                    AddHandler btn.Click, AddressOf CategoryClicked
                ElseIf Type = "Sub Category" Then
                    ' The first subcategory becomes the default selection, so the LoadProducts
                    ' call that follows shows its products.
                    If i = 1 Then
                        clicksubcat = btn
                        Clicked_SubCategory = rs.Rows(i - 1).Item(0)
                    End If
                    btn.ForeColor = Color.Black
                    If getStringValue(rs.Rows(i - 1).Item("BackColor"), True) <> "" Then

                        btn.BackColor = Color.FromName(rs.Rows(i - 1).Item("BackColor"))
                    Else
                        ' Subcategories without their own colours take the colours of the selected
                        ' category button. ClickedCat must therefore be set before this panel
                        ' loads.
                        btn.BackColor = ClickedCat.BackColor
                    End If

                    If getStringValue(rs.Rows(i - 1).Item("ForeColor"), True) <> "" Then
                        btn.ForeColor = Color.FromName(rs.Rows(i - 1).Item("ForeColor"))
                    Else
                        btn.ForeColor = ClickedCat.ForeColor
                    End If
                    btn.Tag = rs.Rows(i - 1).Item(0)
                    AddHandler btn.Click, AddressOf SubCategoryClicked
                ElseIf Type = "Products" Then
                    ClickedProduct = btn
                    btn.Tag = rs.Rows(i - 1).Item(0)
                    btn.ForeColor = Color.White
                    ' Product buttons take their colours from the selected subcategory button, or
                    ' from the category button when no subcategory has been chosen.
                    If clicksubcat IsNot Nothing Then
                        btn.ForeColor = clicksubcat.ForeColor
                        btn.BackColor = clicksubcat.BackColor
                    Else
                        btn.ForeColor = ClickedCat.ForeColor
                        btn.BackColor = ClickedCat.BackColor
                    End If
                    ' An unreadable image leaves the button with text only and does not stop the
                    ' other products from loading.
                    Try
                        If IsDBNull(rs.Rows(i - 1).Item("Prod_Image")) = False Then
                            Dim arrImage2() As Byte
                            arrImage2 = rs.Rows(i - 1).Item("Prod_Image")
                            Using ms2 As New IO.MemoryStream(arrImage2)
                                Using srcImg As Image = Image.FromStream(ms2)
                                    ' The image is scaled to 60% of the button, leaving room for the text
                                    ' below it. A 200 x 100 button gets a 120 x 60 image.
                                    btn.Image = ResizeImage(srcImg, New Size(btn.Width * 0.6, btn.Height * 0.6), True)
                                End Using
                            End Using
                            btn.ImageAlign = ContentAlignment.TopCenter
                            btn.TextAlign = ContentAlignment.BottomCenter
                        End If
                    Catch
                    End Try
                    AddHandler btn.Click, AddressOf ProductsClicked
                ElseIf Type = "QuickProducts" Then
                    btn.Tag = rs.Rows(i - 1).Item(0)
                    If getStringValue(rs.Rows(i - 1).Item("BackColor"), True) = "" Then
                        btn.BackColor = Color.Black
                    Else
                        btn.BackColor = Color.FromName(rs.Rows(i - 1).Item("BackColor"))
                    End If

                    If getStringValue(rs.Rows(i - 1).Item("ForeColor"), True) = "" Then
                        btn.ForeColor = Color.White
                    Else
                        btn.ForeColor = Color.FromName(rs.Rows(i - 1).Item("ForeColor"))
                    End If
                    ' This block has no local Try. A failing image here reaches the outer handler,
                    ' which ends the whole loop with the error message.
                    If IsDBNull(rs.Rows(i - 1).Item("Prod_Image")) = False Then
                        Dim arrImage2() As Byte
                        arrImage2 = rs.Rows(i - 1).Item("Prod_Image")
                        Using ms2 As New IO.MemoryStream(arrImage2)
                            Using srcImg As Image = Image.FromStream(ms2)
                                btn.Image = ResizeImage(srcImg, New Size(btn.Width * 0.6, btn.Height * 0.6), True)
                            End Using
                        End Using
                        btn.ImageAlign = ContentAlignment.TopCenter
                        btn.TextAlign = ContentAlignment.BottomCenter
                    End If
                    AddHandler btn.Click, AddressOf ProductsClicked
                End If

                ' Column 0 must hold the id or product code, which goes into Tag, and column 1 the
                ' caption. Every query passed in follows that column order.
                btn.Text = rs.Rows(i - 1).Item(1)
                btn.Top = Top
                ' A configured HOTKEYSFONTSIZE overrides the size scaled by diff. On a first load
                ' without diff, the first button is remembered and later loads copy its font.
                If HOTKEYSFONTSIZE <> "" Then
                    btn.Font = New Font("Arial", CSng(HOTKEYSFONTSIZE), FontStyle.Regular)
                Else
                    If diff > 0 Then
                        btn.Font = New Font("Arial", 8 * diff, FontStyle.Regular)
                    Else
                        If LOADINGFORFISRTTIME Then
                            Try
                                btn.Font = firstcat.Font
                            Catch ex As Exception

                            End Try

                        Else
                            firstcat = btn
                        End If

                    End If
                End If

                ' Button names are unique only within one panel.
                btn.Name = "bt" & i.ToString
                DesignButton(btn, False)
                pnl.Controls.Add(btn)
            Next
            ' rs is either a fresh table from LoadDataTable or a copy made by DataView.ToTable, so
            ' disposing it leaves the cached tables untouched.
            rs.Dispose()
            Exit Sub

        Catch ex As Exception
            ' Errors are logged under the form name and shown to the user instead of being raised.
            ' Buttons added before the failure stay in the panel.
            CaptureFailedLog(Err.Description, "LoadPanel-" & Me.Name)
            MsgBox("Error in Loading Items", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub


    Private Sub LoadSubCategories()
        If HotKeysByBrand Then
            If Clicked_Category > 0 Then
                If weighingItems = False Then
                    ' Each cache is filled once and then only filtered on every click. Database
                    ' changes, or a change of HotKeysByBrand, are not seen while these fields hold
                    ' data.
                    If dt_PreLoadSubCategories Is Nothing Then
                        dt_PreLoadSubCategories = LoadDataTable("Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where HotProduct=1  " & _
                                                   " and isNull(WeighProduct,0)=0 " & _
                                                    " and is_Deleted='N') " & _
                                                " order by Category_Name2")
                    End If
                    ' Setting Sort and RowFilter changes the shared DefaultView of the cached
                    ' table, and ToTable copies just the rows it shows. LoadPanel receives that
                    ' copy, so its SQL string is used only when no table is passed.
                    Dim dv As DataView = dt_PreLoadSubCategories.DefaultView
                    dv.Sort = "Category_Name2"
                    dv.RowFilter = "Category_ID1=" & Clicked_Category
                    Dim dt As DataTable = dv.ToTable()
                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where HotProduct=1  " & _
                                                  " and isNull(WeighProduct,0)=0 " & _
                                                   " and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & Clicked_Category & "'" & _
                                               " order by Category_Name2", pnl_SubCategory2, "Sub Category", dt)
                Else
                    ' The weighed-goods cache has no HotProduct filter, so any weighed product
                    ' that is not deleted can appear.
                    If dt_PreLoad_WeighingSubCategories Is Nothing Then
                        dt_PreLoad_WeighingSubCategories = LoadDataTable("Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where isNull(WeighProduct,0)=1 " & _
                                                    " and is_Deleted='N') " & _
                                                " order by Category_Name2")
                    End If
                    Dim dv2 As DataView = dt_PreLoad_WeighingSubCategories.DefaultView
                    dv2.Sort = "Category_Name2"
                    dv2.RowFilter = "Category_ID1=" & Clicked_Category
                    Dim dt2 As DataTable = dv2.ToTable()
                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from Product_Categories_Level2 where Is_Deleted='N' and Category_ID2 in (Select distinct Category_ID2 from Product_Master where WeighProduct=1" & _
                                                   " and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & Clicked_Category & "'" & _
                                               " order by Category_Name2", pnl_SubCategory2, "Sub Category", dt2)
                End If
                ' LoadProducts uses the Clicked_SubCategory set by the first subcategory button.
                ' With no subcategories it keeps the value from the previous category.
                LoadProducts()
            End If
        Else
            If Clicked_Category > 0 Then
                If weighingItems = False Then
                    If dt_PreLoadSubCategories Is Nothing Then
                        dt_PreLoadSubCategories = LoadDataTable("Select * from SubCategories where Is_Deleted='N' and Category_ID2 in " & _
                                                               "(Select distinct SubCategoryID from Product_Master where HotProduct=1  " & _
                                                   " and isNull(WeighProduct,0)=0 " & _
                                                    " and is_Deleted='N') " & _
                                                " order by Category_Name2")

                    End If

                    Dim dv As DataView = dt_PreLoadSubCategories.DefaultView
                    dv.Sort = "Category_Name2"
                    dv.RowFilter = "Category_ID1=" & Clicked_Category
                    Dim dt As DataTable = dv.ToTable()

                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from SubCategories where Is_Deleted='N' and Category_ID2 in (Select distinct SubCategoryID from Product_Master where" & _
                                                   " HotProduct=1  " & _
                                                  " and isNull(WeighProduct,0)=0 " & _
                                                   " and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & Clicked_Category & "'" & _
                                               " order by Category_Name2", pnl_SubCategory2, "Sub Category", dt)
                Else
                    If dt_PreLoad_WeighingSubCategories Is Nothing Then

                        dt_PreLoad_WeighingSubCategories = LoadDataTable("Select * from SubCategories where Is_Deleted='N' and Category_ID2 in (Select distinct SubCategoryID from Product_Master where isNull(WeighProduct,0)=1 " & _
                                                    " and is_Deleted='N') " & _
                                                " order by Category_Name2")
                    End If
                    Dim dv2 As DataView = dt_PreLoad_WeighingSubCategories.DefaultView
                    dv2.Sort = "Category_Name2"
                    dv2.RowFilter = "Category_ID1=" & Clicked_Category
                    Dim dt2 As DataTable = dv2.ToTable()
                    LoadPanel(pnl_SubCategory1.Height, pnl_SubCategory2.Width, "Select * from SubCategories where Is_Deleted='N' and Category_ID2 " & _
                                                   "in (Select distinct SubCategoryID from Product_Master where WeighProduct=1 and is_Deleted='N' and Category_ID1='" & Clicked_Category & "') and Category_ID1='" & _
                                                   Clicked_Category & "'" & _
                                               " order by Category_Name2", pnl_SubCategory2, "Sub Category", dt2)
                End If
                LoadProducts()
            End If
        End If


    End Sub
    Private Sub LoadProducts()
        If HotKeysByBrand Then
            If Clicked_SubCategory > 0 Then
                If weighingItems = False Then
                    If dt_PreLoadProducts Is Nothing Then
                        ' The listed product codes are kept off the buttons. The same list appears
                        ' in every product query and must stay the same in all of them.
                        dt_PreLoadProducts = LoadDataTable("Select Central_Product_Code,Product_Description,Prod_Image,Category_ID1,Category_ID2,SubCategoryID from Product_Master where Is_Deleted='N' and isNull(HotProduct,0)=1 " & _
                                                             " and isNull(WeighProduct,0)=0" & _
                                                           " and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') " & _
                                                        "  order by Product_Description")
                    End If
                    Dim dv As DataView = dt_PreLoadProducts.DefaultView
                    dv.Sort = "Product_Description"
                    ' In brand mode products are matched on Category_ID2. Otherwise they are
                    ' matched on SubCategoryID, as shown below.
                    dv.RowFilter = "Category_ID1=" & Clicked_Category & " and Category_ID2=" & Clicked_SubCategory
                    Dim dt As DataTable = dv.ToTable()
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where Is_Deleted='N' and isNull(HotProduct,0)=1 " & _
                                                              " and isNull(WeighProduct,0)=0 " & _
                                                                 "and Category_ID1='" & Clicked_Category & "' and Category_ID2='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products", dt)
                Else
                    If dt_PreLoad_WeighingProducts Is Nothing Then
                        dt_PreLoad_WeighingProducts = LoadDataTable("Select Central_Product_Code,Product_Description,Prod_Image,Category_ID1,Category_ID2,SubCategoryID from Product_Master where Is_Deleted='N' and  isNull(WeighProduct,0)=1" & _
                                                              " and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') " & _
                                                           "  order by Product_Description")
                    End If
                    Dim dv2 As DataView = dt_PreLoad_WeighingProducts.DefaultView
                    dv2.Sort = "Product_Description"
                    dv2.RowFilter = "Category_ID1=" & Clicked_Category & " and Category_ID2=" & Clicked_SubCategory
                    Dim dt2 As DataTable = dv2.ToTable()
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where  " & _
                                                                 " isNull(WeighProduct,0)=1 and Is_Deleted='N' " & _
                                                                 " and Category_ID1='" & Clicked_Category & "' and Category_ID2='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products", dt2)
                End If
            End If
        Else
            If Clicked_SubCategory > 0 Then
                If weighingItems = False Then
                    If dt_PreLoadProducts Is Nothing Then
                        dt_PreLoadProducts = LoadDataTable("Select Central_Product_Code,Product_Description,Prod_Image,Category_ID1,Category_ID2,SubCategoryID from Product_Master where Is_Deleted='N' and isNull(HotProduct,0)=1 " & _
                                                        " and isNull(WeighProduct,0)=0" & _
                                                      " and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') " & _
                                                   "  order by Product_Description")
                    End If
                    Dim dv As DataView = dt_PreLoadProducts.DefaultView

                    dv.Sort = "Product_Description"
                    dv.RowFilter = "Category_ID1=" & Clicked_Category & " and SubCategoryID=" & Clicked_SubCategory
                    Dim dt As DataTable = dv.ToTable()
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where Is_Deleted='N' and isNull(HotProduct,0)=1" & _
                                                              " and isNull(WeighProduct,0)=0 " & _
                                                   "and Category_ID1='" & Clicked_Category & "' and SubCategoryID='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products", dt)
                Else
                    If dt_PreLoad_WeighingProducts Is Nothing Then
                        dt_PreLoad_WeighingProducts = LoadDataTable("Select Central_Product_Code,Product_Description,Prod_Image,Category_ID1,Category_ID2,SubCategoryID from Product_Master where Is_Deleted='N' and  isNull(WeighProduct,0)=1" & _
                                                       " and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') " & _
                                                    "  order by Product_Description")
                    End If
                    Dim dv2 As DataView = dt_PreLoad_WeighingProducts.DefaultView
                    dv2.Sort = "Product_Description"
                    dv2.RowFilter = "Category_ID1=" & Clicked_Category & " and SubCategoryID=" & Clicked_SubCategory
                    Dim dt2 As DataTable = dv2.ToTable()
                    LoadPanel(pnl_Products1.Height, pnl_Products2.Width, "Select Central_Product_Code,Product_Description,Prod_Image from Product_Master where  " & _
                           " isNull(WeighProduct,0)=1 and Is_Deleted='N' " & _
                                                                 " and Category_ID1='" & Clicked_Category & "' and SubCategoryID='" & Clicked_SubCategory & "' and Central_Product_Code not in ('9999','0000','1111','22222222','33333333') order by Product_Description", pnl_Products2, "Products", dt2)
                End If
            End If
        End If

    End Sub

    Private Sub ResetButtonColors(ByVal pnl As Panel)

    End Sub
    Public Sub CategoryClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Button = sender
        ResetButtonColors(pnlCategory_2)
        ' ClickedCat is set before the subcategories load, because their colour fallback reads it.
        ClickedCat = btn


        Clicked_Category = btn.Tag

        InternalClicked = "Category"
        LoadSubCategories()
        NetResize1.SetResizeControl(pnlCategory_2, True)
        ' Choosing a category replaces the quick menu with the subcategory and product panels.
        pnl_Products1.Visible = True
        pnl_SubCategory1.Visible = True


        ' Focus returns to the code box after every button press, so typed or scanned codes keep
        ' going there.
        txtProductCode.Focus()
    End Sub
    Public Sub SubCategoryClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Button = sender
        ResetButtonColors(pnl_SubCategory2)
        clicksubcat = btn
        Clicked_SubCategory = btn.Tag
        InternalClicked = "SubCategory"
        LoadProducts()
        NetResize1.SetResizeControl(pnl_SubCategory2, True)
        txtProductCode.Focus()
    End Sub

    Public Sub ProductsClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Button = sender
        ResetButtonColors(pnl_Products2)
        ClickedProduct = btn
        ' Tag holds Central_Product_Code. Placing it in txtProductCode and calling
        ' GetProductDetails enters it as if it had been typed, and an empty code is skipped.
        Clicked_Product = btn.Tag
        InternalClicked = "Products"
        If Len(Clicked_Product) > 0 Then
            txtProductCode.Text = Clicked_Product
            GetProductDetails()
        End If

        txtProductCode.Focus()
    End Sub

    Private Sub cmdSubCategorUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCategorUp.Click
        Dim requiredHeight As Int16 = 48
        If ApplyNewSize = True Then
            requiredHeight = 72
        End If


        ' This overwrites the height chosen above, so the step always equals the button size
        ' stored by the last category load.
        requiredHeight = ActualButtonSize.Height
        If ScreenResolution <> 1 Then
            ' AutoScrollPosition reads back as negative offsets but is set with positive ones,
            ' hence the negation. The step is one button row, ActualButtonSize.Height, scaled by
            ' ScreenResolution. With Y reading -96 and a 48 row, scrolling up sets 48.
            pnl_SubCategory2.AutoScrollPosition = New Point(0, -pnl_SubCategory2.AutoScrollPosition.Y - CInt(requiredHeight * ScreenResolution))
        Else
            pnl_SubCategory2.AutoScrollPosition = New Point(0, -pnl_SubCategory2.AutoScrollPosition.Y - (requiredHeight))
        End If
        txtProductCode.Focus()
    End Sub

    Private Sub cmdSubCategoryDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCategoryDown.Click
        Dim requiredHeight As Int16 = 48
        If ApplyNewSize = True Then
            requiredHeight = 72
        End If


        requiredHeight = ActualButtonSize.Height
        If ScreenResolution <> 1 Then
            ' Down adds one row to the current offset. With Y reading -96 and a 48 row, this sets
            ' 144. The panel clamps values past the end of its content.
            pnl_SubCategory2.AutoScrollPosition = New Point(0, -pnl_SubCategory2.AutoScrollPosition.Y + CInt(requiredHeight * ScreenResolution))
        Else
            pnl_SubCategory2.AutoScrollPosition = New Point(0, -pnl_SubCategory2.AutoScrollPosition.Y + (requiredHeight))
        End If
        txtProductCode.Focus()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim requiredHeight As Decimal = 48
        If ProductsButtonsize <> "" Then
            Dim savedSplit() = Split(ProductsButtonsize, "*")
            requiredHeight = getDecimalValue(Trim(savedSplit(1)))
        Else
            If ApplyNewSize = True Then
                requiredHeight = 84
            Else
                requiredHeight = 48
            End If
        End If

        ' The step is always ActualButtonSize.Height, whatever ProductsButtonsize or ApplyNewSize
        ' selected above. This handler scrolls the product panel up by one row.
        requiredHeight = ActualButtonSize.Height
        If ScreenResolution <> 1 Then
            pnl_Products2.AutoScrollPosition = New Point(0, -pnl_Products2.AutoScrollPosition.Y - CInt(requiredHeight * ScreenResolution))
        Else
            pnl_Products2.AutoScrollPosition = New Point(0, -pnl_Products2.AutoScrollPosition.Y - (requiredHeight))
        End If
        txtProductCode.Focus()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim requiredHeight As Decimal = 48
        If ProductsButtonsize <> "" Then
            Dim savedSplit() = Split(ProductsButtonsize, "*")
            requiredHeight = getDecimalValue(Trim(savedSplit(1)))
        Else
            If ApplyNewSize = True Then
                requiredHeight = 84
            Else
                requiredHeight = 48
            End If

        End If

        ' As in Button8_Click, the row height stored in ActualButtonSize decides the step. This
        ' handler scrolls the product panel down.
        requiredHeight = ActualButtonSize.Height
        If ScreenResolution <> 1 Then
            pnl_Products2.AutoScrollPosition = New Point(0, -pnl_Products2.AutoScrollPosition.Y + CInt(requiredHeight * ScreenResolution))
        Else
            pnl_Products2.AutoScrollPosition = New Point(0, -pnl_Products2.AutoScrollPosition.Y + (requiredHeight))
        End If

        txtProductCode.Focus()
    End Sub

End Class
