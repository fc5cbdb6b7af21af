' Builds and shows the product reports chosen in lstProductsMenu from one click handler shared by
' the print and email buttons. For list reports it builds a grid query and a report query that
' share one filter suffix, then passes both and a report file path to a
' frm_AccessDisplayReportGrid dialog and shows it. The email button only adds address settings
' before that same dialog opens. For labels it refills TempBarCodes from the labels grid, then
' sends the table to the Crystal report for the chosen format, on screen or to the till's barcode
' printer. A readable summary of the active filters travels with the SQL into report labels or
' columns.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports CrystalDecisions.Windows.Forms
Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender's Name tells the email button apart from the print button. The Select Case
    ''' handles categories, brands, the changes log and shelf-edge labels. Two If blocks after it
    ''' handle the price and product lists and the barcode product lists. strsqlchn and
    ''' MessageString are declared without values, so the first concatenation starts from Nothing,
    ''' which VB treats as an empty string.
    ''' </summary>
    Private Sub cmdPrintProductReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintProductReports.Click, cmdProductsEmailReport.Click
        ' The dialog is created for every menu item and disposed by End Using, including on each
        ' Exit Sub path. The label and barcode-list branches never show it, because they print
        ' through ModReports instead.
        Using frm As New frm_AccessDisplayReportGrid
        frm.ShowTree = False
        Dim strsqlchno, strsqlcho, strsqlchn, MessageString As String
        Dim crParameterFieldDefinitions As New ParameterFields()
        Dim crParameterFieldDefinition As New ParameterField()
        Dim crParameterDiscreteValue As New ParameterDiscreteValue
        Dim crParameterRangeValue As New ParameterRangeValue()

        ' The cast relies on both handled controls being Buttons. Later branches compare
        ' sendbut.Name with cmdProductsEmailReport to decide whether to attach email settings.
        Dim sendbut As Button = CType(sender, Button)

        ' Only four menu texts have Case arms here. Price List, Products List, Sales Price List
        ' and the two barcode product lists match none of them, and are handled by the If blocks
        ' after End Select, which test SelectedItem again.
        Select Case lstProductsMenu.SelectedItem

            Case "Categories List"
                frm.ReportLabel = "Products Categories List"
                ' SqlString feeds the dialog's grid and ReportSql feeds the Crystal report at
                ' ReportPath. The grid query adds an empty [Sr.No] column and renames columns for
                ' display, while the report query takes every column unchanged. Both share the
                ' same Is_Deleted and IsProduct filter and the same ordering, so grid and report
                ' list the same rows.
                frm.SqlString = "Select Category_Id1,'' as [Sr.No],Category_Name1 as [Category Name],[Description1] as Description from Product_Categories_Level1 Where Is_Deleted='N' and IsProduct=1 Order by Category_Name1"
                frm.ReportSql = "Select * from Product_Categories_Level1 Where Is_Deleted='N' and IsProduct=1  Order by Category_Name1"
                frm.ReportPath = "..\Reports\Products\crptCategoriesList_Level1.rpt"

                frm.ReportDisplay = "Products Categories List"

                frm.ReportLabel = "Products Categories List"
                ' ZoomPercentage sets the dialog's starting zoom: 55 for the category and brand
                ' lists, and 60 for the changes log and the product lists.
                frm.ZoomPercentage = 55
                frm.ShowTree = False
                ' If no address is typed, the handler warns and returns before ShowDialog, so
                ' nothing is displayed. Otherwise EmailReport and EmailAddresses are set, and the
                ' dialog opens the same way as for printing.
                If sendbut.Name = "cmdProductsEmailReport" Then
                    If cmb_Products_EmailAddresses.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If

                    frm.EmailReport = "Categories List"
                    frm.EmailAddresses = cmb_Products_EmailAddresses.Text

                End If
                frm.ReportType = "DisplayReport"
                ' ShowDialog blocks until the user closes the report window; frm is disposed when
                ' the Using block ends.
                frm.ShowDialog()

            Case "Brands List"

                frm.ReportLabel = "Brands List"
                ' Brands are read from ViewCategories12, which carries both the level-1 and
                ' level-2 names. This lets the grid show each brand beside its parent category and
                ' sort by category first, then by brand.
                frm.SqlString = "Select Category_Id2,'' as [Sr.No],Category_Name2 as [Brand Name],[Description2] as Description,Category_Name1 as Category from ViewCategories12 Order by Category_Name1,Category_Name2"
                frm.ReportSql = "Select * from ViewCategories12  Order by Category_Name1,Category_Name2"
                frm.ReportPath = "..\Reports\Products\crptCategoriesList_Level2.rpt"
                frm.ZoomPercentage = 55
                frm.ReportDisplay = "Brands List"
                If sendbut.Name = "cmdProductsEmailReport" Then
                    If cmb_Products_EmailAddresses.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If

                    frm.EmailReport = "Brands List"
                    frm.EmailAddresses = cmb_Products_EmailAddresses.Text

                End If
                frm.ReportType = "DisplayReport"
                frm.ShowDialog()

            Case "Changes Log"
                ' Reads product edits from View_LogDetails. The grid query lists PrimaryKeyValue
                ' twice: once as a leading column and once beside the description. The report
                ' query selects every view column and later gets the filter summary spliced in.
                ' Both exclude rows whose NewValue is 'M'.
                strsqlcho = "Select PrimaryKeyValue as [Product Code],'' as [Sr.No],PrimaryKeyValue as [Product Code],Product_Description as [Description],TaskDone as [Task],ColumnName as [Value Changed],PreviousValue,NewValue,ModifiedBy,ModifiedDateTime from View_LogDetails where TableChanged='Product_Master' and NewValue<>'M' "
                strsqlchno = "Select * from View_LogDetails where TableChanged='Product_Master' and NewValue<>'M' "

                ' MessageString collects one line per active filter, joined with vbLf, while
                ' strsqlchn collects the matching SQL conditions. Each If below appends to both,
                ' so the summary and the query always describe the same filters.
                MessageString = ""
                If txt_Products_CentralProductCode.Text = "" Then
                Else
                    ' Product code is an exact match on PrimaryKeyValue here, unlike the list
                    ' reports further down, which use LIKE with wildcards. Since this is the first
                    ' filter, it sets MessageString directly instead of checking for an earlier
                    ' line.
                    strsqlchn = strsqlchn & " and PrimaryKeyValue='" & FixQuotes(txt_Products_CentralProductCode.Text) & "'"
                    MessageString = "Product Code=" & txt_Products_CentralProductCode.Text
                End If


                If txt_Products_ProductName.Text = "" Then
                Else
                    ' Name and description filters wrap the text in % wildcards, so typing tea
                    ' matches any value containing tea anywhere. The summary line reads 'Product
                    ' Name like tea', preceded by vbLf when an earlier filter already wrote a
                    ' line.
                    strsqlchn = strsqlchn & " and Product_Name like '%" & FixQuotes(txt_Products_ProductName.Text) & "%'"
                    If MessageString <> "" Then
                        MessageString = MessageString & vbLf & "Product Name like " & txt_Products_ProductName.Text
                    Else
                        MessageString = "Product Name like " & txt_Products_ProductName.Text
                    End If
                End If

                If txt_Products_Description.Text = "" Then
                Else
                    strsqlchn = strsqlchn & " and Product_Description like '%" & FixQuotes(txt_Products_Description.Text) & "%'"
                    If MessageString <> "" Then
                        MessageString = MessageString & vbLf & "Description like " & txt_Products_Description.Text
                    Else
                        MessageString = "Description like " & txt_Products_Description.Text
                    End If
                End If

                ' Category and brand match whole names from the combos with '='. An empty combo
                ' text skips the filter entirely rather than matching empty names.
                If cmb_Products_CategoryLevel1.Text = "" Then
                Else
                    strsqlchn = strsqlchn & " and Category_Name1 ='" & FixQuotes(cmb_Products_CategoryLevel1.Text) & "'"
                    If MessageString <> "" Then
                        MessageString = MessageString & vbLf & "Category=" & cmb_Products_CategoryLevel1.Text
                    Else
                        MessageString = "Category=" & cmb_Products_CategoryLevel1.Text
                    End If
                End If
                If cmb_Products_CategoryLevel2.Text = "" Then
                Else
                    strsqlchn = strsqlchn & " and Category_Name2='" & FixQuotes(cmb_Products_CategoryLevel2.Text) & "'"
                    If MessageString <> "" Then
                        MessageString = MessageString & vbLf & "Brand=" & cmb_Products_CategoryLevel2.Text
                    Else
                        MessageString = "Brand=" & cmb_Products_CategoryLevel2.Text
                    End If
                End If

                If cmb_Products_SupplierName.Text = "" Then
                Else
                    strsqlchn = strsqlchn & " and Supplier_Name='" & FixQuotes(cmb_Products_SupplierName.Text) & "'"
                    If MessageString <> "" Then
                        MessageString = MessageString & vbLf & "Supplier=" & cmb_Products_SupplierName.Text
                    Else
                        MessageString = "Supplier=" & cmb_Products_SupplierName.Text
                    End If
                End If
                ' A date bound applies only when its picker's checkbox is ticked; unticked means
                ' no limit on that side. The SQL uses FormatDate, while the summary shows the
                ' picker value in VB's default date formatting.
                If dtp_Products_FromDate.Checked = True Then
                    strsqlchn = strsqlchn & " and  ModifiedDateTime>='" & FormatDate(dtp_Products_FromDate.Value) & "'"
                    If MessageString <> "" Then
                        MessageString = MessageString & vbLf & "Modified From=" & dtp_Products_FromDate.Value
                    Else
                        MessageString = "Modified From=" & dtp_Products_FromDate.Value
                    End If
                End If
                If dtp_Products_ToDate.Checked = True Then
                    ' The upper bound adds one day and uses strict less-than, so changes made at
                    ' any time on the chosen To day are included. A To value on day D becomes
                    ' ModifiedDateTime < day D+1.
                    strsqlchn = strsqlchn & " and  ModifiedDateTime<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtp_Products_ToDate.Value)) & "'"
                    If MessageString <> "" Then
                        MessageString = MessageString & vbLf & "Modified To=" & dtp_Products_ToDate.Value
                    Else
                        MessageString = "Modified To=" & dtp_Products_ToDate.Value
                    End If
                End If


                ' The same filter suffix is appended to both the grid and report queries before
                ' the shared ORDER BY. The filter block above must therefore be complete before
                ' these lines run.
                frm.SqlString = strsqlcho & strsqlchn & " Order By  Product_Description"
                strsqlchno = strsqlchno & strsqlchn & " Order By  Product_Description"
                ' Replace acts only on the first "*" in the string, which is the asterisk of
                ' "Select *". The filter summary then travels to the report as extra
                ' literal columns named Customer_FirstName, placed before and after the view's own
                ' columns.
                frm.ReportSql = Replace(strsqlchno, "*", "'" & FixQuotes(MessageString) & "' as Customer_FirstName,*,'" & FixQuotes(MessageString) & "' as Customer_FirstName", 1, 1)
                frm.ReportPath = "..\Reports\Products\crptLogChanges.rpt"
                ' For the window label the vbLf separators become commas. For example, 'Product
                ' Code=P1' and 'Supplier=S' on two lines give 'Products Changes Log Product
                ' Code=P1,Supplier=S'.
                frm.ReportLabel = "Products Changes Log " & Replace(MessageString, vbLf, ",")
                frm.ReportDisplay = "Products Changes Log "
                frm.ZoomPercentage = 60
                If MessageString = "" Then
                    MessageString = " "
                End If
                ' Same address check as the other list reports. The email name set here is
                ' 'Changes Log List', which differs from the ReportDisplay caption.
                If sendbut.Name = "cmdProductsEmailReport" Then
                    If cmb_Products_EmailAddresses.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If

                    frm.EmailReport = "Changes Log List"
                    frm.EmailAddresses = cmb_Products_EmailAddresses.Text

                End If
                frm.ReportType = "DisplayReport"
                frm.ShowDialog()
            Case "Shelf Edge Tickets"
                ' rsTemp is declared outside Try so the Catch block can reach it. Inside the Try
                ' it is used twice: first to append TempBarcodes rows, and later to read the
                ' till's barcode printer.
                Dim rsTemp As Recordset = Nothing
                Try
                    ' The wait cursor is reset both at the end of the Try and in the Catch, so it
                    ' is restored whether the labels print or fail.
                    Me.Cursor = Cursors.WaitCursor
                    rsTemp = New Recordset
                    ' TempBarCodes is emptied first so the report prints only the labels built in
                    ' this click. The recordset is then opened with a dynamic cursor and
                    ' optimistic locking so that AddNew and Update can append rows.
                    ExcuteQry_SqlConn_Scalar("Delete from TempBarCodes")
                    rsTemp.Open("Select * from TempBarcodes", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    Dim RowCount As Integer, varcount As Integer
                    Dim MyDataTable As DataTable

                    ' Placeholder rows with Barcode '.' shift the first real label to the sheet
                    ' position typed by the user. A position of 5 inserts 4 placeholders, so
                    ' labels start in the fifth slot. A value of 0 or 1 inserts none, because the
                    ' loop bound is then 0 or less.
                    For RowCount = 1 To getDecimalValue(txt_Products_LabelPosition.Text) - 1
                        ExcuteQry_SqlConn_Scalar("Insert into TempBarcodes(Barcode) values ('.')")
                    Next
                    ' Grid rows start at 1, skipping row 0. Column 2 holds the product code, 3 the
                    ' description, 4 the copy count, 5 the barcode, and 6 to 9 the offer texts. A
                    ' row is used only when it has a code and a count above zero. The inner loop
                    ' writes one row per copy, so a count of 3 yields three identical labels.
                    For RowCount = 1 To grd_Products_Labels.Rows.Count - 1
                        If Len(grd_Products_Labels(RowCount, 2)) > 0 And grd_Products_Labels(RowCount, 4) > 0 Then
                            For varcount = 1 To grd_Products_Labels(RowCount, 4)
                                ' The product lookup runs inside the copy loop, so it runs once
                                ' per label. The Option 2 query differs only by adding
                                ' Catalogue_Description as CookDescription. Both return the
                                ' pricing view's columns plus subquery columns for barcode, branch
                                ' name and email, supplier code, brand, case quantity, currency
                                ' symbol, base unit and base price.
                                If cmb_Products_Labels.Text <> "Shelf Edge Tickets 70 * 30 Option 2" Then
                                    MyDataTable = LoadDataTable("Select *,isNull((Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N' and len(Supplier_Product_Code)>3),'') as BarCode,(Select Top 1 Br_Name from Branch_Information) as BranchName,(Select Top 1 BR_EMAIL from Branch_Information) as BranchEmail,isNull((Select Top 1 Supplier_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as SupplierCode,isNull((Select Category_Name2 from Product_Categories_Level2 where Category_Id2=(Select Category_ID2 from Product_Master where Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code )),'') as Brand,isNull((Select Top 1 Unit_Of_Sale_Equivalent from Product_Supplier_BarCodes where isNull(Supplier_Code,'')<>'' and Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as CaseQty,(select currencysymbol from branch_information) as currency1,dbo.ToBaseUnitConversion(ProductUnitMeasure) as BaseUnit,dbo.ToBaseUnitPrice(Price,ProductUnitMeasure,ProductUnitSize ) as BasePrice from ViewProductsLinktoPricing where Central_Product_Code='" & FixQuotes(grd_Products_Labels(RowCount, 2)) & "'")
                                Else
                                    MyDataTable = LoadDataTable("Select *,isNull((Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N' and len(Supplier_Product_Code)>3),'') as BarCode,(Select Top 1 Br_Name from Branch_Information) as BranchName,(Select Top 1 BR_EMAIL from Branch_Information) as BranchEmail,isNull((Select Top 1 Supplier_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as SupplierCode,isNull((Select Category_Name2 from Product_Categories_Level2 where Category_Id2=(Select Category_ID2 from Product_Master where Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code )),'') as Brand,Catalogue_Description as CookDescription,isNull((Select Top 1 Unit_Of_Sale_Equivalent from Product_Supplier_BarCodes where isNull(Supplier_Code,'')<>'' and Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and Is_Deleted='N'),'') as CaseQty,(select currencysymbol from branch_information) as currency1,dbo.ToBaseUnitConversion(ProductUnitMeasure) as BaseUnit,dbo.ToBaseUnitPrice(Price,ProductUnitMeasure,ProductUnitSize ) as BasePrice from ViewProductsLinktoPricing where Central_Product_Code='" & FixQuotes(grd_Products_Labels(RowCount, 2)) & "'")

                                End If
                                ' AddNew starts a row before any lookup value is read. If
                                ' MyDataTable has no row for the code, Rows(0) throws, and the
                                ' Catch cancels this pending row and closes the recordset. Rows
                                ' already updated stay in TempBarCodes.
                                rsTemp.AddNew()
                                rsTemp.Fields("CentralCode").Value = MyDataTable.Rows(0)("Central_Product_Code")
                                ' Option 2 fills CompanyName with the product name instead of the
                                ' branch name. Description always comes from grid column 3, not
                                ' from the database.
                                If cmb_Products_Labels.Text <> "Shelf Edge Tickets 70 * 30 Option 2" Then
                                    rsTemp.Fields("Description").Value = grd_Products_Labels(RowCount, 3)
                                    rsTemp.Fields("CompanyName").Value = MyDataTable.Rows(0)("BranchName")
                                Else
                                    rsTemp.Fields("Description").Value = grd_Products_Labels(RowCount, 3)
                                    rsTemp.Fields("CompanyName").Value = MyDataTable.Rows(0)("Product_Name")
                                End If
                                rsTemp.Fields("VAT").Value = MyDataTable.Rows(0)("Vat_Percentage")
                                ' For the Dumbell label, Unit carries the currency symbol; every
                                ' other format takes the unit name from the pricing view.
                                If cmb_Products_Labels.Text = "Bar Codes Label Dumbell" Then
                                    rsTemp.Fields("Unit").Value = MyDataTable.Rows(0)("Currency1")
                                Else
                                    rsTemp.Fields("Unit").Value = MyDataTable.Rows(0)("UnitName")
                                End If
                                rsTemp.Fields("BarCode").Value = getStringValue(grd_Products_Labels(RowCount, 5), True)
                                ' SupressPrice is 0 only for 'Bar Codes 24 Per Sheet without
                                ' Price' and 1 for every other format. That format shares its
                                ' report file with the with-price variant, and this field is the
                                ' only value the build loop sets differently for it.
                                If cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet without Price" Then
                                    rsTemp.Fields("SupressPrice").Value = 0
                                Else
                                    rsTemp.Fields("SupressPrice").Value = 1
                                End If
                                rsTemp.Fields("Category").Value = MyDataTable.Rows(0)("Category_Name1")

                                rsTemp.Fields("URL").Value = MyDataTable.Rows(0)("BranchEmail")
                                ' A non-empty supplier code prefixes the central code with a
                                ' slash: supplier S12 and product P100 give 'S12/P100'. With no
                                ' supplier code the field is just 'P100'.
                                rsTemp.Fields("Supplierproduct_Code").Value = IIf(Len(MyDataTable.Rows(0)("SupplierCode")) > 0, MyDataTable.Rows(0)("SupplierCode") & "/", "") & MyDataTable.Rows(0)("Central_Product_Code")
                                rsTemp.Fields("Brand").Value = getStringValue(MyDataTable.Rows(0)("Brand"), True)
                                ' Offer texts come straight from grid columns 6 to 9 rather than
                                ' from the database, so they hold whatever the labels grid
                                ' contains.
                                rsTemp.Fields("OfferDesc1").Value = getStringValue(grd_Products_Labels(RowCount, 6), False)
                                rsTemp.Fields("OfferDesc2").Value = getStringValue(grd_Products_Labels(RowCount, 7), False)
                                rsTemp.Fields("OfferDesc3").Value = getStringValue(grd_Products_Labels(RowCount, 8), False)
                                rsTemp.Fields("OfferDesc4").Value = getStringValue(grd_Products_Labels(RowCount, 9), False)
                                ' Case quantity, unit size, measure, base unit, base price and
                                ' currency symbol are copied from the lookup's first row. Numeric
                                ' fields pass through getDecimalValue and text fields through
                                ' getStringValue.
                                rsTemp.Fields("PackQty").Value = getStringValue(MyDataTable.Rows(0)("CaseQty"), True)
                                rsTemp.Fields("ProductUnitQty").Value = getDecimalValue(MyDataTable.Rows(0)("ProductUnitSize"))
                                rsTemp.Fields("ProductUnitMeasure").Value = getStringValue(MyDataTable.Rows(0)("ProductUnitMeasure"), True)
                                rsTemp.Fields("BaseUnitofMeasure").Value = getStringValue(MyDataTable.Rows(0)("BaseUnit"), True)
                                rsTemp.Fields("BaseUnitVal").Value = getDecimalValue(MyDataTable.Rows(0)("BasePrice"))
                                rsTemp.Fields("CurrencySymbol1").Value = getStringValue(MyDataTable.Rows(0)("currency1"), True)
                                ' These three locals are redeclared on each pass of the copy loop,
                                ' so each label starts from zero values.
                                Dim baseprice As Double = 0
                                Dim baseunit As String = ""
                                Dim priceRow As Integer = 0
                                ' Only the first six rows are used: row k fills Price(k+1) and
                                ' NumberOfItems(k+1). An error setting these fields is swallowed, so a
                                ' missing PriceN or NumberOfItemsN column skips that slot instead of
                                ' stopping the label.
                                For priceRow = 0 To MyDataTable.Rows.Count - 1
                                    If priceRow < 6 Then
                                        Try

                                            rsTemp.Fields("Price" & priceRow + 1).Value = MyDataTable.Rows(priceRow)("Price")
                                            rsTemp.Fields("NumberOfItems" & priceRow + 1).Value = MyDataTable.Rows(priceRow)("Number_Of_Items")


                                        Catch
                                        End Try
                                    End If
                                Next
                                ' The per-unit line is built only when BasePrice is non-zero. For
                                ' ml or gms it is currency, price, two spaces, 'per' and the base
                                ' unit, as in '$2.5  per X'. For pack it omits 'per', giving '$2.5
                                ' X'. Other measures with a non-zero price leave displayinbaseunit
                                ' unset; a zero price writes an empty string.
                                baseprice = getDecimalValue(MyDataTable.Rows(0)("BasePrice"))
                                baseunit = getStringValue(MyDataTable.Rows(0)("ProductUnitMeasure"), True).ToString
                                If baseprice <> 0 Then
                                    If baseunit = "ml" Or baseunit = "gms" Then
                                        rsTemp.Fields("displayinbaseunit").Value = getStringValue(MyDataTable.Rows(0)("currency1"), True) & baseprice & "  per " & getStringValue(MyDataTable.Rows(0)("BaseUnit"), True)


                                    ElseIf getStringValue(MyDataTable.Rows(0)("ProductUnitMeasure"), True) = "pack" Then
                                        rsTemp.Fields("displayinbaseunit").Value = getStringValue(MyDataTable.Rows(0)("currency1"), True) & baseprice & " " & getStringValue(MyDataTable.Rows(0)("BaseUnit"), True)
                                    End If
                                Else
                                    rsTemp.Fields("displayinbaseunit").Value = ""
                                End If
                                ' Update commits this label row. The lookup table is disposed on
                                ' every copy because the next pass loads a new one.
                                rsTemp.Update()
                                MyDataTable.Dispose()
                            Next
                        End If

                    Next
                    ' The write recordset is closed before any report runs, so reports read a
                    ' complete TempBarCodes table and rsTemp is free to be reassigned to the
                    ' printer lookup.
                    rsTemp.Close()

                    ' Each label format maps to one report file, and every report reads the whole
                    ' TempBarCodes table. Sheet formats are shown on screen through DisplayReport
                    ' at 55% zoom. Roll formats look up the barcode printer and print directly. A
                    ' format text that matches no branch fills TempBarCodes but prints nothing.
                    If cmb_Products_Labels.Text = "Shelf Edge Tickets" Then

                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crptShelfEdgeTickets_Small.rpt", False, 55, "Shelf Edge Tickets ")
                    ElseIf cmb_Products_Labels.Text = "Zone Bas Labels" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crptShelfEdgeTickets_ZoneBas.rpt", False, 55, "Zone Bas Lbels")
                    ElseIf cmb_Products_Labels.Text = "Bar Codes 27 Per Sheet" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet with Price 58 * 32" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_24_Price_58_32.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 4 Per Sheet" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_AAN004.rpt", False, 55, "Bar Codes")
                    ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 1 Per Sheet" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4SizeDisplayBanners_AAR001.rpt", False, 55, "Bar Codes")
                    ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 8 Per Sheet" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_AAS008.rpt", False, 55, "Bar Codes")
                    ElseIf cmb_Products_Labels.Text = "Bar Codes 14 Per Sheet with Price" Or cmb_Products_Labels.Text = "BarCodes 14 per Sheet Multi Price" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_AAR014.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 75 * 40" Then
                        ' The printer name comes from TillSettings for the till whose number is
                        ' AppInfo(4). With no row, the user is told to set one and nothing prints.
                        ' With Individual ticked, PrintIndividualLabels gets the printer and
                        ' report path; otherwise PrintReporttoPrinter sends the whole table as one
                        ' job.
                        rsTemp = FetchRs("Select BarCodePrinter from TillSettings where TillNo='" & AppInfo(4) & "'")
                        If rsTemp.EOF = False Then
                            If chk_Products_Individual.Checked = False Then
                                ModReports.PrintReporttoPrinter("Select * from TempBarCodes ", "..\Reports\Products\crpt_A4BarCodes_75_40.rpt", rsTemp.Fields(0).Value, 1, "")
                            Else
                                PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_A4BarCodes_75_40.rpt")
                            End If
                        Else
                            MsgBox("Please select the Bar code Printer in Till Settings", MsgBoxStyle.Information, AppTitle)
                        End If
                        rsTemp.Close()
                    ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 2 Per Sheet Was/Now" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_AAR002.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Bar Codes 27 Per Sheet with Price" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes_27WithPrice.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_24.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Bar Codes 65 Per Sheet" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_65.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Bar Codes 21 Per Sheet with Price" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_21_Price.rpt", False, 55, "Bar Codes")
                    ElseIf cmb_Products_Labels.Text = "Bar Codes 21 Per Sheet Multi Price" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_21_MultiPrice.rpt", False, 55, "Bar Codes")


                    ElseIf cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet with Price" Or cmb_Products_Labels.Text = "Bar Codes 24 Per Sheet without Price" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_24_Price.rpt", False, 55, "Bar Codes")
                    ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 70 * 30" Then
                        ' The 70 * 30 format is shown on screen first. When a printer is set for
                        ' the till, it is then also sent to that printer.
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\ShelfEdge7030.rpt", False, 55, "Bar Codes")
                        rsTemp = FetchRs("Select BarCodePrinter from TillSettings where TillNo='" & AppInfo(4) & "'")
                        If rsTemp.EOF = False Then
                            If chk_Products_Individual.Checked = False Then
                                ModReports.PrintReporttoPrinter("Select * from TempBarCodes ", "..\Reports\Products\ShelfEdge7030.rpt", rsTemp.Fields(0).Value, 1, "")
                            Else
                                PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\ShelfEdge7030.rpt")
                            End If
                        Else
                            MsgBox("Please select the Bar code Printer in Till Settings", MsgBoxStyle.Information, AppTitle)
                        End If
                        rsTemp.Close()
                    ElseIf cmb_Products_Labels.Text = "Bar Codes 65 Per Sheet with Price" Then
                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\crpt_A4BarCodes_65_withPrice.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Shelf Edge Tickets 70 * 30 Option 2" Then

                        ModReports.DisplayReport("Select * from TempBarCodes", "..\Reports\Products\ShelfEdge7cm3cm.rpt", False, 55, "Bar Codes")

                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 50 * 25" Then

                        Dim rsLabels1 As Recordset
                        rsLabels1 = New ADODB.Recordset
                        rsTemp = FetchRs("Select BarCodePrinter from TillSettings where TillNo='" & AppInfo(4) & "'")
                        If rsTemp.EOF = False Then
                            If chk_Products_Individual.Checked = False Then
                                ModReports.PrintReporttoPrinter("Select * from TempBarCodes ", "..\Reports\Products\crpt1.rpt", rsTemp.Fields(0).Value, 1, "")
                            Else
                                PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt1.rpt")
                            End If
                        Else
                            MsgBox("Please select the Bar code Printer in Till Settings", MsgBoxStyle.Information, AppTitle)
                        End If
                        rsTemp.Close()
                    ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Format 2" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 with price" Or cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 without price" Or cmb_Products_Labels.Text = "Bar Codes Label Dumbell" Or cmb_Products_Labels.Text = "Bar codes Label for Roll 76 * 38" Or cmb_Products_Labels.Text = "Bar codes Label for Roll 31 * 22" Then
                        Dim rsLabels2 As Recordset
                        rsLabels2 = New ADODB.Recordset
                        rsTemp = FetchRs("Select BarCodePrinter from TillSettings where TillNo='" & AppInfo(4) & "'")
                        If rsTemp.EOF = False Then

                            If cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36" Then
                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36.rpt")
                                End If
                            ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Format 2" Then

                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36_Format2.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36_Format2.rpt")
                                End If
                            ElseIf cmb_Products_Labels.Text = "Bar codes Label for Roll 76 * 38" Then

                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 76_38.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 76_38.rpt")
                                End If
                            ElseIf cmb_Products_Labels.Text = "Bar codes Label for Roll 31 * 22" Then
                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 31_22.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 31_22.rpt")
                                End If

                            ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now" Then
                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36_Format3.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36_Format3.rpt")
                                End If
                            ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy" Then
                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 55_36_Format4.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 55_36_Format4.rpt")
                                End If
                            ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 with price" Then

                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 38_25.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 38_25.rpt")
                                End If

                            ElseIf cmb_Products_Labels.Text = "Bar Codes Label for Roll 38 * 25 without price" Then
                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crpt_BarCodes 38_25_withoutprice.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crpt_BarCodes 38_25_withoutprice.rpt")
                                End If
                            ElseIf cmb_Products_Labels.Text = "Bar Codes Label Dumbell" Then
                                If chk_Products_Individual.Checked = False Then
                                    ModReports.PrintReporttoPrinter("Select * from TempBarCodes", "..\Reports\Products\crptJewelleryTag.rpt", rsTemp.Fields(0).Value, 1, "")
                                Else
                                    PrintIndividualLabels(rsTemp.Fields(0).Value, "..\Reports\Products\crptJewelleryTag.rpt")
                                End If

                            End If

                        Else
                            MsgBox("Please select the Bar code Printer in Till Settings", MsgBoxStyle.Information, AppTitle)
                        End If
                        rsTemp.Close()
                    End If

                    Me.Cursor = Cursors.Default
                Catch ex As Exception
                    ' The recordset is cleaned up only if it is still open. A half-filled AddNew
                    ' row is cancelled before closing, then the cursor is reset and the exception
                    ' message shown. Rows already written stay in TempBarCodes until the next run
                    ' deletes them.
                    If rsTemp IsNot Nothing AndAlso rsTemp.State = ObjectStateEnum.adStateOpen Then
                        If rsTemp.EditMode = EditModeEnum.adEditAdd Then rsTemp.CancelUpdate()
                        rsTemp.Close()
                    End If
                    Me.Cursor = Cursors.Default
                    MsgBox("Error in Printing Labels " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
        End Select
        ' These three list reports share filter building and query layout. No Case arm matched
        ' them, so strsqlchn and MessageString are still unset when this block starts.
        If lstProductsMenu.SelectedItem = "Price List" Or lstProductsMenu.SelectedItem = "Products List" Or "Sales Price List" = lstProductsMenu.SelectedItem Then
            If PriceType = "Wholesale" Then

                ' For wholesale pricing the summary starts with 'WholesaleTax'; otherwise it is
                ' still empty here. The next line prefixes 'SearchCriteria : ', so the summary is
                ' non-empty from then on and each filter appends after a vbLf. For example, a
                ' retail run with code AB gives 'SearchCriteria : ' followed by a new line
                ' 'Product Code like AB'.
                MessageString = "WholesaleTax"
            Else

            End If
            MessageString = "SearchCriteria : " & MessageString

            If txt_Products_CentralProductCode.Text = "" Then
            Else
                ' These reports match product code with LIKE and wildcards on
                ' Central_Product_Code, so 'AB' also finds 'XAB1'.
                strsqlchn = strsqlchn & " and Central_Product_Code like '%" & FixQuotes(txt_Products_CentralProductCode.Text) & "%'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Product Code like " & txt_Products_CentralProductCode.Text
                Else
                    MessageString = "Product Code like " & txt_Products_CentralProductCode.Text
                End If
            End If


            If txt_Products_ProductName.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Product_Name like '%" & FixQuotes(txt_Products_ProductName.Text) & "%'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Product Name like " & txt_Products_ProductName.Text
                Else
                    MessageString = "Product Name like " & txt_Products_ProductName.Text
                End If
            End If

            If txt_Products_Description.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Product_Description like '%" & FixQuotes(txt_Products_Description.Text) & "%'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Description like " & txt_Products_Description.Text
                Else
                    MessageString = "Description like " & txt_Products_Description.Text
                End If
            End If

            If cmb_Products_CategoryLevel1.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Category_Name1 ='" & FixQuotes(cmb_Products_CategoryLevel1.Text) & "'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Category=" & cmb_Products_CategoryLevel1.Text
                Else
                    MessageString = "Category=" & cmb_Products_CategoryLevel1.Text
                End If
            End If
            If cmb_Products_CategoryLevel2.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Category_Name2='" & FixQuotes(cmb_Products_CategoryLevel2.Text) & "'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Brand=" & cmb_Products_CategoryLevel2.Text
                Else
                    MessageString = "Brand=" & cmb_Products_CategoryLevel2.Text
                End If
            End If
            ' The subcategory filter resolves to product codes through
            ' Product_Master.subcategoryid. It matches the subcategory name together with the
            ' level-1 category combo text, so the category combo also takes part in this
            ' condition.
            If cmb_Products_SubCategories.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and central_product_code in (select central_product_code from product_master where subcategoryid in (SELECT  Category_Id2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where  Category_Name2='" & FixQuotes(cmb_Products_SubCategories.Text) & "' and Category_Name1='" & FixQuotes(cmb_Products_CategoryLevel1.Text) & "' and IsProduct=1  and SubCategories.Is_Deleted='N')) "
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Subcategory=" & cmb_Products_SubCategories.Text
                Else
                    MessageString = "Subcategory=" & cmb_Products_SubCategories.Text
                End If
            End If
            ' Supplier is matched by name on the view's Supplier_Name column here. The barcode
            ' lists below instead go through supplier_details and Product_supplier_barcodes.
            If cmb_Products_SupplierName.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Supplier_Name='" & FixQuotes(cmb_Products_SupplierName.Text) & "'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Supplier=" & cmb_Products_SupplierName.Text
                Else
                    MessageString = "Supplier=" & cmb_Products_SupplierName.Text
                End If
            End If
            MessageString = MessageString
            ' Each report query embeds the finished summary as a literal column named
            ' Supplier_Name, so the Crystal report receives the criteria. The filter block above
            ' therefore has to run before these strings are built; the grid queries carry no such
            ' column.
            If lstProductsMenu.SelectedItem = "Price List" Then
                strsqlcho = "Select distinct Central_Product_Code as [Product Code],'' as [Sr.No],Central_Product_Code as [Product Code],Product_Description as [Description],Cost_Price as [Cost Price],MaxPrice,MinPrice,AvgPrice from View_rptPricingReport where 1=1"
                strsqlchno = "Select distinct Central_Product_Code,Product_Description,Stock_Max_Level,Reorder_Level,Category_Name2,Unit_Name,MaxPrice,AvgPrice,MinPrice,cOST_pRICE,vAT_pERCENTAGE,'" & FixQuotes(MessageString) & "'  as Supplier_Name from View_rptPricingReport where 1=1"
            End If
            If lstProductsMenu.SelectedItem = "Products List" Then
                strsqlcho = "Select distinct Central_Product_Code as [Product Code],Product_Description as [Description],Category_Name1 as [Category],Category_Name2 as Brand,Unit_Name as [Unit Name],vat_percentage,Cost_Price,MinPrice from View_rptPricingReport where 1=1"
                strsqlchno = "Select distinct Central_Product_Code,Product_Description,Stock_Max_Level,Reorder_Level,Category_Name1,'" & FixQuotes(MessageString) & "' as Product_Name,'" & FixQuotes(MessageString) & "' as Product_Name,Category_Name2,Unit_Name,isNull(Physical_Qty,0) as Physical_Qty,vat_percentage,Cost_Price,MinPrice,'" & FixQuotes(MessageString) & "'  as Supplier_Name  from View_rptPricingReport where 1=1"
            End If
            ' Sales Price List uses the same grid query as Price List. Its report query adds
            ' Category_Name1, and it uses a different report file below.
            If lstProductsMenu.SelectedItem = "Sales Price List" Then
                strsqlcho = "Select distinct Central_Product_Code as [Product Code],'' as [Sr.No],Central_Product_Code as [Product Code],Product_Description as [Description],Cost_Price as [Cost Price],MaxPrice,MinPrice,AvgPrice from View_rptPricingReport where 1=1"
                strsqlchno = "Select distinct Central_Product_Code,Product_Description,Stock_Max_Level,Reorder_Level,Category_Name1,Category_Name2,Unit_Name,MaxPrice,AvgPrice,MinPrice,cOST_pRICE,vAT_pERCENTAGE,'" & FixQuotes(MessageString) & "'  as Supplier_Name from View_rptPricingReport where 1=1"
            End If
            ' This block reassigns both strings for Products List; because it runs after the
            ' earlier Products List block, these values are the ones used below.
            If lstProductsMenu.SelectedItem = "Products List" Then
                strsqlcho = "Select distinct Central_Product_Code as [Product Code],Product_Description as [Description],Category_Name1 as [Category],Category_Name2 as Brand,Unit_Name as [Unit Name],vat_percentage,Cost_Price,MinPrice from View_rptPricingReport where 1=1"
                strsqlchno = "Select distinct Central_Product_Code,Product_Description,Stock_Max_Level,Reorder_Level,Category_Name1,Category_Name2,Unit_Name,isNull(Physical_Qty,0) as Physical_Qty,vat_percentage,Cost_Price,MinPrice,'" & FixQuotes(MessageString) & "'  as Supplier_Name  from View_rptPricingReport where 1=1"

            End If


            ' Every query ends in 'where 1=1' and every filter condition begins with ' and'. Any
            ' subset of filters, including none, can therefore be appended without special cases.
            frm.SqlString = strsqlcho & strsqlchn & " Order By  Product_Description"
            frm.ReportSql = strsqlchno & strsqlchn & " Order By  Product_Description"
            If lstProductsMenu.SelectedItem = "Price List" Then
                frm.ReportPath = "..\Reports\Products\crptPricingReport.rpt"
                frm.ReportLabel = "Products Price List for " & Replace(MessageString, vbLf, ",")
                frm.ReportDisplay = "Pricing Report"
            End If
            If "Sales Price List" = lstProductsMenu.SelectedItem Then

                frm.ReportPath = "..\Reports\Products\crptSalesPricingReport.rpt"
                frm.ReportLabel = "Products Price List for " & Replace(MessageString, vbLf, ",")
                frm.ReportDisplay = "Sales Pricing Report"

            End If
            If "Products List" = lstProductsMenu.SelectedItem Then
                ' With CSV export ticked, the grid query is written to ProductFile.csv and the
                ' handler returns before any dialog is shown. The Using block still disposes frm.
                If chk_Products_Exporttocsv.Checked = True Then
                    Me.Cursor = Cursors.Default

                    ExporttoCSV("ProductFile.csv", strsqlcho & strsqlchn & " Order By  Product_Description", True, False, "Sr.No", "")
                    Exit Sub
                End If
                frm.ReportPath = "..\Reports\Products\crptProductsList.rpt"
                frm.ReportDisplay = "Products List Report"
            End If
            frm.ZoomPercentage = 60
            ' EmailReport copies ReportDisplay, so it depends on the report-specific assignments
            ' above having run first. For Products List this gives 'Products List Report'.
            If sendbut.Name = "cmdProductsEmailReport" Then
                If cmb_Products_EmailAddresses.Text = "" Then
                    MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If

                frm.EmailReport = frm.ReportDisplay
                frm.EmailAddresses = cmb_Products_EmailAddresses.Text

            End If

            frm.ReportType = "DisplayReport"
            frm.ShowDialog()
        End If

        ' The barcode product lists read whole rows from one of two views and build their own
        ' filters. MessageString is reset here, so the first active filter starts the summary with
        ' no prefix.
        If lstProductsMenu.SelectedItem = "Products List with Barcodes and Promotions" Or lstProductsMenu.SelectedItem = "Products List with Barcodes" Then
            If lstProductsMenu.SelectedItem = "Products List with Barcodes and Promotions" Then
                strsqlcho = "Select * from View_AllProductCustomizedReport where 1=1"
            ElseIf lstProductsMenu.SelectedItem = "Products List with Barcodes" Then
                strsqlcho = "Select * from ViewProductsList_getbarcodesbycolumn1 where 1=1"
            End If
            MessageString = ""
            If txt_Products_CentralProductCode.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Central_Product_Code like '%" & FixQuotes(txt_Products_CentralProductCode.Text) & "%'"
                MessageString = "Product Code like " & txt_Products_CentralProductCode.Text
            End If


            If txt_Products_ProductName.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Product_Name like '%" & FixQuotes(txt_Products_ProductName.Text) & "%'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Product Name like " & txt_Products_ProductName.Text
                Else
                    MessageString = "Product Name like " & txt_Products_ProductName.Text
                End If
            End If

            If txt_Products_Description.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Product_Description like '%" & FixQuotes(txt_Products_Description.Text) & "%'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Description like " & txt_Products_Description.Text
                Else
                    MessageString = "Description like " & txt_Products_Description.Text
                End If
            End If

            If cmb_Products_CategoryLevel1.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Category_Name1 ='" & FixQuotes(cmb_Products_CategoryLevel1.Text) & "'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Category=" & cmb_Products_CategoryLevel1.Text
                Else
                    MessageString = "Category=" & cmb_Products_CategoryLevel1.Text
                End If
            End If
            If cmb_Products_CategoryLevel2.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and Category_Name2='" & FixQuotes(cmb_Products_CategoryLevel2.Text) & "'"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Brand=" & cmb_Products_CategoryLevel2.Text
                Else
                    MessageString = "Brand=" & cmb_Products_CategoryLevel2.Text
                End If
            End If
            If cmb_Products_SubCategories.Text = "" Then
            Else
                strsqlchn = strsqlchn & " and central_product_code in (select central_product_code from product_master where subcategoryid in (SELECT  Category_Id2 FROM Product_Categories_Level1 INNER JOIN SubCategories ON Product_Categories_Level1.Category_Id1 = SubCategories.Category_ID1 where  Category_Name2='" & FixQuotes(cmb_Products_SubCategories.Text) & "' and Category_Name1='" & FixQuotes(cmb_Products_CategoryLevel1.Text) & "' and IsProduct=1  and SubCategories.Is_Deleted='N')) "
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Subcategory=" & cmb_Products_SubCategories.Text
                Else
                    MessageString = "Subcategory=" & cmb_Products_SubCategories.Text
                End If
            End If
            If cmb_Products_SupplierName.Text = "" Then
            Else
                ' Supplier filtering takes the supplier codes for the name from supplier_details.
                ' It then keeps products that a Product_supplier_barcodes row not marked deleted
                ' links to one of those codes.
                strsqlchn = strsqlchn & " and Central_Product_Code in (select CentralProductcode from Product_supplier_barcodes where is_deleted='N' and supplier_code in (select supplier_code from supplier_details where Supplier_Name='" & FixQuotes(cmb_Products_SupplierName.Text) & "'))"
                If MessageString <> "" Then
                    MessageString = MessageString & vbLf & "Supplier=" & cmb_Products_SupplierName.Text
                Else
                    MessageString = "Supplier=" & cmb_Products_SupplierName.Text
                End If
            End If

            ' The promotions list sets only ReportSql, with no grid SqlString, and passes the
            ' summary through Paramater1. An empty summary becomes a single space, so that
            ' parameter never receives an empty string.
            If lstProductsMenu.SelectedItem = "Products List with Barcodes and Promotions" Then
                frm.ReportSql = strsqlcho & strsqlchn & " Order By  Product_Description"
                frm.ZoomPercentage = 60
                frm.ReportPath = "..\Reports\Products\crptProductsListCustomized.rpt"
                frm.ReportLabel = "Products Price List for " & Replace(MessageString, vbLf, ",")
                frm.ReportDisplay = "Sales Pricing Report"
                If MessageString = "" Then
                    MessageString = " "
                End If
                frm.Paramater1 = MessageString
                frm.ReportType = "DisplayReport"
                If sendbut.Name = "cmdProductsEmailReport" Then
                    If cmb_Products_EmailAddresses.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If

                    frm.EmailReport = "Sales Pricing Report"
                    frm.EmailAddresses = cmb_Products_EmailAddresses.Text

                End If
                frm.ShowDialog()
            ElseIf lstProductsMenu.SelectedItem = "Products List with Barcodes" Then
                ' The summary, with vbLf turned into commas, becomes a leading product_name column
                ' by replacing the '*' of 'Select *'. This runs before strsqlchn is appended, so
                ' asterisks typed into filter text are untouched.
                strsqlcho = Replace(strsqlcho, "*", "'" & FixQuotes(Replace(MessageString, vbLf, ",")) & "' as product_name,*")
                Dim stremail As String
                If sendbut.Name = "cmdProductsEmailReport" Then
                    If cmb_Products_EmailAddresses.Text = "" Then
                        MsgBox("Please enter email address", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                    ' stremail stays unset when printing. For email it becomes the menu text plus
                    ' getstringvaluefordatetime(), and DisplayReportwithSubReport receives that
                    ' same name. The file Export\<name>.pdf under the startup path is then
                    ' attached.
                    stremail = lstProductsMenu.SelectedItem & getstringvaluefordatetime()

                End If
                ' The report runs with a BranchDetails subreport fed from Branch_Information,
                ' sorted by category and then description, at 60% zoom.
                ModReports.DisplayReportwithSubReport(strsqlcho & strsqlchn & " Order by Category_Name1,Product_Description", "..\Reports\Products\crptProductsList_Barcode.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", stremail)
                ' An unset stremail compares equal to an empty string in VB, so printing never
                ' reaches the email step. An empty return from sendemail is treated as success;
                ' any other result shows no message here.
                If stremail <> "" Then
                    Dim attfiles As New ArrayList
                    attfiles.Add(Application.StartupPath & "\Export\" & stremail & ".pdf")
                    If sendemail(cmb_Products_EmailAddresses.Text, lstProductsMenu.SelectedItem, "", attfiles, "", "", lstProductsMenu.SelectedItem) = "" Then
                        MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
                    End If
                End If
            End If

        End If

        End Using
    End Sub

End Class
