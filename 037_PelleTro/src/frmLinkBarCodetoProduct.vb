''' <summary>
''' Links a supplier barcode to a central product code by writing a row into
''' Product_Supplier_BarCodes. The user picks the product through a search dialog, opened by the
''' button or F2, which fills in the product code and description. Saving, by button or F1, checks
''' the inputs and then reactivates or refuses any existing link for the barcode. It also refuses a
''' barcode that is another product's central code, and otherwise inserts an active link. A caller
''' may set gbarcode before showing the form so the barcode is prefilled and the search opens at
''' once, while CreateSearch separately builds a cached product view from SQL Server.
''' </summary>
Public Class frmLinkBarCodetoProduct
    Dim str As String
    Public gbarcode As String
    Private Sub frmLinkBarCodetoProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call SetFormColors(Me)

        Try

            ' When a caller supplied a barcode, it is placed in the box and the product search
            ' opens straight away, so only the product still has to be chosen.
            If gbarcode <> "" Then
                Me.txtBarCode.Text = gbarcode
                Call Button1_Click(Me, e)

            End If

        Catch ex As Exception
            MsgBox("Error in loading screen," & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim barrs As New ADODB.Recordset
        Dim prdrs As ADODB.Recordset

        If Vldn_CheckNotNull(txtBarCode, "BarCode") = False Then
            txtBarCode.Focus()
            Exit Sub
        End If
        If Vldn_CheckNotNull(txtProductCode, "Product Code") = False Then
            txtProductCode.Focus()
            Exit Sub
        End If
        If Vldn_CheckNotNull(txtNumberOfItems, "Number of Items") = False Then
            txtNumberOfItems.Focus()
            Exit Sub
        End If
        ' The key press handler passes the count box through onlyNumbers before CInt reads it
        ' here; a count of zero is refused before any database work.
        If CInt(txtNumberOfItems.Text) = 0 Then
            MsgBox("Please enter number of items greater than 0", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        ' Finds any existing link for this barcode, whatever its product or active flag; only the
        ' first row returned is examined below.
        barrs.Open("Select CentralProductCode,Is_Deleted from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(Me.txtBarCode.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not barrs.EOF Then

            ' A deactivated link of this barcode to this same product (case ignored) is reactivated
            ' rather than inserted again, and an active one is refused, so no duplicate link row is
            ' created.
            If UCase(barrs.Fields(0).Value) = UCase(txtProductCode.Text) And UCase(barrs.Fields(1).Value & "") <> "N" Then

                ' Reached when the row points to the same product and its Is_Deleted is anything
                ' other than N; a null flag becomes an empty string through the & "" and so also
                ' counts as deactivated.
                If MsgBox("This barcode has been deactivated,do you want to activate this barcode", MsgBoxStyle.Information + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                    ' The update matches on the barcode alone, so every row carrying this barcode
                    ' is reactivated.
                    Conn.Execute("Update Product_Supplier_BarCodes set Is_Deleted='N' where Supplier_Product_Code='" & FixQuotes(Me.txtBarCode.Text) & "'")
                    barrs.Close()

                Else
                    barrs.Close()

                End If
            Else
                ' Reached when the barcode is linked to a different product, or to the same
                ' product with an active link; the message names the product it is linked to.
                MsgBox("Please enter a different supplier Bar Code as it already exists for " & barrs.Fields(0).Value & "", , )
                txtBarCode.Focus()
                barrs.Close()

            End If
        Else

            barrs.Close()

            ' Refuses a barcode equal to the central code of some other product; equality with the
            ' chosen product's own code is let through by the second condition.
            barrs.Open("Select Central_Product_Code from Product_Master where Central_Product_Code='" & FixQuotes(txtBarCode.Text) & "' and Central_Product_Code<>'" & FixQuotes(txtProductCode.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If Not barrs.EOF Then
                MsgBox("Please enter a different Supplier Bar Code as it exists as a Central Product Code for different Product", MsgBoxStyle.Information, AppTitle)
                barrs.Close()
            Else

                barrs.Close()
                prdrs = New ADODB.Recordset
                ' The Top 1 query is used to get a recordset with the table's columns, to which
                ' AddNew appends a new row.
                prdrs = FetchRs("Select Top 1 * from Product_Supplier_BarCodes")
                prdrs.AddNew()
                prdrs.Fields("NumberOfItems").Value = txtNumberOfItems.Text
                prdrs.Fields("CentralProductCode").Value = txtProductCode.Text
                prdrs.Fields("Supplier_Product_Code").Value = txtBarCode.Text
                prdrs.Fields("Is_Deleted").Value = "N"
                ' The new link is stored active and tagged with the current branch code.
                prdrs.Fields("Br_Code").Value = gBranchCode
                prdrs.Update()
                prdrs.Close()
                Me.Close()
                DialogScreen("Linked Barcode to product successfully")

            End If
        End If

    End Sub

    ''' <summary>
    ''' F2 opens the product search, F1 saves and Escape closes, each by calling the matching button
    ''' handler.
    ''' </summary>
    Private Sub frmLinkBarCodetoProduct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F2 Then
            Call Button1_Click(Me, e)
        End If
        If e.KeyCode = Keys.F1 Then
            Call cmdUpdate_Click(Me, e)
        End If
        If e.KeyCode = Keys.Escape Then
            Call cmdClose_Click(Me, e)
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Searchstring As Object
        Dim prdsrs As ADODB.Recordset
        Dim f As New frmProductSalesSearch()
        f.ShowDialog()
        ' An empty searchstr means nothing was chosen. Otherwise it is split on "¬~" and its first
        ' part is used as the central product code, the same code¬~supplier-code form that
        ' CreateSearch builds in its first column.
        If f.searchstr <> "" Then
            Searchstring = Split(f.searchstr, "¬~")
            prdsrs = New ADODB.Recordset
            prdsrs = FetchRs("Select Central_Product_Code,Product_Description from Product_Master where Central_Product_Code='" & FixQuotes(Searchstring(0)) & "'")
            ' If no product matches, the code and description keep their previous values.
            If prdsrs.EOF = False Then
                Me.txtProductCode.Text = prdsrs.Fields(0).Value
                Me.txtDescription.Text = prdsrs.Fields(1).Value

            End If
            prdsrs.Close()
            prdsrs = Nothing

        End If
    End Sub

    Private Sub txtNumberOfItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumberOfItems.KeyPress
        onlyNumbers(Me.txtNumberOfItems, e, False, False)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Dim dtPrdSearch As New DataTable
    Dim dvPrdSearch As New DataView

    Public Function CreateSearch() As DataView

        ' The query runs only while the cached table has no rows, so later calls return the same
        ' view; an empty result makes the next call query again.
        If dtPrdSearch.Rows.Count = 0 Then
            ' PriceIncvat adds the VAT share to the unit price, for example 10 at 20 percent gives
            ' 10 + 2 = 12; isNull keeps the first column from turning null when a product has no
            ' supplier code.
            str = "SELECT  Central_Product_Code + '¬~' + isNull(SupplierProductCode,''),Central_Product_Code,SupplierProductCode as Code, Product_Name, Product_Description, Physical_Qty, productunitprice as UnitPrice,((productunitprice * Vat_Percentage) / 100) + productunitprice as PriceIncvat,unitofproduct AS UnitOfSale ,  Category_Name1,SupplierName,SubCategoryName,(Cost_Price * 105/100) as [Cost Price],GenETec,BackOrder_Qty as [BackOrder Qty] FROM " & _
                  "ViewProductsSummaryQuery_Calvelor where 1=1 "
            Dim datask As New DataSet
            ' Using closes the connection once the adapter has filled the data set.
            Using sqlCon As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3))
            sqlCon.Open()

            Dim dataadapter As New SqlClient.SqlDataAdapter(str, sqlCon)
            dataadapter.Fill(datask)
            End Using
            dtPrdSearch.TableName = "Search"
            dtPrdSearch = datask.Tables(0)

            ' Points the shared view at the freshly loaded table, so callers receive a view over
            ' these rows.
            dvPrdSearch.Table = dtPrdSearch

        End If

        Return dvPrdSearch
    End Function

End Class
