' Imports supplier data from spreadsheet sheets read through conntemp into the product tables
' reached through the shared Conn connection. Two routines walk sheet rows, confirm each product
' code exists in Product_Master, and insert a Product_Supplier_BarCodes link for any barcode that
' has none yet. A third updates case size, purchase price, cost price and single-item retail price
' for links matched by barcode, and a fourth renames product codes through the UpdateCodes
' procedure. Button17 and cmdChangeCodes call ExcelConn first and close and clear conntemp at the
' end, while the two insert routines open nothing themselves and need conntemp open on entry.
Imports ADODB.Recordset
Imports ADODB
Imports System.Data.sqlclient
Imports System.Data.DataTable
Imports System.ServiceModel


Partial Public Class frmImportOldData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection for the spreadsheet side, queried with [Sheet$] table names; all writes go
    ''' through Conn instead.
    ''' </summary>
    Private conntemp As Connection

    ''' <summary>
    ''' Needs conntemp already open, since it neither opens nor closes it; an error anywhere stops
    ''' the whole import, and rows already inserted stay inserted.
    ''' </summary>
    Private Sub ImportSupplierLinking_Dorrelix()
        Dim x As Integer
        Dim RStemp As New ADODB.Recordset
        Dim rsProdSupMegCodes As New ADODB.Recordset
        Dim rsProdSupBarcodes As New ADODB.Recordset
        Dim UnitOfPurchase As Decimal
        Dim RsCheck As New ADODB.Recordset
        Try

            ' Literal columns stand in for data this sheet lacks: prices 0, unit equivalent 1,
            ' unit name 'Each', empty lead time. The rows then have the same shape as those
            ' Button18 reads, so the same field-copy code fits both.
            rsProdSupMegCodes.Open("Select [Product Code **] as Code,Barcode,[Supllier Code] as SuppCode,'' as SuppDescription,'0' as SupplierPrice,'0' as ReommendedPrice,'1' as Unit_Of_Sale_Equivalent1,'' as CatalogueDescription,'' as LeadTime1,'Each' as SuppUnitName,[Supplier cost Euro] as supplierCost from [products$]", conntemp, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            x = 1
            Do While Not rsProdSupMegCodes.EOF
                ' Rows whose product code is null or empty are skipped without a lookup and
                ' without counting in x.
                If rsProdSupMegCodes.Fields("Code").Value Is DBNull.Value = False Then
                    If Len(rsProdSupMegCodes.Fields("Code").Value) > 0 Then
                        ' The product must already exist in Product_Master; otherwise the row adds
                        ' no link, and RsCheck supplies VAT and description for new links.
                        RsCheck = FetchRs("Select * from Product_Master where Central_Product_Code='" & FixQuotes(rsProdSupMegCodes.Fields("Code").Value) & "'")
                        If RsCheck.EOF = False Then

                            If rsProdSupMegCodes.Fields("SuppUnitName").Value Is DBNull.Value = False Then
                                ' UnitOfPurchase is declared outside the loop, so a null unit name
                                ' would keep the previous row's value; here the query always
                                ' supplies 'Each'.
                                UnitOfPurchase = GETUNITNAME(rsProdSupMegCodes.Fields("SuppUnitName").Value)
                            End If

                            Dim strBarcode As String
                            If rsProdSupMegCodes.Fields("BarCode").Value Is DBNull.Value = True Then
                                strBarcode = ""
                            Else
                                strBarcode = rsProdSupMegCodes.Fields("BarCode").Value
                            End If

                            'Check for existance of product to supplier link in the product supllier table
                            RStemp.Open("Select * from Product_Supplier_BarCodes where  Supplier_Product_Code='" & FixQuotes(strBarcode) & "'", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                            ' The check is by barcode only: if any link already uses this
                            ' Supplier_Product_Code, the row is left untouched rather than
                            ' updated. Rows with no barcode all look for an empty code, so only
                            ' the first of them is inserted.
                            If RStemp.EOF = True Then
                                RStemp.AddNew()
                                RStemp.Fields("CentralProductCode").Value = rsProdSupMegCodes.Fields("Code").Value
                                RStemp.Fields("Supplier_Product_Code").Value = IIf(rsProdSupMegCodes.Fields("BarCode").Value Is DBNull.Value = True, "", rsProdSupMegCodes.Fields("BarCode").Value)
                                ' Unlike Button18, the description comes from the product master,
                                ' because this sheet has no supplier description column.
                                RStemp.Fields("Supplier_Description").Value = RsCheck.Fields("Product_Description").Value

                                'Check for suppliers existance
                                If rsProdSupMegCodes.Fields("SuppCode").Value Is DBNull.Value = False Then
                                    ' Called before Supplier_Code is written to the new link.
                                    CheckAndSupplier(rsProdSupMegCodes.Fields("SuppCode").Value)
                                End If
                                RStemp.Fields("Vat_Percentage").Value = RsCheck.Fields("Vat_Percentage").Value
                                RStemp.Fields("Supplier_Code").Value = IIf(rsProdSupMegCodes.Fields("SuppCode").Value Is DBNull.Value = True, "", rsProdSupMegCodes.Fields("SuppCode").Value)
                                RStemp.Fields("Purchase_Price").Value = IIf(rsProdSupMegCodes.Fields("SupplierPrice").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("SupplierPrice").Value)
                                RStemp.Fields("Recommended_RetailPrice").Value = IIf(rsProdSupMegCodes.Fields("ReommendedPrice").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("ReommendedPrice").Value)
                                RStemp.Fields("Unit_Of_Purchase").Value = UnitOfPurchase
                                RStemp.Fields("Unit_Of_Sale_Equivalent").Value = IIf(rsProdSupMegCodes.Fields("Unit_Of_Sale_Equivalent1").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("Unit_Of_Sale_Equivalent1").Value)
                                ' Only this routine fills SupplierCostPrice, taken from the
                                ' sheet's euro cost column.
                                RStemp.Fields("SupplierCostPrice").Value = IIf(rsProdSupMegCodes.Fields("supplierCost").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("supplierCost").Value)

                                RStemp.Fields("LeadTime").Value = IIf(rsProdSupMegCodes.Fields("LeadTime1").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("LeadTime1").Value)
                                RStemp.Fields("Br_Code").Value = gBranchCode
                                RStemp.Fields("CreatedBy").Value = gUserID
                                RStemp.Fields("CreatedDateTime").Value = Date.Now
                                RStemp.Fields("ModifiedBy").Value = gUserID
                                ' Update commits the AddNew row; Close must follow before the next
                                ' row reopens RStemp.
                                RStemp.Update()
                            End If
                            RStemp.Close()

                        End If
                        ' Closed for every row with a non-empty code, whether or not the product
                        ' was found, so the next FetchRs result can be assigned.
                        RsCheck.Close()
                        x = x + 1
                    End If
                End If
                rsProdSupMegCodes.MoveNext()
            Loop
            MsgBox("Supplier Products Exported Successfully", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            ' x starts at 1 and rises after each row with a non-empty code, so it gives the
            ' failing row's position among those rows: a failure on the third such row shows 3.
            MsgBox(x)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Matches sheet rows to existing supplier links by Barcode and refreshes prices; a row whose
    ''' barcode has no link only has its counter value appended to TextBox1.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        ExcelConn()
        Dim rsDorrelix As New ADODB.Recordset

        ' The filter drops rows with a blank or null Prod Code, though matching below is by the
        ' Barcode column.
        rsDorrelix.Open("Select * from [Sheet1$] where ([Prod Code]<>'' and [Prod Code] is not null)", conntemp, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        If rsDorrelix.EOF = False Then
            Do While rsDorrelix.EOF = False
                ' i counts every filtered sheet row from 1, so the numbers written to TextBox1 are
                ' positions within the filtered rows.
                i = i + 1
                rs = FetchRs("Select Product_Supplier_Id,CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code='" & FixQuotes(rsDorrelix.Fields("Barcode").Value) & "'")
                If rs.EOF = False Then
                    If IsNumeric(rsDorrelix.Fields("Case size").Value) Then
                        ' Case size becomes the link's unit-of-sale equivalent and WSP its
                        ' purchase price, but only when Case size is numeric.
                        Conn.Execute("Update Product_Supplier_BarCodes set Unit_Of_Sale_Equivalent=" & CDbl(rsDorrelix.Fields("Case size").Value) & ",Purchase_Price=" & CDbl(rsDorrelix.Fields("WSP").Value) & " where Product_Supplier_Id=" & rs.Fields("Product_Supplier_Id").Value)
                    End If
                    ' The extra non-zero test avoids dividing by zero. Example: WSP 24 and Case
                    ' size 12 give a cost price of 2.00.
                    If IsNumeric(rsDorrelix.Fields("Case size").Value) AndAlso CDbl(rsDorrelix.Fields("Case size").Value) <> 0 Then
                        ' TriState.False turns off digit grouping, so 1234.5 is written as 1234.50
                        ' rather than 1,234.50, keeping the number a single SQL literal.
                        Conn.Execute("Update Product_Master  set Cost_Price= " & FormatNumber(CDbl(rsDorrelix.Fields("WSP").Value) / CDbl(rsDorrelix.Fields("Case size").Value), 2, , , TriState.False) & " where Central_Product_CODE='" & FixQuotes(Convert.ToString(rs.Fields("CentralProductCode").Value)) & "'")
                    End If
                    ' Runs whatever the case size, setting RRP on the live price row for a
                    ' quantity of one.
                    Conn.Execute("Update Product_Qty_PriceList  set Price= " & CDbl(rsDorrelix.Fields("RRP").Value) & " where Is_Deleted='N' and Number_Of_Items=1 and CentralProductCODE='" & FixQuotes(Convert.ToString(rs.Fields("CentralProductCode").Value)) & "'")
                Else
                    TextBox1.Text = TextBox1.Text & vbCrLf & i
                End If
                rs.Close()
                rsDorrelix.MoveNext()
            Loop
        End If
        rsDorrelix.Close()
        ' Setting conntemp to Nothing means the next caller must open it again, which this handler
        ' does through ExcelConn.
        conntemp.Close()
        conntemp = Nothing
    End Sub

    ''' <summary>
    ''' Works like ImportSupplierLinking_Dorrelix but reads every supplier field from the linking
    ''' sheet, trims the product code, writes no supplier cost, and also stamps Modifieddatetime.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Dim x As Integer
        Dim RStemp As New ADODB.Recordset
        Dim rsProdSupMegCodes As New ADODB.Recordset
        Dim rsProdSupBarcodes As New ADODB.Recordset
        Dim UnitOfPurchase As Decimal
        Dim RsCheck As New ADODB.Recordset

        Try

            rsProdSupMegCodes.Open("Select  as Code,[Bar Code] as BarCode,[Supplier Code] as SuppCode,[Supplier Description] as SuppDescription,[Purchase Price] as SupplierPrice,[Recommended_RetailPrice] as ReommendedPrice,[Unit_Of_Sale_Equivalent] as Unit_Of_Sale_Equivalent1,[Suppliers_Catalogue_PageNumber] as CatalogueDescription,[LeadTime] as LeadTime1,[UnitName] as SuppUnitName from [productssupplierlinkinglist$]", conntemp, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            x = 1
            Do While Not rsProdSupMegCodes.EOF
                If rsProdSupMegCodes.Fields("Code").Value Is DBNull.Value = False Then
                    If Len(rsProdSupMegCodes.Fields("Code").Value) > 0 Then
                        ' The trimmed code is used both for the lookup and for the stored
                        ' CentralProductCode, so stray spaces in the sheet still match.
                        RsCheck = FetchRs("Select * from Product_Master where Central_Product_Code='" & FixQuotes(Trim(rsProdSupMegCodes.Fields("Code").Value)) & "'")
                        If RsCheck.EOF = False Then

                            If rsProdSupMegCodes.Fields("SuppUnitName").Value Is DBNull.Value = False Then
                                UnitOfPurchase = GETUNITNAME(rsProdSupMegCodes.Fields("SuppUnitName").Value)
                            End If

                            Dim strBarcode As String
                            If rsProdSupMegCodes.Fields("BarCode").Value Is DBNull.Value = True Then
                                strBarcode = ""
                            Else
                                strBarcode = rsProdSupMegCodes.Fields("BarCode").Value
                            End If

                            'Check for existance of product to supplier link in the product supllier table
                            RStemp.Open("Select * from Product_Supplier_BarCodes where  Supplier_Product_Code='" & FixQuotes(strBarcode) & "'", Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                            If RStemp.EOF = True Then
                                RStemp.AddNew()
                                RStemp.Fields("CentralProductCode").Value = Trim(rsProdSupMegCodes.Fields("Code").Value)
                                RStemp.Fields("Supplier_Product_Code").Value = IIf(rsProdSupMegCodes.Fields("BarCode").Value Is DBNull.Value = True, "", rsProdSupMegCodes.Fields("BarCode").Value)
                                ' A null supplier description becomes an empty string rather than
                                ' being taken from the product master.
                                RStemp.Fields("Supplier_Description").Value = IIf(rsProdSupMegCodes.Fields("SuppDescription").Value Is DBNull.Value = True, "", rsProdSupMegCodes.Fields("SuppDescription").Value)

                                'Check for suppliers existance
                                If rsProdSupMegCodes.Fields("SuppCode").Value Is DBNull.Value = False Then
                                    CheckAndSupplier(rsProdSupMegCodes.Fields("SuppCode").Value)
                                End If
                                RStemp.Fields("Vat_Percentage").Value = RsCheck.Fields("Vat_Percentage").Value
                                RStemp.Fields("Supplier_Code").Value = IIf(rsProdSupMegCodes.Fields("SuppCode").Value Is DBNull.Value = True, "", rsProdSupMegCodes.Fields("SuppCode").Value)
                                RStemp.Fields("Purchase_Price").Value = IIf(rsProdSupMegCodes.Fields("SupplierPrice").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("SupplierPrice").Value)
                                RStemp.Fields("Recommended_RetailPrice").Value = IIf(rsProdSupMegCodes.Fields("ReommendedPrice").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("ReommendedPrice").Value)
                                RStemp.Fields("Unit_Of_Purchase").Value = UnitOfPurchase
                                RStemp.Fields("Unit_Of_Sale_Equivalent").Value = IIf(rsProdSupMegCodes.Fields("Unit_Of_Sale_Equivalent1").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("Unit_Of_Sale_Equivalent1").Value)

                                RStemp.Fields("LeadTime").Value = IIf(rsProdSupMegCodes.Fields("LeadTime1").Value Is DBNull.Value = True, 0, rsProdSupMegCodes.Fields("LeadTime1").Value)
                                RStemp.Fields("Br_Code").Value = gBranchCode
                                RStemp.Fields("CreatedBy").Value = gUserID
                                RStemp.Fields("CreatedDateTime").Value = Date.Now
                                RStemp.Fields("ModifiedBy").Value = gUserID
                                RStemp.Fields("Modifieddatetime").Value = Date.Now


                                RStemp.Update()
                            End If
                            RStemp.Close()

                        End If
                        RsCheck.Close()
                        x = x + 1
                    End If
                End If
                rsProdSupMegCodes.MoveNext()
            Loop
            MsgBox("Supplier Products Exported Successfully", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            ' Same counter as the other import: the failing row's position among rows with a
            ' non-empty code.
            MsgBox(x)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' For each sheet row with an Old code, renames it to New through the UpdateCodes procedure,
    ''' unless New already exists in PRODUCT_MASTER.
    ''' </summary>
    Private Sub cmdChangeCodes_Click(sender As System.Object, e As System.EventArgs) Handles cmdChangeCodes.Click
        ExcelConn()
        Dim rsExcel As New ADODB.Recordset
        Dim rs As New ADODB.Recordset

        ' Old<>'' also excludes rows where Old is null, because a comparison with null is never
        ' true.
        rsExcel.Open("Select * from [Sheet1$] where Old<>''", conntemp, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rsExcel.EOF = False Then
            Do While rsExcel.EOF = False
                rs.Open("sELECT * FROM PRODUCT_MASTER WHERE CENTRAL_PRODUCT_CODE='" & FixQuotes(rsExcel.Fields("New").Value) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                ' Only when New is not taken yet, so a rename never lands on an existing product
                ' code.
                If rs.EOF = True Then
                    ExcuteQry_SqlConn_Scalar("UpdateCodes '" & FixQuotes(rsExcel.Fields("New").Value) & "','" & FixQuotes(rsExcel.Fields("Old").Value) & "'")
                End If
                rs.Close()
                rsExcel.MoveNext()
                Conn.Close()
                ' Conn is closed and reopened after every row, with Appinfo entries filling
                ' Server, Database, Uid and Pwd. rs is opened on Conn at the top of the next pass,
                ' so Conn must be open again before looping, and it stays open after the last row.
                Conn.Open("Driver={SQL Server};Server=" & Appinfo(15) & ";Database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3))
            Loop
        End If
        rsExcel.Close()
        conntemp.Close()
        conntemp = Nothing
        ' The message is shown once all rows are done, even when every row was skipped.
        MsgBox("Updated sucessfully", MsgBoxStyle.Information, AppTitle)
    End Sub


End Class
