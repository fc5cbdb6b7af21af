' Holds application-wide settings as module properties, with helpers for SQL Server queries,
' printer paper sizes, value conversion and WinForms controls. Most SQL helpers share the module
' connection conn_sql, which Open_SqlConnection1 builds from sqlstr, so sqlstr must be set before
' any query runs. LoadDataTable and ExcuteQry_SqlConn_Scalar open the connection and close it
' again after each call. LoadDataTable_1 and ExcuteQry_SqlConn_Scalar_1 leave it open.
' LoadCombo_Sql and FillGrid_Sql read through LoadDataTable, so a failed query reaches them as
' Nothing rather than as an exception.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.io
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ADODB
Imports System.Management
Imports System.ServiceModel
Imports System.ServiceModel.Description
Partial Public Module modTeldeNia

    ''' <summary>
    ''' Settings are plain auto-properties with no parsing or validation; each is Nothing until code
    ''' elsewhere assigns it, so callers compare the raw text themselves.
    ''' </summary>
    Public Property DisplayVATBreakDownOnReceipt As String
    Public Property TAXTerminology As String
    Public Property GenerateBatchNoProductionScreen As String
    Public Property ProductionScreen As String
    Public Property BatchNoMandatory As String
    Public Property ManageBatchNo As String
    Public Property CatalogueusedasRecipe As String
    Public Property WEIGHTSTOCKINPRODUCTSLIST As String
    Public Property CataloguePageNo_Aisle As String
    Public Property PriceType As String
    Public Property Hasstocktakebysupplier As String
    Public Property HODB As String
    Public Property ColorSchemeID As String


    ''' <summary>
    ''' Returns a "width X height" string, or "" when nothing matches. A matching entry in
    ''' dteposPrinters overrides the installed-printer result. For example, a Reason of "RECEIPT/80
    ''' X 297" gives "80 X 297" when printerName is "receipt".
    ''' </summary>
    Public Function getDimensions(ByVal printerName As String) As String
        Dim dimStr As String = ""
        Dim prnDoc As New System.Drawing.Printing.PrintDocument()
        Dim cPrinter As String = printerName.Trim
        For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ' The length check stops a blank name from matching the first installed printer, since
            ' every string contains "". The match is a case-insensitive substring, so the first
            ' printer whose name contains the argument wins.
            If printer.ToUpper.Contains(cPrinter.ToUpper) And cPrinter.Length > 0 Then
                prnDoc.PrinterSettings.PrinterName = printer
                ' PaperSize Width and Height come from System.Drawing, which measures them in
                ' hundredths of an inch.
                dimStr = prnDoc.DefaultPageSettings.PaperSize.Width.ToString & " X " & prnDoc.DefaultPageSettings.PaperSize.Height.ToString
                Exit For
            End If
        Next
        ' Errors from the table lookup are swallowed, so the installed-printer result (or "") is
        ' still returned.
        Try
            If dteposPrinters IsNot Nothing Then
                For i As Integer = 0 To dteposPrinters.Rows.Count - 1
                    ' Reason is split on "/", and the last part is used as the size. Text with no
                    ' "/" is a single part, so a matching row returns the printer name itself.
                    Dim x = dteposPrinters.Rows(i)("Reason").ToString.Split("/")
                    ' Unlike the scan above, this compares against the untrimmed printerName and
                    ' needs an exact, case-insensitive match.
                    If x(LBound(x)).ToString.ToUpper = printerName.ToUpper Then
                        dimStr = x(UBound(x))
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        Return dimStr
    End Function

    Public Property ReceiptPaperSize As String

    Public Property AdminMenuHeight1 As Integer

    Public Property HOPromotionByStoreMgmt As String
    Public Property HasMandatoryUnitofMeasure As String
    Public Property AccessRightsbyGroup As String
    Public Property HitParadesIncStocks As String

    Public Property SalesV1 As String

    Public Property AdminMenuHeight As Integer
    Public Property Web_Stock_Pickup_Management As String
    Public Property ApplyWeightedAvgCostPriceatGRN As String
    Public Property ProductsListwithBarcodes As String
    Public Property CreateCreditNoteonPOVariance As String
    Public Property CataloguePgno_Mandatory As String
    Public Property HasMultiUpdatefromPromoDateRange As String
    Public Property HasProductGroupingDisc As String
    Public Property RestrictCategoriesfromDiscounting As String
    Public Property NonSellingwithLastSold As String
    Public Property StockValuationReportbyExpiryDate As String
    Public Property UpdateCostPriceattimeofGRN As String
    Public Property eanbarcode As String
    Public Property SHOWRECOMMENDEDRETAILPRICE As String
    Public Property HASSTOCKTAKEV2 As String
    Public Property HASBLUETOOTHONSTOCKLINE As String
    Public Property HASSTOCKTAKEV2_ShowAllLines As String
    Public Property STOCKTAKEADJUSTMENTFROMHO As String
    Public Property Delete_Products_on_Family_Grouping As String
    Public Property ProductReportsExporttocsv As String
    Public Property ExcludePayOut_SalesSummary As String

    Public Property CAPTURELOG_AGERESTRICTION As String
    Public Sub SetControlVisibility(ByVal ctrl As Control, ByVal visibility As Boolean)

        ctrl.Visible = visibility

    End Sub
    Public Property SHOW_AVGCOST_PRODUCTSCREEN As String
    Public Property CLOUDSPASALESREPORT As String

    Public Property HasZeroOutStock As String
    Public Property DisplayVAT_Reconciliation As String

    Public Property SHOWMODIFIEDPRICECHECKBOX As String
    Public Property UPDATE_RECONCILIATION_RESILIENCE_TILLS As String
    Public Property HasGRNRETURNS As String
    Public Property THYRGON As String
    Public Property HasLoyalty As String

    Public Property ShowInstratCodeReport As String
    Public Property Display_Suppliercostprice_Productscreen As String
    Public Property salessummaryLookUp_SP As String
    Public Property DisplayNewStockIn As String
    Public Property GetExistingExpiryDateLines As String
    Public Property ProductsListwithBarcodesandPromotions As String
    Public Property ManageExpiryDates As String
    Public Property VN As String
    Public Property VNO As String
    Public Property ActivateTransferonPDA As String

    Public Property CustomersCSVExport As String

    Public Property HasSuggestedOrder As String
    Public Property DisableProductPopUp As String
    Public Property ActivateStockValuationCSV As String
    Public Property ActivateGRNWithoutPO As String
    Public Property DoNotGetPreviousPOValues As String
    Public Property ActivateReconciliation As String
    Public Property CustomerStatementIncVAT As String

    Public Property ProductMasterBranchwise As String
    Public Property SALESSUMMARYCSV As String
    Public Property ShowNonWeightBarcode As String
    Public Property Activate_Dateon_CustomerOutstandingInvoicesReport As String
    Public Property AllowExcessQtysonGRN As String
    Public Property DonotDisplaySwipeButtononHasBiometric As String
    Public Property HasBiometric As String
    Public Property AskatGRNtoCancelOrder As String

    Public Property ExcludePayPointPayZonePayOut_SalesCategoriesSummary As String
    Public Property Magazine_InvoicePrinting_Off As String
    Public Property Product_Stock_Levels_by_date As String
    Public Property ALLOW0QTYSINPO As String
    Public Property CAPTUREITEMFAULTY As String
    Public Property SubTaxLevels As String
    Public Property POReport_Sorting As String
    Public Property DisplayLinkedProductsonGRN As String
    Public Property Add0infrontofBarcode As String
    Public Property DoNotDisplayEOD As String
    Public Property CashingUpfromBO As String
    Public Property POITEMS_SUPPLIERONLY As String
    Public Property PriceControlledbyStore As String
    Public Property ExporttoWeighingScale As String
    ''' <summary>
    ''' Sets Enabled only on the group's direct children. In WinForms, a disabled child container
    ''' also disables the controls inside it.
    ''' </summary>
    Public Sub DisableGroupControls(ByVal grp1 As GroupBox, ByVal enablestatus As Boolean)
        For Each ctrl As Control In grp1.Controls
            ctrl.Enabled = enablestatus
        Next

    End Sub

    ''' <summary>
    ''' Each call passes a table name, a column name and a SQL Server type to
    ''' CheckandAddDatabaseColumn. The BatchNo column is requested on three tables with the same
    ''' nvarchar(50) type.
    ''' </summary>
    Public Sub AddDatabaseChanges()
        CheckandAddDatabaseColumn("Branch_Information", "BranchLogo", "Image")
        CheckandAddDatabaseColumn("Product_StockList", "BatchNo", "nvarchar(50)")
        CheckandAddDatabaseColumn("Stock_Transactions", "BatchNo", "nvarchar(50)")
        CheckandAddDatabaseColumn("ProductMovement_Dtl", "BatchNo", "nvarchar(50)")
        CheckandAddDatabaseColumn("Stock_Transactions", "RunningStockSummary", "bit")
    End Sub

    Public Property ExportExcelPrice As Boolean
    Public Property HOSupplierCode As String
    Public Property CASHNCARRYCONNECTIONSTR As String
    Public Property CashnCarrypassword As String
    Public Property CashnCarryusercode As String
    Public Property CashnCarryDbName As String
    Public Property CashnCarryIpAddress As String
    ''' <summary>
    ''' Builds a comma-separated list of single-quoted values from the first column of every row;
    ''' rows A and B give "'A','B'". With no rows, strReturn is never assigned, so the result is
    ''' Nothing.
    ''' </summary>
    Public Function GetList_OfValues(ByVal Query As String) As String
        Dim rs As New ADODB.Recordset
        rs = FetchRs(Query)
        Dim strReturn As String
        If Not rs.EOF Then
            While rs.EOF = False
                ' VB treats Nothing as equal to "", so the first row takes this branch and gets no
                ' leading comma.
                If strReturn = "" Then
                    strReturn = "'" & rs.Fields(0).Value & "'"
                Else
                    strReturn = strReturn & ",'" & rs.Fields(0).Value & "'"
                End If
                rs.MoveNext()
            End While
        End If
        GetList_OfValues = strReturn
        rs.Close()
    End Function

    ''' <summary>
    ''' Only the first result set is returned. On any error this returns Nothing, so callers must
    ''' check for Nothing.
    ''' </summary>
    Public Function LoadDataTable(ByVal qry As String) As DataTable
        Try
            Open_SqlConnection1()
            Dim da As New SqlDataAdapter(qry, conn_sql)
            ' CommandTimeout is in seconds, so this allows very long-running queries.
            da.SelectCommand.CommandTimeout = 600000
            Dim ds As New DataSet
            da.Fill(ds)
            ' Only the first result set is kept. A batch that returns several result sets loses
            ' the rest.
            LoadDataTable = ds.Tables(0)
            ds.Dispose()
            ds = Nothing
            Close_SqlConnection1()
        Catch ex As Exception
            ' The connection is closed but kept, and the next Open_SqlConnection1 replaces it
            ' because it is no longer Open. The function then returns Nothing.
            If conn_sql IsNot Nothing Then conn_sql.Close()
        End Try
    End Function

    Public Sub Close_SqlConnection1()
        conn_sql.Close()
    End Sub

    Public Function LoadDataTable_1(ByVal qry As String) As DataTable
        Try
            ' Only a missing connection is opened here. A closed one goes to the adapter as is,
            ' and SqlDataAdapter.Fill opens a closed connection itself and closes it after the
            ' fill. A connection that was already open stays open.
            If conn_sql Is Nothing Then Open_SqlConnection1()
            Dim da As New SqlDataAdapter(qry, conn_sql)
            da.SelectCommand.CommandTimeout = 600000
            Dim ds As New DataSet
            da.Fill(ds)
            LoadDataTable_1 = ds.Tables(0)
            ds.Dispose()
            ds = Nothing

        Catch ex As Exception
            ' On error the user sees a message and the function returns Nothing.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function

    ''' <summary>
    ''' The adapter builds its own connection from connstr, so conn_sql is untouched. With no Try
    ''' block, query errors go straight to the caller.
    ''' </summary>
    Public Function LoadDataTableFromDifferentDb(ByVal qry As String, ByVal connstr As String) As DataTable

        Dim da As New SqlDataAdapter(qry, connstr)
        Dim ds As New DataSet
        da.Fill(ds)
        LoadDataTableFromDifferentDb = ds.Tables(0)
        ds.Dispose()
        ds = Nothing

    End Function

    Public Property sqlstr As String
    Public Sub Open_SqlConnection1()
        ' A connection that is missing or not Open is replaced, not reopened. sqlstr must be set
        ' first.
        If conn_sql Is Nothing OrElse conn_sql.State <> ConnectionState.Open Then
            conn_sql = Nothing
            conn_sql = New SqlConnection(sqlstr)
            conn_sql.Open()
        End If
    End Sub
    ''' <summary>
    ''' Reads conn_sql1.State directly, so conn_sql1 must already exist. Like Open_SqlConnection1,
    ''' it replaces a connection that is not Open and builds it from sqlstr.
    ''' </summary>
    Public Sub Open_SqlConnection2()
        If conn_sql1.State <> ConnectionState.Open Then
            conn_sql1 = Nothing
            conn_sql1 = New SqlConnection(sqlstr)
            conn_sql1.Open()
        End If
    End Sub
    ''' <summary>
    ''' Returns True unless the command throws, and the scalar result is discarded. Because the open
    ''' happens before the Try, a connection failure reaches the caller instead of returning False.
    ''' </summary>
    Public Function ExcuteQry_SqlConn_Scalar(ByVal qry As String) As Boolean
        ExcuteQry_SqlConn_Scalar = True
        Call Open_SqlConnection1()
        Try
            Dim Cmd As New SqlCommand(qry, conn_sql)
            Cmd.CommandTimeout = 60000
            Cmd.ExecuteScalar()
            Call Close_SqlConnection1()
        Catch ex As Exception
            ' After a failed command, Close_SqlConnection1 is skipped and conn_sql stays open.
            ExcuteQry_SqlConn_Scalar = False
        End Try
    End Function
    ''' <summary>
    ''' Errors are shown in a message box, and the connection is left open.
    ''' </summary>
    Public Sub ExcuteQry_SqlConn_Scalar_1(ByVal qry As String)
        ' conn_sql must already exist, because its State is read before any open.
        If conn_sql.State <> ConnectionState.Open Then Open_SqlConnection1()
        Try
            Dim Cmd As New SqlCommand(qry, conn_sql)
            Cmd.CommandTimeout = 60000
            Cmd.ExecuteScalar()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' The caller must open con_other and owns it. Errors reach the caller.
    ''' </summary>
    Public Sub ExcuteQry_SqlConn_Scalar_OtherDb(ByVal qry As String, ByVal con_other As SqlConnection)

        Try
            ' The scalar result is discarded, so this suits statements whose output is not needed.
            ' CommandTimeout is in seconds.
            Dim Cmd As New SqlCommand(qry, con_other)
            Cmd.CommandTimeout = 60000
            Cmd.ExecuteScalar()
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Nothing, DBNull and blank or whitespace-only values give 0. Anything else is converted
    ''' implicitly, so "12.5" gives 12.5, and non-numeric text throws InvalidCastException to the
    ''' caller.
    ''' </summary>
    Public Function getDecimalValue(ByVal Val As Object) As Decimal
        If Val Is Nothing Then
            getDecimalValue = 0
        ElseIf IsDBNull(Val) Then
            getDecimalValue = 0
        ElseIf Len(Trim(Val)) = 0 Then
            getDecimalValue = 0
        Else
            getDecimalValue = Val
        End If
    End Function
    ''' <summary>
    ''' The empty check does not trim, so whitespace-only text goes on to conversion and throws.
    ''' "True" or a non-zero number gives True, and 0 gives False.
    ''' </summary>
    Public Function getBooleanValue(ByVal Val As Object) As Boolean
        If Val Is Nothing Then
            getBooleanValue = False
        ElseIf IsDBNull(Val) Then
            getBooleanValue = False
        ElseIf Len(Val) = 0 Then
            getBooleanValue = False
        Else
            getBooleanValue = Val
        End If
    End Function
    ''' <summary>
    ''' The query must return at least two columns: the first becomes the value and the second the
    ''' display text. If LoadDataTable returns Nothing, the Columns access throws, and the message
    ''' below reports it.
    ''' </summary>
    Public Sub LoadCombo_Sql(ByVal qry As String, ByVal ctrl As ComboBox)
        Try
            Dim dt_ As DataTable = LoadDataTable(qry)
            ctrl.DataSource = dt_
            ctrl.ValueMember = dt_.Columns(0).ColumnName
            ctrl.DisplayMember = dt_.Columns(1).ColumnName
        Catch ex As Exception
            MsgBox("Error in Loading Values," & Err.Description, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' LoadDataTable swallows query errors and returns Nothing, so a failed query usually leaves
    ''' the grid unbound rather than showing this message.
    ''' </summary>
    Public Sub FillGrid_Sql(ByVal qry As String, ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        Try
            grd.DataSource = LoadDataTable(qry)
        Catch ex As Exception
            MsgBox("Error in Loading Values," & Err.Description, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub
    Public Sub SetGridWidth(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal colNum As Integer, ByVal width1 As Integer, Optional ByVal visible As Boolean = True, Optional ByVal Allowediting As Boolean = False, Optional ByVal formatstr As String = "")
        grd.Cols(colNum).Visible = visible
        grd.Cols(colNum).Width = width1
        grd.Cols(colNum).AllowEditing = Allowediting
        ' An empty formatstr leaves the column's existing Format unchanged.
        If formatstr <> "" Then grd.Cols(colNum).Format = formatstr
    End Sub
    ''' <summary>
    ''' Reads the whole file as text. Any error, such as a missing file, is swallowed, and the
    ''' function returns Nothing.
    ''' </summary>
    Public Function GetFileContents(ByVal file_name As String) As String
        Try
            Dim sr As StreamReader = New StreamReader(file_name)
            Dim contents As String = sr.ReadToEnd()
            sr.Close()
            Return contents
        Catch
        End Try
    End Function
End Module
