Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Builds SQL queries from filter arguments and feeds the resulting ADO recordsets into Crystal
''' Reports, either showing them in a frmReportViewer window or sending them straight to a named
''' printer. Public Report* and Send* methods assemble the query text and hand it to a print helper.
''' Each helper loads the .rpt file, can bind a company-details subreport, sets any text parameter
''' and binds the main recordset. Every query runs on the shared dbcon1 connection, which the first
''' helper call opens with the string it is given. Order tickets and messages are split per printer
''' by looping over distinct printer names.
''' </summary>
Public Class HospReports
    ''' <summary>
    ''' The one ADO connection used by every query in this class. Each method reopens it only when
    ''' it is not in the open state, so while it stays open the connection string passed to later
    ''' calls is ignored.
    ''' </summary>
    Dim dbcon1 As New ADODB.Connection
    Dim connet As String
    Dim RecPrinter As String
    ''' <summary>
    ''' Folder put in front of the customer payment report path in ReportCustomerSummaryRange; every
    ''' other report here is loaded by its bare file name.
    ''' </summary>
    Public StartUpPath As String
    Public Sub ConnectionString(ByVal conn As String)
        connet = conn

    End Sub
    ''' <summary>
    ''' Stores the name in RecPrinter; the receipt methods in this class take their printer as an
    ''' argument instead.
    ''' </summary>
    Public Sub ReceiptPrinter(ByVal Printer As String)
        RecPrinter = Printer
    End Sub

    ''' <summary>
    ''' Doubles each apostrophe so the value can sit inside a single-quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil. It is applied to the quoted string filters here, while numeric values and
    ''' IN-list arguments are inserted as given.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Prints without showing anything. It opens the query on the shared connection, loads the
    ''' report, optionally binds a subreport, then sends Copies collated copies to PrinterName.
    ''' Order tickets, receipts and deposit slips all go through this path.
    ''' </summary>
    Private Sub PrintReporttoPrinter(ByVal dbcon As String, ByVal ReportName As String, ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal zoompercentage As Integer, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "")
        Dim Recorfind As New ADODB.Recordset
        ' Lazy open: a new Connection is created only when the current one is not open, and it is
        ' then kept for all later calls.
        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(dbcon)
        End If
        ' The recordset is opened before the Try, so a failing query throws straight to the caller
        ' and the Finally below never runs.
        Recorfind.Open(Sql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        'Load Report
        Dim r1 As New ReportDocument
        ' Declared as Nothing before the Try so the Finally can tell whether the viewer was ever
        ' created.
        Dim gReportViewer As frmReportViewer = Nothing
        Dim subrecords As ADODB.Recordset = Nothing

        ' The Finally runs on every exit, including the Exit Sub in each inner Catch, so the
        ' viewer, report and both recordsets are released whether the print succeeded or not.
        Try
        Try
            ' Load, data-source and printer failures each show a message box and abandon the print
            ' instead of throwing to the caller.
            r1.Load(ReportPath)
        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information)
            Exit Sub
        End Try
        ' The viewer form is created and given the report source but is never shown; the Finally
        ' disposes it.
        gReportViewer = New frmReportViewer
        gReportViewer.Text = ReportName

        ' SubReportParam names a subreport object inside the main report, and the lookup result is
        ' cast to SubreportObject. An unknown or non-subreport name is not caught here and reaches
        ' the caller after the Finally has run.
        If SubReportParam <> "" Then
            Dim sr As ReportDocument = New ReportDocument
            Dim rpt As SubreportObject = r1.ReportDefinition.ReportObjects(SubReportParam)
            sr = rpt.OpenSubreport(rpt.SubreportName)
            ' subrecords is declared outside the If so the Finally can close it; it stays Nothing
            ' when no subreport is requested.
            subrecords = New ADODB.Recordset
            subrecords.Open(SubReportsql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            sr.SetDataSource(subrecords)
        End If


        Try
            r1.SetDataSource(Recorfind)
        Catch
            MsgBox("Report datatsource invalid. Error: " & Err.Description, MsgBoxStyle.Information)
            Exit Sub
        End Try

        gReportViewer.CrystalReportViewer1.ReportSource = r1

        Try
            ' A printer name that Crystal cannot resolve raises here, and the job is dropped with
            ' a message.
            r1.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information)
            Exit Sub
        End Try

        Try
            ' Arguments are copy count, collated, first page 1 and last page 100, so pages after
            ' the hundredth are not printed. A failure here only shows the error text.
            r1.PrintToPrinter(Copies, True, 1, 100)
        Catch
            MsgBox(Err.Description)
        End Try
        Finally
            If gReportViewer IsNot Nothing Then gReportViewer.Dispose()
            r1.Close()
            r1.Dispose()
            ' The Nothing and state checks keep the Finally from touching a subreport recordset
            ' that was never created or never opened.
            If subrecords IsNot Nothing AndAlso subrecords.State <> ADODB.ObjectStateEnum.adStateClosed Then subrecords.Close()
            Recorfind.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows a report on screen. Query, report loading and subreport binding follow the same steps
    ''' as the printer path, but the viewer is shown without blocking. Nothing in this method closes
    ''' the report or the recordsets, and the viewer keeps the report as its source after the method
    ''' returns.
    ''' </summary>
    Public Sub PrintReport(ByVal dbcon As String, ByVal ReportName As String, ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal zoompercentage As Integer, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportSQL As String = "")
        Dim Recorfind As New ADODB.Recordset


        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(dbcon)
        End If

        Recorfind.Open(Sql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        'Load Report
        Dim r1 As New ReportDocument
        ' Unlike the printer path, load, subreport and data-source errors are not caught here and
        ' reach the caller.
        r1.Load(ReportPath)

        ' Callers pass "Subreport1" with the company details query, so that subreport gets its own
        ' recordset on the same connection.
        If SubReportParam <> "" Then
            Dim sr As ReportDocument = New ReportDocument
            Dim rpt As SubreportObject = r1.ReportDefinition.ReportObjects(SubReportParam)
            sr = rpt.OpenSubreport(rpt.SubreportName)
            Dim subrecords As New ADODB.Recordset
            subrecords.Open(SubReportSQL, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            sr.SetDataSource(subrecords)
        End If

        Dim gReportViewer As frmReportViewer = New frmReportViewer
        gReportViewer.Text = ReportName

        r1.SetDataSource(Recorfind)
        gReportViewer.CrystalReportViewer1.ReportSource = r1

        ' ShowTree switches the group tree panel and its toolbar button together; every caller in
        ' this class passes False.
        If Not ShowTree Then
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = False
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = False
        Else
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = True
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = True
        End If

        gReportViewer.Show()
        ' Zoom is applied after Show with the caller's percentage, which is 70 in every call in
        ' this class.
        gReportViewer.CrystalReportViewer1.Zoom(zoompercentage)

    End Sub

    ''' <summary>
    ''' Same on-screen steps as PrintReport, but with no subreport binding.
    ''' </summary>
    Private Sub PrintReportwithoutLogo(ByVal dbcon As String, ByVal ReportName As String, ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal zoompercentage As Integer)
        Dim Recorfind As New ADODB.Recordset


        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(dbcon)
        End If

        Recorfind.Open(Sql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        'Load Report
        Dim r1 As New ReportDocument
        r1.Load(ReportPath)
        Dim gReportViewer As frmReportViewer = New frmReportViewer
        gReportViewer.Text = ReportName

        r1.SetDataSource(Recorfind)
        gReportViewer.CrystalReportViewer1.ReportSource = r1

        If Not ShowTree Then
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = False
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = False
        Else
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = True
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = True
        End If

        gReportViewer.Show()
        gReportViewer.CrystalReportViewer1.Zoom(zoompercentage)

    End Sub


    ''' <summary>
    ''' Lists employees, optionally for one EmpID (0 means all) and one Status (empty means all),
    ''' sorted by first name.
    ''' </summary>
    Public Sub ReportEmployee(ByVal connstr As String, Optional ByVal EmpID As Integer = 0, Optional ByVal Status As String = "")

        Dim Sql As String = "Select * from QryEmployeesList "
        If EmpID <> 0 Then
            Sql = Sql & " where EmpID=" & EmpID
        End If

        If Status <> "" Then
            ' InStr with CompareMethod.Text finds "where" in any letter case, so the second filter
            ' joins with "and" once a WHERE clause exists. For example EmpID 5 with Status Active
            ' gives "... where EmpID=5 and Status='Active' Order By FirstName".
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and Status='" & SqlText(Status) & "'"
            Else : Sql = Sql & " where Status='" & SqlText(Status) & "'"
            End If
        End If
        Sql = Sql & " Order By FirstName"

        PrintReport(connstr, "Employees Report", Sql, "crptEmployess.rpt", False, 70)
    End Sub


    ''' <summary>
    ''' Reservations between two optional dates in dd/mm/yyyy form (style 103), optionally for one
    ''' status, ordered by date and time.
    ''' </summary>
    Public Sub ReportReservationDateRange(ByVal connstr As String, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal Status As String = "")

        Dim Sql As String = "Select * from QryTablesReservation  "
        If FromDate <> "" Then
            ' Converting ReservationDate to style-103 text and back drops its time of day, so both
            ' bounds compare whole days and a reservation late on ToDate still passes the upper
            ' bound.
            Sql = Sql & " where convert(datetime,convert(char,ReservationDate,103),103)>=convert(datetime,'" & SqlText(FromDate) & "',103) "
        End If
        If ToDate <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and convert(datetime,convert(char,ReservationDate,103),103)<=convert(datetime,'" & SqlText(ToDate) & "',103) "
            Else : Sql = Sql & " where convert(datetime,convert(char,ReservationDate,103),103)<=convert(datetime,'" & SqlText(ToDate) & "',103) "
            End If
        End If

        If Status <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and ReservationStatus='" & SqlText(Status) & "'"
            Else : Sql = Sql & " where ReservationStatus='" & SqlText(Status) & "'"
            End If
        End If
        Sql = Sql & " Order by ReservationDate,ReservationTime"
        ' The empty OnDate, FromDate and ToDate are passed on only to build the range caption, and
        ' Subreport1 receives the company details rows.
        PrintReportReservation(connstr, "Reservation List", Sql, "crptTablesReserved.rpt", False, 70, "", FromDate, ToDate, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    Public Sub ReportReservationDate(ByVal connstr As String, Optional ByVal OnDate As String = "", Optional ByVal Status As String = "")

        Dim Sql As String = "Select * from QryTablesReservation "
        If OnDate <> "" Then
            ' Matches one day by comparing the style-103 text of ReservationDate with OnDate
            ' exactly, so OnDate must use a two-digit day and month to match.
            Sql = Sql & " where convert(char,ReservationDate,103)='" & SqlText(OnDate) & "' "
        End If
        If Status <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and ReservationStatus='" & SqlText(Status) & "'"
            Else : Sql = Sql & " where ReservationStatus='" & SqlText(Status) & "'"
            End If
        End If
        Sql = Sql & " Order by ReservationDate,ReservationTime"
        ' OnDate is passed in the OnDate slot, so the caption reads "Reservations on" followed by
        ' that date.
        PrintReportReservation(connstr, "Reservation List", Sql, "crptTablesReserved.rpt", False, 70, OnDate, "", "", "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Shows the reservation list with a "ReservationRange" text parameter that describes the
    ''' filter; the report must define a parameter of that name.
    ''' </summary>
    Public Sub PrintReportReservation(ByVal dbcon As String, ByVal ReportName As String, ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal zoompercentage As Integer, Optional ByVal OnDate As String = "", Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal SubReportParam As String = "", Optional ByVal SubReportSQL As String = "")

        Dim Recorfind As New ADODB.Recordset


        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(dbcon)
        End If

        Recorfind.Open(Sql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        'Load Report
        Dim r1 As New ReportDocument
        r1.Load(ReportPath)


        If SubReportParam <> "" Then
            Dim sr As ReportDocument = New ReportDocument
            Dim rpt As SubreportObject
            rpt = r1.ReportDefinition.ReportObjects(SubReportParam)
            sr = rpt.OpenSubreport(rpt.SubreportName)
            Dim subrecords As New ADODB.Recordset
            subrecords.Open(SubReportSQL, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            sr.SetDataSource(subrecords)
        End If

        'creating parameter and values
        Dim pvCol As New ParameterValues
        Dim pvValue As New ParameterDiscreteValue
        Dim RangeStatement As String

        ' Caption rules: OnDate alone gives "Reservations on X". FromDate gives "Reservations From
        ' X", which with ToDate becomes "Reservations From X To Y". ToDate alone gives
        ' "Reservations To Y". When OnDate and FromDate are both set, FromDate wins.
        If OnDate <> "" Then
            RangeStatement = "Reservations on " + OnDate

        End If
        If FromDate <> "" Then
            RangeStatement = "Reservations From " + FromDate

        End If
        If ToDate <> "" Then
            If FromDate = "" Then
                RangeStatement = "Reservations To " + ToDate
            Else : RangeStatement = RangeStatement + " To " + ToDate
            End If

        End If

        ' If no date was passed, RangeStatement was never assigned and the parameter receives
        ' Nothing.
        pvValue.Value = RangeStatement
        pvCol.Add(pvValue)
        r1.DataDefinition.ParameterFields("ReservationRange").ApplyCurrentValues(pvCol)

        Dim gReportViewer As frmReportViewer = New frmReportViewer
        gReportViewer.Text = ReportName

        r1.SetDataSource(Recorfind)
        gReportViewer.CrystalReportViewer1.ReportSource = r1

        If Not ShowTree Then
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = False
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = False
        Else
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = True
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = True
        End If

        gReportViewer.Show()
        gReportViewer.CrystalReportViewer1.Zoom(zoompercentage)
    End Sub


    ''' <summary>
    ''' Prints each not-yet-placed, non-deleted item of an order, one job per printer, using the
    ''' order ticket layout.
    ''' </summary>
    Public Sub ReportOrders(ByVal connstr As String, ByVal OrderID As Integer, Optional ByVal SubOrderID As Integer = 0)
        Dim rs As New ADODB.Recordset
        ' mprintersql keeps the base filter, so each pass of the loop adds its own printer clause
        ' to a fresh copy instead of to the previous pass's text.
        Dim printersql As String = String.Format("Select * from QryGarmetraAllItem where OrderID= {0} AND OrderPlaced=0 and deleted = 0", OrderID)
        Dim mprintersql As String = printersql
        rs = New ADODB.Recordset
        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(connstr)
        End If
        Dim Printer As String
        ' The distinct printer names decide how many jobs are sent. If an order's items go to two
        ' printers, PrintReporttoPrinter is called twice, each time with only that printer's rows.
        rs = dbcon1.Execute("Select distinct(Printer) as Printer1 from QryOrderPrinters where  OrderID=" & OrderID & " and OrderPlaced=0 and deleted = 0")
        While Not rs.EOF()
            ' Null and empty printer names are skipped, so items without a printer assignment
            ' never print.
            If rs.Fields(0).Value Is System.DBNull.Value Then
                Printer = ""
            Else : Printer = rs.Fields(0).Value
                If Printer.Length <> 0 Then
                    printersql = mprintersql & " and Printer='" & SqlText(Printer) & "' Order By OrderDetailId,SetOrderDetailId"
                    ' The printer name is read again from the Printer1 column, which holds the
                    ' same value as Printer.
                    PrintReporttoPrinter(connstr, "Report For Orders", printersql, "crptPrintOrderReportAll.rpt", False, 70, rs.Fields("Printer1").Value)
                End If

            End If
            rs.MoveNext()
        End While


    End Sub

    ''' <summary>
    ''' Prints a message slip for a transfer. Items come from QryTransferOrder for the source
    ''' OrderID, while the printers are those on TargetOrderID rows whose TransferOrderId equals the
    ''' source order.
    ''' </summary>
    Public Sub SendTransferOrderMessage(ByVal connstr As String, ByVal OrderID As Integer, ByVal TargetOrderID As Integer, ByVal Message As String)
        Dim rs As New ADODB.Recordset
        Dim printersql As String = String.Format("Select * from QryTransferOrder where Orderid = {0} ", OrderID)
        Dim mprintersql As String = printersql
        rs = New ADODB.Recordset
        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(connstr)
        End If
        Dim Printer As String
        rs = dbcon1.Execute("Select distinct(Printer) as Printer1 from QryOrderPrinters where  OrderID=" & TargetOrderID & "  and TransferOrderId = " & OrderID & " and Deleted = 0")
        While Not rs.EOF()
            If rs.Fields(0).Value Is System.DBNull.Value Then
                Printer = ""
            Else : Printer = rs.Fields(0).Value
                If Printer.Length <> 0 Then
                    printersql = mprintersql & " and Printer='" & SqlText(Printer) & "' Order By OrderDetailId,SetOrderDetailId"
                    PrintOrderMessage(Message, connstr, "Report For Orders", printersql, "crptMessageNotifications.rpt", False, 70, rs.Fields("Printer1").Value)
                End If

            End If
            rs.MoveNext()
        End While
    End Sub

    ''' <summary>
    ''' Sends Message to every printer that has non-deleted rows for the order. Each slip lists that
    ''' printer's placed items through crptMessageNotifications.
    ''' </summary>
    Public Sub SendOrderMessage(ByVal connstr As String, ByVal OrderID As Integer, ByVal Message As String)
        Dim rs As New ADODB.Recordset
        Dim printersql As String = String.Format("Select * from QryGarmetraAllItem where Orderid = {0} and OrderPlaced = 1 ", OrderID)
        Dim mprintersql As String = printersql
        rs = New ADODB.Recordset
        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(connstr)
        End If
        Dim Printer As String

        rs = dbcon1.Execute("Select distinct(Printer) as Printer1 from QryOrderPrinters where  OrderID=" & OrderID & "  and Deleted = 0")
        While Not rs.EOF()
            If rs.Fields(0).Value Is System.DBNull.Value Then
                Printer = ""
            Else : Printer = rs.Fields(0).Value
                If Printer.Length <> 0 Then
                    printersql = mprintersql & " and Printer='" & SqlText(Printer) & "' Order By OrderDetailId,SetOrderDetailId"
                    PrintOrderMessage(Message, connstr, "Report For Orders", printersql, "crptMessageNotifications.rpt", False, 70, rs.Fields("Printer1").Value)
                End If

            End If
            rs.MoveNext()
        End While


    End Sub

    ''' <summary>
    ''' Same steps as SendOrderMessage, except that it uses the crptMessageNotifications1 layout.
    ''' </summary>
    Public Sub SendOrderMessage1(ByVal connstr As String, ByVal OrderID As Integer, ByVal Message As String)
        Dim rs As New ADODB.Recordset
        Dim printersql As String = String.Format("Select * from QryGarmetraAllItem where Orderid = {0} and OrderPlaced = 1 ", OrderID)
        Dim mprintersql As String = printersql
        rs = New ADODB.Recordset
        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(connstr)
        End If
        Dim Printer As String

        rs = dbcon1.Execute("Select distinct(Printer) as Printer1 from QryOrderPrinters where  OrderID=" & OrderID & "  and Deleted = 0")
        While Not rs.EOF()
            If rs.Fields(0).Value Is System.DBNull.Value Then
                Printer = ""
            Else : Printer = rs.Fields(0).Value
                If Printer.Length <> 0 Then
                    printersql = mprintersql & " and Printer='" & SqlText(Printer) & "' Order By OrderDetailId,SetOrderDetailId"
                    PrintOrderMessage(Message, connstr, "Report For Orders", printersql, "crptMessageNotifications1.rpt", False, 70, rs.Fields("Printer1").Value)
                End If

            End If
            rs.MoveNext()
        End While


    End Sub

    ''' <summary>
    ''' Prints items that are both placed and marked deleted, grouped per printer. Unlike the other
    ''' loops, it reads the printer list from QryGarmetraAllItem itself rather than from
    ''' QryOrderPrinters.
    ''' </summary>
    Public Sub ReportChangedOrders(ByVal connstr As String, ByVal OrderID As Integer, Optional ByVal SubOrderID As Integer = 0)
        Dim rs As New ADODB.Recordset
        Dim printersql As String = String.Format("Select * from QryGarmetraAllItem where OrderID= {0} AND OrderPlaced=1 AND Deleted = 1", OrderID)
        Dim mprintersql As String = printersql
        rs = New ADODB.Recordset
        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(connstr)
        End If
        Dim Printer As String
        ' Printers with no placed-and-deleted rows get no job at all.
        rs = dbcon1.Execute("Select distinct(Printer) as Printer1 from QryGarmetraAllItem where  OrderID=" & OrderID & " and OrderPlaced=1 and Deleted = 1")
        While Not rs.EOF()
            If rs.Fields(0).Value Is System.DBNull.Value Then
                Printer = ""
            Else : Printer = rs.Fields(0).Value
                If Printer.Length <> 0 Then
                    printersql = mprintersql & " and Printer='" & SqlText(Printer) & "' Order By OrderDetailId,SetOrderDetailId"
                    PrintReporttoPrinter(connstr, "Report For Orders", printersql, "crptPrintOrderMessages.rpt", False, 70, rs.Fields("Printer1").Value)
                End If

            End If
            rs.MoveNext()
        End While


    End Sub

    ''' <summary>
    ''' Prints the order receipt from QryReceipt_V2 with the company details subreport; the empty
    ''' argument keeps the default of one copy.
    ''' </summary>
    Public Sub ReportOrderReceipt(ByVal connstr As String, ByVal OrderID As Integer, ByVal ReceiptPrinter As String)
        Dim Sql As String = "Select * from QryReceipt_V2 where OrderID=" & OrderID
        PrintReporttoPrinter(connstr, "Print Order Receipt", Sql, "crptOrderReceipt.rpt", False, 70, ReceiptPrinter, , "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Same data and subreport as ReportOrderReceipt, but with another layout and NoOfCopies
    ''' collated copies.
    ''' </summary>
    Public Sub ReportPrintReceiptFinal(ByVal connstr As String, ByVal OrderID As Integer, ByVal ReceiptPrinter As String, ByVal NoOfCopies As Integer)
        Dim Sql As String = "Select * from QryReceipt_V2 where OrderID=" & OrderID
        PrintReporttoPrinter(connstr, "Print Order Receipt", Sql, "crptPrintOrderReceipt.rpt", False, 70, ReceiptPrinter, NoOfCopies, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Receipt from QryReceipt with no company subreport, one copy.
    ''' </summary>
    Public Sub ReportPrintReceipt(ByVal connstr As String, ByVal OrderID As Integer, ByVal ReceiptPrinter As String)
        Dim Sql As String = "Select * from QryReceipt where OrderID=" & OrderID
        PrintReporttoPrinter(connstr, "Print Order Receipt", Sql, "crptPrintReceipt.rpt", False, 70, ReceiptPrinter)
    End Sub
    ''' <summary>
    ''' CategoryID and ParentName are placed inside IN (...) unchanged, so callers pass ready-made
    ''' comma-separated lists, with string items already quoted. OrderBy is appended as the sort
    ''' expression exactly as given.
    ''' </summary>
    Public Sub ReportProducts(ByVal connstr As String, ByVal OrderBy As String, Optional ByVal ParentName As String = "", Optional ByVal CategoryID As String = "")

        Dim Sql As String = "Select * from QryProductList "
        If CategoryID <> "" Then
            Sql = Sql & " where CategoryID in (" & CategoryID & ")"
        End If
        If ParentName <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and ParentName in (" & ParentName & ")"
            Else : Sql = Sql & " where ParentName in (" & ParentName & ")"
            End If
        End If

        Sql = Sql & "Order By " & OrderBy

        PrintReport(connstr, "Items List Report", Sql, "crptProductList.rpt", False, 70, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Transaction summary filtered by an optional date range, the employee who took payment, a
    ''' corporate customer and a till. Zero IDs and empty dates mean no filter, and no ORDER BY is
    ''' added.
    ''' </summary>
    Public Sub ReportOrdersSummaryDateRange(ByVal connstr As String, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal PaymentTakenByID As Integer = 0, Optional ByVal CustomerID As Integer = 0, Optional ByVal TillNumber As Integer = 0)

        Dim Sql As String = "Select * from QryTransactionSummary"
        If FromDate <> "" Then
            ' Both sides are converted with style 103, the dd/mm/yyyy form, so FromDate must be
            ' written that way.
            Sql = Sql & " where convert(datetime,OrderDate1,103)>=convert(datetime,'" & SqlText(FromDate) & "',103)"
        End If
        If ToDate <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and convert(datetime,OrderDate1,103)<=convert(datetime,'" & SqlText(ToDate) & "',103)"
            Else : Sql = Sql & " where convert(datetime,OrderDate1,103)<=convert(datetime,'" & SqlText(ToDate) & "',103)"
            End If
        End If

        ' Each ID filter checks for an existing WHERE, so any mix of the four filters builds one
        ' WHERE clause joined by "and".
        If PaymentTakenByID <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and EmpPaymentID=" & PaymentTakenByID
            Else : Sql = Sql & " where EmpPaymentID=" & PaymentTakenByID
            End If
        End If

        If CustomerID <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and CorporateCustomerID=" & CustomerID
            Else : Sql = Sql & " where CorporateCustomerID=" & CustomerID
            End If
        End If

        If TillNumber <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and TillNumber=" & TillNumber
            Else : Sql = Sql & " where TillNumber=" & TillNumber
            End If
        End If

        PrintReport(connstr, "Order Summary Report", Sql, "crptOrdersSummary.rpt", False, 70, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Single-day version of the transaction summary, with the same employee, customer and till
    ''' filters.
    ''' </summary>
    Public Sub ReportOrdersSummaryDate(ByVal connstr As String, Optional ByVal OnDate As String = "", Optional ByVal PaymentTakenByID As Integer = 0, Optional ByVal CustomerID As Integer = 0, Optional ByVal TillNumber As Integer = 0)

        Dim Sql As String = "Select * from QryTransactionSummary "
        If OnDate <> "" Then
            ' Uses equality after conversion rather than a range, so the match is against OnDate
            ' read as dd/mm/yyyy.
            Sql = Sql & " where convert(datetime,OrderDate1,103)=convert(datetime,'" & SqlText(OnDate) & "',103) "
        End If
        If PaymentTakenByID <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and EmpPaymentID=" & PaymentTakenByID
            Else : Sql = Sql & " where EmpPaymentID=" & PaymentTakenByID
            End If
        End If

        If CustomerID <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and CorporateCustomerID=" & CustomerID
            Else : Sql = Sql & " where CorporateCustomerID=" & CustomerID
            End If
        End If

        If TillNumber <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and TillNumber=" & TillNumber
            Else : Sql = Sql & " where TillNumber=" & TillNumber
            End If
        End If
        PrintReport(connstr, "Order Summary Report", Sql, "crptOrdersSummary.rpt", False, 70, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' End-of-day report filtered on the endid column. ifWhere records whether a WHERE clause has
    ''' been written, instead of searching the text.
    ''' </summary>
    Public Sub ReportEndofDaySummary(ByVal connstr As String, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal TillNumber As Integer = 0)
        Dim ifWhere As Boolean = False
        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(connstr)
        End If

        Dim Sql As String = "Select * from QryTransactionSummary "

        ' With both dates the range is inclusive by day: datediff(d, From, endid) >= 0 keeps days
        ' on or after From, and datediff(d, To, endid) <= 0 keeps days on or before To. The Else
        ' branch runs only when at least one date is empty, so at most one WHERE is added there.
        If ToDate <> "" And FromDate <> "" Then
            Sql = String.Format("{0} where datediff(d,convert(datetime,'{1}',103),endid)>=0 and datediff(d,convert(datetime,'{2}',103),endid)<=0", Sql, SqlText(FromDate), SqlText(ToDate))
            ifWhere = True
        Else
            If FromDate <> "" Then
                ' With only FromDate the report covers exactly that day, because the day
                ' difference must be zero.
                Sql = String.Format("{0}  where datediff(d,convert(datetime,'{1}',103),endid)=0 ", Sql, SqlText(FromDate))
                ifWhere = True
            End If
            If ToDate <> "" Then
                ' With only ToDate, every row up to and including that day matches.
                Sql = String.Format("{0}  where datediff(d,convert(datetime,'{1}',103),endid)<=0 ", Sql, SqlText(ToDate))
                ifWhere = True
            End If


        End If
        ' ifWhere decides whether the till filter starts the WHERE clause or joins it with "and".
        If TillNumber <> 0 Then
            If ifWhere Then
                Sql = Sql & " and TillNumber=" & TillNumber
            Else : Sql = Sql & " where TillNumber=" & TillNumber
            End If
        End If
        PrintReport(connstr, "Order Balancing Report", Sql, "crptEndOfDaySummary.rpt", False, 70, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Employee working hours between optional dates for an optional EmpID, sorted by clock-in date
    ''' and then first name.
    ''' </summary>
    Public Sub ReportOrdersEmployeeDateRange(ByVal connstr As String, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal EmpID As Integer = 0)

        Dim Sql As String = "Select * from QryEmployeeWorkingHrs "
        If FromDate <> "" Then
            ' Converting ClockInDate to style-103 text and back strips the time, so both bounds
            ' include whole days.
            Sql = Sql & " where convert(datetime,convert(char ,ClockInDate,103),103)>=convert(datetime,'" & SqlText(FromDate) & "',103) "
        End If
        If ToDate <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and convert(datetime,convert(char ,ClockInDate,103),103)<=convert(datetime,'" & SqlText(ToDate) & "',103) "
            Else : Sql = Sql & " where convert(datetime,convert(char ,ClockInDate,103),103)<=convert(datetime,'" & SqlText(ToDate) & "',103) "
            End If
        End If

        If EmpID <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and EmpID=" & EmpID
            Else : Sql = Sql & " where EmpID=" & EmpID
            End If
        End If
        Sql = Sql & " ORDER BY [ClockInDate], [FirstName]"
        PrintReport(connstr, "Employee Working Details", Sql, "crptWorkingHrs.rpt", False, 70, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    Public Sub ReportOrdersEmployeeDate(ByVal connstr As String, Optional ByVal OnDate As String = "", Optional ByVal EmpID As Integer = 0)

        Dim Sql As String = "Select * from QryEmployeeWorkingHrs "
        If OnDate <> "" Then
            ' Same day-only comparison for a single date; these rows are ordered by CheckedInTime
            ' instead.
            Sql = Sql & " where convert(datetime,convert(char,ClockInDate,103),103)=convert(datetime,'" & SqlText(OnDate) & "',103) "
        End If

        If EmpID <> 0 Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and EmpID=" & EmpID
            Else : Sql = Sql & " where EmpID=" & EmpID
            End If
        End If
        Sql = Sql & " Order By CheckedInTime "
        PrintReport(connstr, "Employee Working Details", Sql, "crptWorkingHrs.rpt", False, 70, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Swaps the first two slash-separated parts, turning dd/mm/yyyy text into mm/dd/yyyy. Input
    ''' with fewer than three parts throws an index error, and any parts after the third are
    ''' dropped.
    ''' </summary>
    Private Function formatdate(ByVal DateInp As String) As String
        Dim txt As Object = Split(DateInp, "/")
        Return txt(1) & "/" & txt(0) & "/" & txt(2)
    End Function
    ' Return the datasets with an Image from the target file
    Private Function getImageData() As DataSet
        ' Builds a DataSet with one table, "Images", whose single byte-array column "img" holds
        ' the whole Logo.jpg file in one row.
        Dim ds As New DataSet()
        Dim fileStream As System.IO.FileStream
        Dim binaryReader As System.IO.BinaryReader
        Dim dr As DataRow

        ' Create the table and column.
        ds.Tables.Add("Images")
        ds.Tables(0).Columns.Add("img", Type.GetType("System.Byte[]"))
        Try
            ' The file is looked up in the process's current directory rather than StartUpPath, so
            ' the result depends on where the program was started.
            fileStream = New System.IO.FileStream(System.IO.Directory.GetCurrentDirectory & "\Logo.jpg", IO.FileMode.Open)
            binaryReader = New System.IO.BinaryReader(fileStream)
            dr = ds.Tables(0).NewRow
            dr(0) = binaryReader.ReadBytes(CInt(binaryReader.BaseStream.Length))
            ds.Tables(0).Rows.Add(dr)
            binaryReader = Nothing
            fileStream = Nothing
        Catch
            MsgBox("Logo.jpg not found in the Application Directory", MsgBoxStyle.Information)
            ' On any failure to open or read the file, the user is told and the function returns
            ' Nothing instead of a dataset.
            Exit Function
        End Try

        Return ds

    End Function

    ''' <summary>
    ''' VAT rows between two optional dates, ordered by order id.
    ''' </summary>
    Public Sub ReportVatRange(ByVal connstr As String, ByVal FromDate As String, ByVal ToDate As String)

        Dim Sql As String = "Select * from QryVatReport  "
        If FromDate <> "" Then
            ' The bounds are compared with OrderDateValue as quoted text with no style-103
            ' conversion, so they must be in a form that comparison accepts.
            Sql = Sql & " where OrderDateValue>='" & SqlText(FromDate) & "' "
        End If
        If ToDate <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and OrderDateValue<='" & SqlText(ToDate) & "' "
            Else : Sql = Sql & " where OrderDateValue<='" & SqlText(ToDate) & "'"
            End If
        End If

        Sql = Sql & " Order by Orderid"
        ' Range arguments go on to PrintVatRange to build the "vatRange" caption, with the company
        ' details subreport.
        PrintVatRange(connstr, "Vat Summary", Sql, "crptVatReport.rpt", False, 70, "", FromDate, ToDate, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Same steps as PrintReportReservation, but the caption goes into the "vatRange" parameter
    ''' with VAT wording.
    ''' </summary>
    Public Sub PrintVatRange(ByVal dbcon As String, ByVal ReportName As String, ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal zoompercentage As Integer, Optional ByVal OnDate As String = "", Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal SubReportParam As String = "", Optional ByVal SubReportSQL As String = "")

        Dim Recorfind As New ADODB.Recordset


        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(dbcon)
        End If

        Recorfind.Open(Sql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        'Load Report
        Dim r1 As New ReportDocument
        r1.Load(ReportPath)


        If SubReportParam <> "" Then
            Dim sr As ReportDocument = New ReportDocument
            Dim rpt As SubreportObject
            rpt = r1.ReportDefinition.ReportObjects(SubReportParam)
            sr = rpt.OpenSubreport(rpt.SubreportName)
            Dim subrecords As New ADODB.Recordset
            subrecords.Open(SubReportSQL, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            sr.SetDataSource(subrecords)
        End If

        'creating parameter and values
        Dim pvCol As New ParameterValues
        Dim pvValue As New ParameterDiscreteValue
        Dim RangeStatement As String

        If OnDate <> "" Then
            RangeStatement = "Vat on " + OnDate

        End If
        ' Caption examples: FromDate A with ToDate B gives "Vat Report From A To B". ToDate alone
        ' gives " To B", with a leading space and no prefix.
        If FromDate <> "" Then
            RangeStatement = "Vat Report From " + FromDate

        End If
        If ToDate <> "" Then
            If FromDate = "" Then
                RangeStatement = " To " + ToDate
            Else : RangeStatement = RangeStatement + " To " + ToDate
            End If

        End If

        pvValue.Value = RangeStatement
        pvCol.Add(pvValue)
        r1.DataDefinition.ParameterFields("vatRange").ApplyCurrentValues(pvCol)

        Dim gReportViewer As frmReportViewer = New frmReportViewer
        gReportViewer.Text = ReportName

        r1.SetDataSource(Recorfind)
        gReportViewer.CrystalReportViewer1.ReportSource = r1

        If Not ShowTree Then
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = False
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = False
        Else
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = True
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = True
        End If

        gReportViewer.Show()
        gReportViewer.CrystalReportViewer1.Zoom(zoompercentage)

    End Sub

    ''' <summary>
    ''' Customer statement between optional dates, optionally for a comma-separated CustID list that
    ''' is inserted into IN (...) as given, ordered by TransactionDateTime. The report file is taken
    ''' from StartUpPath.
    ''' </summary>
    Public Sub ReportCustomerSummaryRange(ByVal connstr As String, ByVal FromDate As String, ByVal ToDate As String, Optional ByVal CustID As String = "")

        Dim Sql As String = "Select * from QryCustomerStatement  "
        If FromDate <> "" Then
            ' TransactionDate and the bounds are both converted with style 103, so the dates are
            ' read as dd/mm/yyyy.
            Sql = Sql & " where convert(datetime,TransactionDate,103)>=convert(datetime,'" & SqlText(FromDate) & "',103)"
        End If
        If ToDate <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and convert(datetime,TransactionDate,103)<=convert(datetime,'" & SqlText(ToDate) & "',103)"
            Else : Sql = Sql & " where convert(datetime,TransactionDate,103)<=convert(datetime,'" & SqlText(ToDate) & "',103)"
            End If
        End If
        If CustID <> "" Then
            If InStr(Sql, "where", CompareMethod.Text) > 0 Then
                Sql = Sql & " and CustomerID in (" & CustID & ")"
            Else : Sql = Sql & " where CustomerID in (" & CustID & ")"
            End If

        End If

        Sql = Sql & " Order by TransactionDateTime"
        PrintCustomerSummaryRange(connstr, "Customer Payment Summary", Sql, StartUpPath & "\crptCustomerPayment.rpt", False, 70, "", FromDate, ToDate, "Subreport1", "Select * from QryCompanyDetails")
    End Sub

    ''' <summary>
    ''' Shows the statement with a "StatementRange" parameter. FromDate and ToDate give "Statement
    ''' From A To B", ToDate alone gives " To B", and OnDate alone gives "Vat on" followed by the
    ''' date.
    ''' </summary>
    Public Sub PrintCustomerSummaryRange(ByVal dbcon As String, ByVal ReportName As String, ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal zoompercentage As Integer, Optional ByVal OnDate As String = "", Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal SubReportParam As String = "", Optional ByVal SubReportSQL As String = "")

        Dim Recorfind As New ADODB.Recordset


        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(dbcon)
        End If

        Recorfind.Open(Sql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        'Load Report
        Dim r1 As New ReportDocument
        r1.Load(ReportPath)


        If SubReportParam <> "" Then
            Dim sr As ReportDocument = New ReportDocument
            Dim rpt As SubreportObject
            rpt = r1.ReportDefinition.ReportObjects(SubReportParam)
            sr = rpt.OpenSubreport(rpt.SubreportName)
            Dim subrecords As New ADODB.Recordset
            subrecords.Open(SubReportSQL, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            sr.SetDataSource(subrecords)
        End If

        'creating parameter and values
        Dim pvCol As New ParameterValues
        Dim pvValue As New ParameterDiscreteValue
        Dim RangeStatement As String

        If OnDate <> "" Then
            RangeStatement = "Vat on " + OnDate

        End If
        If FromDate <> "" Then
            RangeStatement = "Statement From " + FromDate

        End If
        If ToDate <> "" Then
            If FromDate = "" Then
                RangeStatement = " To " + ToDate
            Else : RangeStatement = RangeStatement + " To " + ToDate
            End If

        End If

        pvValue.Value = RangeStatement
        pvCol.Add(pvValue)
        r1.DataDefinition.ParameterFields("StatementRange").ApplyCurrentValues(pvCol)

        Dim gReportViewer As frmReportViewer = New frmReportViewer
        gReportViewer.Text = ReportName

        r1.SetDataSource(Recorfind)
        gReportViewer.CrystalReportViewer1.ReportSource = r1

        If Not ShowTree Then
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = False
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = False
        Else
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = True
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = True
        End If

        gReportViewer.Show()
        gReportViewer.CrystalReportViewer1.Zoom(zoompercentage)

    End Sub

    ''' <summary>
    ''' Prints one copy of a message report to PrinterName without showing the viewer, with Message
    ''' passed in the report's "Message" text parameter. Only an unknown printer is turned into a
    ''' message box. Load, parameter and print failures reach the caller after the Finally has
    ''' released the report and the recordset.
    ''' </summary>
    Public Sub PrintOrderMessage(ByVal Message As String, ByVal dbcon As String, ByVal ReportName As String, ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal zoompercentage As Integer, ByVal PrinterName As String)
        Dim Recorfind As New ADODB.Recordset


        If dbcon1.State <> ADODB.ObjectStateEnum.adStateOpen Then
            dbcon1 = New ADODB.Connection
            dbcon1.Open(dbcon)
        End If

        Recorfind.Open(Sql, dbcon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        'Load Report
        Dim r1 As New ReportDocument
        Dim gReportViewer As frmReportViewer = Nothing
        Try
        r1.Load(ReportPath)

        'creating parameter and values
        Dim pvCol As New ParameterValues
        Dim pvValue As New ParameterDiscreteValue

        pvValue.Value = Message
        pvCol.Add(pvValue)
        ' The report must define a "Message" parameter, or this lookup fails.
        r1.DataDefinition.ParameterFields("Message").ApplyCurrentValues(pvCol)

        gReportViewer = New frmReportViewer
        gReportViewer.Text = ReportName

        r1.SetDataSource(Recorfind)
        gReportViewer.CrystalReportViewer1.ReportSource = r1

        If Not ShowTree Then
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = False
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = False
        Else
            gReportViewer.CrystalReportViewer1.ShowGroupTreeButton = True
            gReportViewer.CrystalReportViewer1.DisplayGroupTree = True
        End If

        Try
            r1.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information)
            Exit Sub
        End Try

        ' One collated copy of pages 1 to 100.
        r1.PrintToPrinter(1, True, 1, 100)
        Finally
            If gReportViewer IsNot Nothing Then gReportViewer.Dispose()
            r1.Close()
            r1.Dispose()
            Recorfind.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Prints the deposit receipt for one reservation to ReceiptPrinter through the printer-only
    ''' path, one copy.
    ''' </summary>
    Public Sub PrintResrvationDeposit(ByVal connstr As String, ByVal ReceiptPrinter As String, ByVal ReseId As Integer)
        Dim Sql As String = "Select * from QryReservationDeposit where ReservationId=" & ReseId
        PrintReporttoPrinter(connstr, "Print ReservationDeposit Receipt", Sql, "crptResReceipt.rpt", False, 70, ReceiptPrinter)
    End Sub

End Class
