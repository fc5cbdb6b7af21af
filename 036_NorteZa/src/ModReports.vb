' Loads Crystal Reports .rpt files from folders under the application's startup directory, gives
' them rows and parameter values, and then prints them, shows them in an frmReportViewer window,
' or exports them to PDF or Excel. Most routines run in the same order: fetch the rows, load the
' report file, fill any subreports and parameters, set the user ID and password from Appinfo(2)
' and Appinfo(3) on the report's database tables, attach the main data source, and produce the
' output. Rows come from the shared ADODB Conn, FetchRs, ParamTable, ParamCommand or a SqlClient
' connection built from Appinfo. Most stages sit in their own Try, and a failing stage before the
' output step shows a MsgBox titled AppTitle and leaves the Sub, so later stages never run on a
' half-built report. getDimensions1 and Loaddatatable1 are helpers that the print and display
' routines call.
Option Strict Off
Option Explicit On

Imports ADODB
Imports NorteZa.modTeldeNia
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

''' <summary>
''' A Module, so every routine here can be called without an instance. Apart from Conn, Appinfo and
''' AppTitle, all state is local to each call.
''' </summary>
Module ModReports

    ''' <summary>
    ''' Prints the report at ReportPath on the printer named PrinterName, using the rows of Sql read
    ''' from the shared ADODB connection Conn. Copies sets the copy count. A Papermode of exactly
    ''' "Vertical" changes the orientation. The paper size comes from the matching installed
    ''' printer's default, found through getDimensions1. Each failing stage shows a message and ends
    ''' the Sub before anything is printed.
    ''' </summary>
    Public Sub PrintReporttoPrinter(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal Papermode As String = "")
        Dim rsprint As ADODB.Recordset

        rsprint = New ADODB.Recordset

        ' The query runs before any Try, so a failing Sql or connection raises straight to the
        ' caller. A static cursor gives a fixed snapshot of the rows for the report engine to
        ' read, and -1 leaves the command type for ADO to determine.
        rsprint.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)

        Dim sourcereport As New ReportDocument

        Dim Crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo

        Try
            ' Every "..\" is removed and the result is joined to the startup folder. For example,
            ' "..\Reports\Sales.rpt" becomes StartupPath & "\Reports\Sales.rpt", and "a\..\b.rpt"
            ' becomes StartupPath & "\a\b.rpt". Report files are therefore looked up under the
            ' executable's folder, not the current directory.
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcereport.Load(ReportPath)
            ' Only the user ID and password in each table's logon info are replaced; the server
            ' and database saved in the .rpt file are kept. The loop sets each table separately
            ' because every Table holds its own TableLogOnInfo.
            For Each Crtable In sourcereport.Database.Tables
                crtableLogoninfo = Crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                ' ApplyLogOnInfo hands the edited info back to the table so that the report uses
                ' it when it runs.
                Crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            ' ReportPath is already the rooted path at this point, so the message names the exact
            ' file that was looked for.
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' The recordset is attached only after the file has loaded, because SetDataSource
            ' works on a loaded document. From then on the report reads these rows rather than
            ' querying its own tables.
            sourcereport.SetDataSource(rsprint)
        Catch
            MsgBox("Report datatsource invalid. Error: " & Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' If setting this name raises, the message below is shown and nothing is printed.
            sourcereport.PrintOptions.PrinterName = PrinterName

            ' Only the exact, case-sensitive string "Vertical" changes orientation, and it sets
            ' PaperOrientation.Landscape. Any other value, including the default "", keeps the
            ' orientation saved in the report.
            If Papermode = "Vertical" Then
                sourcereport.PrintOptions.PaperOrientation = PaperOrientation.Landscape
            End If


        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        ' getDimensions1 returns the RawKind of the printer's default paper as text. With Option
        ' Strict Off, that text is converted to the report's PaperSize value when it is assigned.
        ' Any exception in this block, whether from that assignment or from printing, is shown
        ' with its message and ends the Sub.
        Try
            Dim p As New Printing.PrintDocument()
            p.PrinterSettings.PrinterName = PrinterName

            Dim k As Integer = 0

            ' getDimensions1 gives an empty string when no installed printer matches PrinterName.
            sourcereport.PrintOptions.PaperSize = getDimensions1(PrinterName)
            ' This prints Copies copies, uncollated, pages 1 to 111111; the upper bound covers any
            ' realistic page count.
            sourcereport.PrintToPrinter(Copies, False, 1, 111111)

        Catch ex As Exception
            ' ex.Message is shown here instead of PrinterName, so the user sees the engine's or
            ' driver's own error text.
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)

        End Try


    End Sub
    ''' <summary>
    ''' Finds the first installed printer whose name contains printerName, ignoring case and
    ''' surrounding spaces, and returns the RawKind of that printer's default paper as text. For
    ''' example, " lab " is trimmed to "lab" and matches an installed printer named "Lab Printer 2".
    ''' If an exception is raised, the Function ends without reaching Return, so the caller gets
    ''' Nothing.
    ''' </summary>
    Public Function getDimensions1(ByVal printerName As String) As String
        Try
            Dim tmp As String = ""
            Dim p As New PrintDocument
            Dim printers As String = printerName.Trim()

            ' InstalledPrinters lists the printer names known to the system. The loop stops at the
            ' first match, so when two names contain the search text, the one listed first wins.
            For Each Print As String In PrinterSettings.InstalledPrinters
                ' The Length test stops an empty search text from matching the first printer,
                ' because "" is contained in every name.
                If Print.ToUpper().Contains(printers.ToUpper()) And printers.Length > 0 Then
                    ' A new PrinterSettings is pointed at the matched name, so DefaultPageSettings
                    ' gives that printer's driver defaults rather than those of the system default
                    ' printer.
                    Dim ps As New PrinterSettings
                    ps.PrinterName = Print
                    ' RawKind is an Integer. With Option Strict Off it is stored in tmp as its
                    ' decimal text.
                    tmp = ps.DefaultPageSettings.PaperSize.RawKind

                    Exit For
                End If
            Next
            Return tmp
        Catch ex As Exception

        End Try


    End Function


    ''' <summary>
    ''' Prints like PrintReporttoPrinter and also sets the report's SearchCriteria parameter to
    ''' Parameter. When Values is given, the rows come from ParamTable(Sql, Values); otherwise Sql
    ''' runs on Conn through a recordset. It prints Copies collated copies of pages 1 to 100 and
    ''' does not change paper size or orientation.
    ''' </summary>
    Public Sub PrintReporttoPrinter_DisplayParameters(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal Parameter As String = "", Optional ByVal Values() As Object = Nothing)
        Dim rsprint As ADODB.Recordset
        Dim ParameterPrint As CrystalDecisions.Shared.ParameterValues
        Dim ParameterPrintField As CrystalDecisions.Shared.ParameterDiscreteValue
        ParameterPrint = New CrystalDecisions.Shared.ParameterValues
        ParameterPrintField = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The value is set even when Parameter is "", so SearchCriteria always receives exactly
        ' one discrete value.
        ParameterPrintField.Value = Parameter

        rsprint = New ADODB.Recordset

        ' Values given are bound in order as @p0, @p1, ... and the rows read through ParamTable.
        If Values Is Nothing Then rsprint.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)

        Dim sourcereport As New ReportDocument

        Dim Crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo

        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcereport.Load(ReportPath)


            ParameterPrint.Add(ParameterPrintField)
            ' The report must have a parameter field named SearchCriteria. If it does not, Item
            ' raises, control goes to the Catch below, and the Sub ends before anything prints.
            sourcereport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(ParameterPrint)

            For Each Crtable In sourcereport.Database.Tables
                crtableLogoninfo = Crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                Crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox("Failed to find the rpt file", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' When Values is present, rsprint was never opened, so the DataTable from ParamTable
            ' is attached instead. The If here must stay in step with the one that decides whether
            ' to open the recordset.
            If Values Is Nothing Then sourcereport.SetDataSource(rsprint) Else sourcereport.SetDataSource(ParamTable(Sql, Values))
        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            sourcereport.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' Collated printing finishes each copy before starting the next. The range 1 to 100
            ' limits each copy to its first one hundred pages.
            sourcereport.PrintToPrinter(Copies, True, 1, 100)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub


    ''' <summary>
    ''' Prints a report whose main rows come from Sql on Conn, and fills up to two subreports. Each
    ''' subreport is found by the name of its subreport object in the main layout (SubReportParam,
    ''' SubReportParam1) and gets its rows from its own query (SubReportsql, SubReportsql1). An
    ''' empty name skips that subreport. If the printer cannot be set, the filled report opens in a
    ''' viewer instead.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "")
        Dim rsprint As ADODB.Recordset
        rsprint = New ADODB.Recordset
        rsprint.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)

        Dim sourcereport As New ReportDocument

        Dim Crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo

        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcereport.Load(ReportPath)

            Dim rssubreport As ADODB.Recordset
            Dim rssubreport1 As ADODB.Recordset

            If SubReportParam <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                ' ReportObjects is indexed by the object's name in the report layout, and the
                ' CType fails if that object is not a subreport. Either error goes to the Catch
                ' and ends the Sub.
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam), SubreportObject)
                subrepname = frptObj.SubreportName
                ' OpenSubreport returns the embedded subreport as a ReportDocument of its own.
                ' Giving it a data source makes it use these rows rather than its own tables.
                subrep = frptObj.OpenSubreport(subrepname)

                rssubreport = New ADODB.Recordset
                ' The subreport query runs on the shared Conn inside the Try, so a failing
                ' subreport query also ends up in the Catch below and stops the Sub.
                rssubreport.Open(SubReportsql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)
                subrep.SetDataSource(rssubreport)
            End If

            If SubReportParam1 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                ' The second subreport follows the same steps with SubReportParam1 and
                ' SubReportsql1. The two checks are independent, so it is filled even when the
                ' first one is skipped.
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam1), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)

                rssubreport1 = New ADODB.Recordset
                rssubreport1.Open(SubReportsql1, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)
                subrep.SetDataSource(rssubreport1)
            End If

            ' Logon is applied only to the main report's tables, and only after the subreports
            ' have their data.
            For Each Crtable In sourcereport.Database.Tables
                crtableLogoninfo = Crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With

                Crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox("Failed to find the rpt file ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' The main data source is attached last, after the subreports and the logon have been
            ' set on the loaded document.
            sourcereport.SetDataSource(rsprint)
        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            sourcereport.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            ' When the printer cannot be chosen, the filled report opens in a viewer so it can
            ' still be viewed or printed by hand. Show returns at once, so the Sub ends while the
            ' window stays open.
            Try
                Dim sourcereportpreview As New frmReportViewer

                sourcereportpreview.CrystalReportViewer1.ReportSource = sourcereport
                sourcereportpreview.Show()
            Catch ex As Exception
                MsgBox("Report Viewer Error: ", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try
            Exit Sub
        End Try


        Try
            sourcereport.PrintToPrinter(Copies, True, 1, 100)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        End Try

    End Sub


    ''' <summary>
    ''' Combines the two previous patterns: one optional subreport fed by SubReportsql on Conn, and
    ''' a SearchCriteria parameter set from Parameter, which is applied even when empty. Main rows
    ''' come from Sql on Conn. It prints Copies collated copies of pages 1 to 100, and any failing
    ''' stage shows a message and stops.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_DisplayParameters(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal Parameter As String = "")
        Dim rsprint As ADODB.Recordset
        Dim ParameterPrint As CrystalDecisions.Shared.ParameterValues
        Dim ParameterPrintField As CrystalDecisions.Shared.ParameterDiscreteValue
        ParameterPrint = New CrystalDecisions.Shared.ParameterValues
        ParameterPrintField = New CrystalDecisions.Shared.ParameterDiscreteValue
        ParameterPrintField.Value = Parameter


        rsprint = New ADODB.Recordset
        rsprint.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)

        Dim sourcereport As New ReportDocument

        Dim Crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo

        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcereport.Load(ReportPath)
            Dim rssubreport As ADODB.Recordset
            Dim frptObj As SubreportObject
            ParameterPrint.Add(ParameterPrintField)
            ' SearchCriteria is applied before the subreport is opened. A report without that
            ' field ends the Sub here, and the subreport is never filled.
            sourcereport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(ParameterPrint)
            If SubReportParam <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)

                rssubreport = New ADODB.Recordset
                rssubreport.Open(SubReportsql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)
                subrep.SetDataSource(rssubreport)
            End If

            For Each Crtable In sourcereport.Database.Tables
                crtableLogoninfo = Crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                Crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            ' The message shows the rooted path and Err.Description. Here that error may come from
            ' the parameter or subreport steps as well as from Load.
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            sourcereport.SetDataSource(rsprint)
        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            sourcereport.PrintOptions.PrinterName = PrinterName


        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try


            sourcereport.PrintToPrinter(Copies, True, 1, 100)


        Catch
            MsgBox(Err.Description, MsgBoxStyle.OkOnly)


        End Try

    End Sub

    ''' <summary>
    ''' Returns the rows of qry as a DataTable. When Values is given, the work goes to ParamTable
    ''' and the conn argument is not used. Otherwise a new SqlClient connection is opened from the
    ''' conn string, the table is filled through a data adapter, and the connection is closed. Any
    ''' exception is swallowed and Nothing is returned, so callers must treat Nothing as failure.
    ''' </summary>
    Public Function Loaddatatable1(ByVal qry As String, ByVal conn As String, Optional ByVal Values() As Object = Nothing) As DataTable
        ' Setting the result to Nothing first means the swallowed-exception path returns Nothing
        ' rather than a partly built table.
        loaddatatable1 = Nothing

        Try
            ' Values given are bound in order as @p0, @p1, ... (ParamTable, on the program's connection).
            If Values IsNot Nothing Then Return ParamTable(qry, Values)
            ' Visual Basic names are not case-sensitive, so inside this function the parameter
            ' conn hides the module-level Conn. This line therefore uses the connection string
            ' passed in.
            Dim conn1 As New SqlClient.SqlConnection(conn)

            conn1.Open()
            Dim DatAdaptr As New Data.SqlClient.SqlDataAdapter(qry, conn1)
            ' CommandTimeout is in seconds, so 60000 lets a query run for about 16.7 hours (60000
            ' / 3600) before it times out.
            DatAdaptr.SelectCommand.CommandTimeout = 60000
            Dim DatTbl As New DataTable


            ' Fill reads every row into DatTbl before the connection is closed, so the returned
            ' table no longer needs the connection.
            DatAdaptr.Fill(DatTbl)
            conn1.Close()
            conn1.Dispose()
            loaddatatable1 = DatTbl
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Builds a report from SqlClient data: the main rows and up to three subreports
    ''' (SubReportParam to SubReportParam2, each with its own query) are loaded through
    ''' Loaddatatable1 using a connection string built from Appinfo. Only the main query receives
    ''' Values. A non-empty Parameter fills SearchCriteria. If EmailFileName is given, the report is
    ''' exported as a PDF under the Export folder and not shown. Otherwise it opens in a modal
    ''' viewer with optional zoom and group tree.
    ''' </summary>
    Public Sub DisplayReportwithSubReport(ByVal Sql As String, ByVal ReportPath As String, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal Parameter As String = "", Optional ByVal ZoomPercent As Integer = 0, Optional ByVal ShowGroupTree As Boolean = False, Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal EmailFileName As String = "", Optional ByVal Values() As Object = Nothing)


        Dim sourceSQLConnString As String
        Dim data_set As DataTable
        Dim sourcerReport As New ReportDocument
        Dim crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo
        Dim crParameterValues As ParameterValues
        Dim crParamterDiscreteValue As ParameterDiscreteValue
        ' Appinfo(15) and Appinfo(16) become the server and database, and Appinfo(2) and
        ' Appinfo(3) the user and password. The same four values are later applied to the report's
        ' own logon, so the report and its pushed data point at the same database.
        sourceSQLConnString = "Server=" & Appinfo(15) & ";Database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3)
        ' The main query runs before the report loads and outside the Try. Because Loaddatatable1
        ' swallows its errors, a failing query shows up here only as data_set being Nothing.
        data_set = Loaddatatable1(Sql, sourceSQLConnString, Values)
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcerReport.Load(ReportPath)
            ' SetDatabaseLogon sets the logon for the whole document. The per-table loop further
            ' down sets the same values again, table by table, this time including server and
            ' database names.
            sourcerReport.SetDatabaseLogon(Appinfo(2), Appinfo(3), Appinfo(15), Appinfo(16))

            ' An empty Parameter skips this step. Errors while applying SearchCriteria are
            ' ignored, so a report without that field still goes on to display or export.
            Try
                If Parameter <> "" Then
                    crParameterValues = New ParameterValues
                    crParamterDiscreteValue = New ParameterDiscreteValue
                    crParamterDiscreteValue.Value = Parameter
                    crParameterValues.Add(crParamterDiscreteValue)
                    sourcerReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(crParameterValues)
                End If
            Catch
            End Try

            ' Each of the three subreport blocks stands alone: passing an empty object name skips
            ' it without affecting the others.
            If SubReportParam <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcerReport.ReportDefinition.ReportObjects(SubReportParam), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                Dim DataSet As DataTable
                ' Subreport queries are called without Values, so each runs as plain text on a
                ' fresh SqlClient connection opened for that call.
                DataSet = Loaddatatable1(SubReportsql, sourceSQLConnString)
                subrep.SetDataSource(DataSet)
            End If

            If SubReportParam1 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcerReport.ReportDefinition.ReportObjects(SubReportParam1), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)

                Dim DataSet As DataTable
                DataSet = Loaddatatable1(SubReportsql1, sourceSQLConnString)
                subrep.SetDataSource(DataSet)
            End If

            If SubReportParam2 <> "" Then
                Dim SubReport2 As New ReportDocument
                Dim SubRep2Name As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcerReport.ReportDefinition.ReportObjects(SubReportParam2), SubreportObject)
                SubRep2Name = frptObj.SubreportName
                SubReport2 = frptObj.OpenSubreport(SubRep2Name)

                Dim DataSet As DataTable
                DataSet = Loaddatatable1(SubReportsql2, sourceSQLConnString)
                SubReport2.SetDataSource(DataSet)
            End If

            ' Server and database are set here too, so the report looks up its tables on the same
            ' server that Loaddatatable1 used.
            For Each crtable In sourcerReport.Database.Tables
                crtableLogoninfo = crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                    .DatabaseName = Appinfo(16)
                    .ServerName = Appinfo(15)
                End With
                crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' data_set was fetched before the report loaded and is attached only now, after the
            ' subreports and logon are in place.
            sourcerReport.SetDataSource(data_set)
        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        ' A non-empty EmailFileName switches from display to export. The two branches exclude each
        ' other, so an exported report is never shown.
        If EmailFileName <> "" Then

            Try
                Dim sourcerReport_reportOptions As ExportOptions
                Dim sourcerReport_diskFileDestOptions As New DiskFileDestinationOptions
                Dim _pdfFileOptionsObj As New PdfRtfWordFormatOptions

                ' The Export folder under the startup directory is created the first time it is
                ' needed.
                If Not System.IO.Directory.Exists(Application.StartupPath & "\" & "Export") Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\" & "Export")
                End If
                ' An existing file with the same name is deleted first. A failed delete is ignored
                ' here, and any resulting problem comes up from Export and is caught by the outer
                ' Catch.
                If System.IO.File.Exists(Application.StartupPath & "\" & "Export" & "\" & EmailFileName & ".pdf") Then
                    Try
                        System.IO.File.Delete(Application.StartupPath & "\" & "Export" & "\" & EmailFileName & ".pdf")
                    Catch
                    End Try
                End If
                ' With EmailFileName "INV42", the file is StartupPath & "\Export\INV42.pdf". The
                ' name is used as given, with ".pdf" appended.
                sourcerReport_diskFileDestOptions.DiskFileName = Application.StartupPath & "\" & "Export" & "\" & EmailFileName & ".pdf"
                ' ExportOptions belongs to the report, so setting its members in the With block
                ' below configures the Export call that follows.
                sourcerReport_reportOptions = sourcerReport.ExportOptions
                With sourcerReport_reportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = sourcerReport_diskFileDestOptions
                    .FormatOptions = _pdfFileOptionsObj
                End With

                ' The report is disposed straight after a successful export, since nothing in this
                ' branch displays it afterwards.
                sourcerReport.Export()

                sourcerReport.Dispose()


            Catch ex As Exception
                MsgBox(ex.ToString(), MsgBoxStyle.Critical, AppTitle)
            End Try

        Else
            Try
                Dim sourcerReportpreview As New frmReportViewer

                sourcerReportpreview.CrystalReportViewer1.ReportSource = sourcerReport
                sourcerReportpreview.CrystalReportViewer1.DisplayGroupTree = ShowGroupTree

                ' A ZoomPercent of 0 or less keeps the viewer's default zoom.
                If ZoomPercent > 0 Then
                    sourcerReportpreview.CrystalReportViewer1.Zoom(ZoomPercent)
                End If

                ' The viewer is placed 20 pixels from the top at the screen's left edge. The other
                ' display routines place it to the right of the menu list instead.
                sourcerReportpreview.Top = 20
                sourcerReportpreview.Left = 0

                ' SearchCriteria is set again just before the viewer is shown, this time even when
                ' Parameter is empty. Errors are ignored.
                Try
                    sourcerReport.SetParameterValue("SearchCriteria", Parameter)
                Catch ex As Exception

                End Try
                ' ShowDialog blocks until the viewer is closed. The other display routines in this
                ' module use Show and return at once.
                sourcerReportpreview.ShowDialog()
            Catch ex As Exception
                MsgBox("Report Viewer Error: ", MsgBoxStyle.Information, AppTitle)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows a report in a modeless viewer placed just right of the main screen's menu list. The
    ''' rows come from Sql on Conn, or, when Values is given, from a command built by ParamCommand.
    ''' An empty result shows a message and no viewer opens. ReportDisplay becomes the window title,
    ''' and ShowTree and ZoomPercentage set the group tree and zoom.
    ''' </summary>
    Public Sub DisplayReport(ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String, Optional ByVal Values() As Object = Nothing)
        Dim rsprint As ADODB.Recordset

        ' When Values is given, the recordset is opened from the ParamCommand command and the
        ' connection argument is left out, because the command provides its own.
        rsprint = New ADODB.Recordset

        ' Values given are bound in order as @p0, @p1, ...
        If Values Is Nothing Then rsprint.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1) Else rsprint.Open(ParamCommand(Sql, Values), , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)


        ' EOF straight after opening means the query returned no rows. The user is told and the
        ' report is never loaded, so an empty report is not shown.
        If rsprint.EOF = True Then MsgBox("No records against your search criteria", MsgBoxStyle.Information, AppTitle) : Exit Sub


        Dim sourcerReport As New ReportDocument

        Dim crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcerReport.Load(ReportPath)
            For Each crtable In sourcerReport.Database.Tables
                crtableLogoninfo = crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With

                crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            sourcerReport.SetDataSource(rsprint)
        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' A new viewer window is created on every call, so repeated calls open separate
            ' windows side by side.
            Dim RPTViewer As New frmReportViewer
            RPTViewer.Text = ReportDisplay

            RPTViewer.CrystalReportViewer1.ReportSource = sourcerReport
            RPTViewer.CrystalReportViewer1.DisplayGroupTree = ShowTree
            RPTViewer.Top = 20
            ' Left is set to the width of the main screen's menu list so that the viewer sits to
            ' the right of it. Top = 20 leaves a small gap at the top.
            RPTViewer.Left = NewMainScreen.lstVwMenu.Width
            RPTViewer.Show()
            ' Zoom is applied after Show, once the viewer is on screen.
            RPTViewer.CrystalReportViewer1.Zoom(ZoomPercentage)




        Catch ex As Exception
            MsgBox("Report Viewer Error: ", MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Shows a report without giving it any data source, so it reads through the connections saved
    ''' in the .rpt file, logging on with the user ID and password from Appinfo(2) and Appinfo(3).
    ''' Title, placement, group tree and zoom are handled as in DisplayReport.
    ''' </summary>
    Public Sub DisplayReport_WithoutSQL(ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String)

        Dim sourcerReport As New ReportDocument

        Dim crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcerReport.Load(ReportPath)
            For Each crtable In sourcerReport.Database.Tables
                crtableLogoninfo = crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            Dim RPTViewer As New frmReportViewer
            RPTViewer.Text = ReportDisplay

            RPTViewer.CrystalReportViewer1.ReportSource = sourcerReport
            RPTViewer.CrystalReportViewer1.DisplayGroupTree = ShowTree
            RPTViewer.Top = 20
            RPTViewer.Left = NewMainScreen.lstVwMenu.Width
            RPTViewer.Show()
            RPTViewer.CrystalReportViewer1.Zoom(ZoomPercentage)
        Catch ex As Exception
            MsgBox("Report Viewer Error: ", MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the rows of Sql from Conn in a modeless viewer, like DisplayReport, and also sets
    ''' SearchCriteria to Parameter. An empty result shows a message and stops before the report
    ''' file is loaded.
    ''' </summary>
    Public Sub DisplayReportwithParameters(ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String, Optional ByVal Parameter As String = "")
        Dim rsprint As ADODB.Recordset
        Dim ParameterPrint As CrystalDecisions.Shared.ParameterValues
        Dim ParameterPrintField As CrystalDecisions.Shared.ParameterDiscreteValue
        ParameterPrint = New CrystalDecisions.Shared.ParameterValues
        ParameterPrintField = New CrystalDecisions.Shared.ParameterDiscreteValue
        ParameterPrintField.Value = Parameter

        rsprint = New ADODB.Recordset

        rsprint.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)


        If rsprint.EOF = True Then MsgBox("No records against your search criteria", MsgBoxStyle.Information, AppTitle) : Exit Sub


        Dim sourcerReport As New ReportDocument

        Dim crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcerReport.Load(ReportPath)

            ParameterPrint.Add(ParameterPrintField)
            ' The parameter is applied before the table logon. A report without a SearchCriteria
            ' field raises here, and the Catch ends the Sub.
            sourcerReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(ParameterPrint)

            For Each crtable In sourcerReport.Database.Tables
                crtableLogoninfo = crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With

                crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox("Failed to find the rpt file", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            sourcerReport.SetDataSource(rsprint)
        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            Dim RPTViewer As New frmReportViewer

            RPTViewer.Text = ReportDisplay

            RPTViewer.CrystalReportViewer1.ReportSource = sourcerReport
            RPTViewer.CrystalReportViewer1.DisplayGroupTree = ShowTree
            ' Here the zoom is set before Show, whereas DisplayReport sets it after.
            RPTViewer.CrystalReportViewer1.Zoom(ZoomPercentage)
            RPTViewer.Top = 20
            RPTViewer.Left = NewMainScreen.lstVwMenu.Width
            RPTViewer.Show()
        Catch ex As Exception
            MsgBox("Report Viewer Error: ", MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Shows a report filtered by a list of product codes. Sql is run on Conn only to collect each
    ''' row's Central_Product_Code, and each code becomes one value of the multi-value
    ''' SearchCriteria parameter. The recordset is never set as the report's data source, so the
    ''' report reads its own tables through the logon applied below.
    ''' </summary>
    Public Sub DisplayReportwithParametersLoop(ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String, Optional ByVal Parameter As String = "")
        Dim rsprint As ADODB.Recordset
        Dim ParameterPrint As CrystalDecisions.Shared.ParameterValues
        Dim ParameterPrintField As CrystalDecisions.Shared.ParameterDiscreteValue
        ParameterPrint = New CrystalDecisions.Shared.ParameterValues
        ParameterPrintField = New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim ProductCode As String

        rsprint = New ADODB.Recordset
        rsprint.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)


        If rsprint.EOF = True Then MsgBox("No records against your search criteria", MsgBoxStyle.Information, AppTitle) : Exit Sub

        Dim sourcerReport As New ReportDocument

        Dim crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcerReport.Load(ReportPath)

            For Each crtable In sourcerReport.Database.Tables
                crtableLogoninfo = crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With

                crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        ' Each row adds one discrete value, so rows with codes A1, B2 and C3 give SearchCriteria
        ' the three values A1, B2 and C3 in row order. The loop leaves rsprint at EOF.
        While Not rsprint.EOF
            ParameterPrintField = New CrystalDecisions.Shared.ParameterDiscreteValue
            ' The query's result must include a column named Central_Product_Code. Its value is
            ' held as text in ProductCode.
            ProductCode = rsprint.Fields("Central_Product_Code").Value
            ParameterPrintField.Value = ProductCode
            ParameterPrint.Add(ParameterPrintField)
            rsprint.MoveNext()
        End While

        ' This call sits outside any Try, so a report without a SearchCriteria field raises to the
        ' caller instead of showing a message.
        sourcerReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(ParameterPrint)

        Try
            Dim RPTViewer As New frmReportViewer
            RPTViewer.Text = ReportDisplay

            RPTViewer.CrystalReportViewer1.ReportSource = sourcerReport
            RPTViewer.CrystalReportViewer1.DisplayGroupTree = ShowTree
            RPTViewer.CrystalReportViewer1.Zoom(ZoomPercentage)
            RPTViewer.Top = 20
            RPTViewer.Left = NewMainScreen.lstVwMenu.Width
            RPTViewer.Show()
        Catch ex As Exception
            MsgBox("Report Viewer Error: ", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Prints a cheque layout that takes no rows, only three parameters: Paramater1 goes to Name,
    ''' Paramater2 to AmountText and Paramater3 to AmountValue, all as strings. The printer is the
    ''' DefaultPrinter stored in TillSettings for the till in Appinfo(4). One collated copy of pages
    ''' 1 to 100 is printed.
    ''' </summary>
    Public Sub ChequePrinting(ByVal reportPath As String, ByVal Paramater1 As String, ByVal Paramater2 As String, ByVal Paramater3 As String)

        Dim Param1 As CrystalDecisions.Shared.ParameterValues
        Dim Param2 As CrystalDecisions.Shared.ParameterValues
        Dim Param3 As CrystalDecisions.Shared.ParameterValues
        Dim ParamValue1 As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim ParamValue2 As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim ParamValue3 As CrystalDecisions.Shared.ParameterDiscreteValue
        Param1 = New CrystalDecisions.Shared.ParameterValues
        Param2 = New CrystalDecisions.Shared.ParameterValues
        Param3 = New CrystalDecisions.Shared.ParameterValues
        ParamValue1 = New CrystalDecisions.Shared.ParameterDiscreteValue
        ParamValue2 = New CrystalDecisions.Shared.ParameterDiscreteValue
        ParamValue3 = New CrystalDecisions.Shared.ParameterDiscreteValue
        ParamValue1.Value = Paramater1
        ParamValue2.Value = Paramater2
        ParamValue3.Value = Paramater3
        Param1.Add(ParamValue1)
        Param2.Add(ParamValue2)
        Param3.Add(ParamValue3)
        Dim rtp As ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try
            reportPath = Replace(reportPath, "..\", "")
            reportPath = Application.StartupPath & "\" & reportPath
            rtp.Load(reportPath)
            ' ParameterFields is indexed by name. A report missing any of these three fields
            ' raises, and the Catch shows the engine's error text and ends the Sub.
            rtp.DataDefinition.ParameterFields("Name").ApplyCurrentValues(Param1)
            rtp.DataDefinition.ParameterFields("AmountText").ApplyCurrentValues(Param2)
            rtp.DataDefinition.ParameterFields("AmountValue").ApplyCurrentValues(Param3)

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            Dim RPTViewer As New frmReportViewer()

            RPTViewer.Text = "Cheque Printing"

            RPTViewer.CrystalReportViewer1.ReportSource = rtp

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

        Dim PrinterName As String
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' The till number is placed in the SQL text with each single quote doubled, so a value
        ' such as 3'A is sent as '3''A' and stays one string literal.
        rs = FetchRs("sELECT DefaultPrinter From TillSettings where TillNo='" & Replace(Appinfo(4), "'", "''") & "'")
        ' Only the first column of the first row is read. If there is no row for this till,
        ' printing is refused.
        If rs.EOF = False Then
            PrinterName = rs.Fields(0).Value
        Else
            MsgBox("Plesae set the default printer for cheque printing", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        Try
            ' If the printer name taken from TillSettings cannot be set, a message is shown and
            ' the Sub ends.
            rtp.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' A cheque is printed as exactly one copy, whatever the caller wants.
            rtp.PrintToPrinter(1, True, 1, 100)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Prints a card payment receipt. Thirteen receipt values are applied as report parameters of
    ''' matching names, except that VoidTransaction goes to the field VOID. The rows of SQL from
    ''' Conn feed the report, and the printer is the Cardreceipt column of TillSettings for the till
    ''' in Appinfo(4). NoOfCopies collated copies of pages 1 to 100 are printed.
    ''' </summary>
    Public Sub PrintCardReceipt(ByVal ReportPath As String, ByVal TransactionType As String, ByVal CardType As String, ByVal ExpiryDate As String, ByVal EftNo As String, ByVal MerchantID As String, ByVal TerminalID As String, ByVal AuthCode As String, ByVal Amount As Decimal, ByVal CardSwiped As String, ByVal CardNumber As String, ByVal SQL As String, Optional ByVal IssueNo As String = "", Optional ByVal StartDate As String = "", Optional ByVal VoidTransaction As String = "", Optional ByVal NoOfCopies As Integer = 1)


        Dim RTP As New ReportDocument
        Dim TransactionTypeParam As CrystalDecisions.Shared.ParameterValues
        Dim CardTypeParam As CrystalDecisions.Shared.ParameterValues
        Dim ExpiryDateParam As CrystalDecisions.Shared.ParameterValues
        Dim EftNoParam As CrystalDecisions.Shared.ParameterValues
        Dim MerchantIDParam As CrystalDecisions.Shared.ParameterValues
        Dim TerminalIDParam As CrystalDecisions.Shared.ParameterValues
        Dim AuthCodeParam As CrystalDecisions.Shared.ParameterValues
        Dim AmountParam As CrystalDecisions.Shared.ParameterValues
        Dim CardSwipedParam As CrystalDecisions.Shared.ParameterValues
        Dim CardNumberParam As CrystalDecisions.Shared.ParameterValues
        Dim IssueNoParam As CrystalDecisions.Shared.ParameterValues
        Dim StartDateParam As CrystalDecisions.Shared.ParameterValues
        Dim VoidTransactionParam As CrystalDecisions.Shared.ParameterValues

        Dim TransactionTypeDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim CardTypeDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim ExpiryDateDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim EftNoDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim MerchantIDDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim TerminalIDDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim AuthCodeDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim AmountDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim CardSwipedDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim CardNumberDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim IssueNoDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim StartDateDisc As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim VoidTransactionDisc As CrystalDecisions.Shared.ParameterDiscreteValue

        TransactionTypeParam = New CrystalDecisions.Shared.ParameterValues
        CardTypeParam = New CrystalDecisions.Shared.ParameterValues
        ExpiryDateParam = New CrystalDecisions.Shared.ParameterValues
        EftNoParam = New CrystalDecisions.Shared.ParameterValues
        MerchantIDParam = New CrystalDecisions.Shared.ParameterValues
        TerminalIDParam = New CrystalDecisions.Shared.ParameterValues
        AuthCodeParam = New CrystalDecisions.Shared.ParameterValues
        AmountParam = New CrystalDecisions.Shared.ParameterValues
        CardSwipedParam = New CrystalDecisions.Shared.ParameterValues
        CardNumberParam = New CrystalDecisions.Shared.ParameterValues
        IssueNoParam = New CrystalDecisions.Shared.ParameterValues
        StartDateParam = New CrystalDecisions.Shared.ParameterValues
        VoidTransactionParam = New CrystalDecisions.Shared.ParameterValues

        TransactionTypeDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        CardTypeDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        ExpiryDateDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        EftNoDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        MerchantIDDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        TerminalIDDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        AuthCodeDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        AmountDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        CardSwipedDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        CardNumberDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        IssueNoDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        StartDateDisc = New CrystalDecisions.Shared.ParameterDiscreteValue
        VoidTransactionDisc = New CrystalDecisions.Shared.ParameterDiscreteValue

        TransactionTypeDisc.Value = TransactionType
        CardTypeDisc.Value = CardType
        ExpiryDateDisc.Value = ExpiryDate
        EftNoDisc.Value = EftNo
        MerchantIDDisc.Value = MerchantID
        TerminalIDDisc.Value = TerminalID
        AuthCodeDisc.Value = AuthCode
        ' Amount keeps its Decimal type in the parameter value, while every other receipt value is
        ' passed as a string.
        AmountDisc.Value = Amount
        CardSwipedDisc.Value = CardSwiped
        CardNumberDisc.Value = CardNumber
        IssueNoDisc.Value = IssueNo
        StartDateDisc.Value = StartDate
        VoidTransactionDisc.Value = VoidTransaction

        TransactionTypeParam.Add(TransactionTypeDisc)
        CardTypeParam.Add(CardTypeDisc)
        ExpiryDateParam.Add(ExpiryDateDisc)
        EftNoParam.Add(EftNoDisc)
        MerchantIDParam.Add(MerchantIDDisc)
        TerminalIDParam.Add(TerminalIDDisc)
        AuthCodeParam.Add(AuthCodeDisc)
        CardSwipedParam.Add(CardSwipedDisc)
        CardNumberParam.Add(CardNumberDisc)
        AmountParam.Add(AmountDisc)
        IssueNoParam.Add(IssueNoDisc)
        StartDateParam.Add(StartDateDisc)
        VoidTransactionParam.Add(VoidTransactionDisc)


        Dim rsprint As ADODB.Recordset
        rsprint = New ADODB.Recordset
        ' The receipt query runs before the printer lookup and outside any Try, so a failing SQL
        ' raises to the caller.
        rsprint.Open(SQL, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, -1)

        Dim Crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo

        Dim PrinterName As String
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' The till number gets the same quote doubling as in ChequePrinting, and the Cardreceipt
        ' column supplies the printer name.
        rs = FetchRs("sELECT Cardreceipt From TillSettings where TillNo='" & Replace(Appinfo(4), "'", "''") & "'")
        ' A missing till row stops the Sub before the report file is loaded.
        If rs.EOF = False Then
            PrinterName = rs.Fields(0).Value
        Else
            MsgBox("Plesae set the default printer for cheque printing", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            RTP.Load(ReportPath)

            For Each Crtable In RTP.Database.Tables
                crtableLogoninfo = Crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                Crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

            ' Parameters are applied after the table logon loop. Each name must match a field in
            ' the report exactly, and a missing one ends the Sub through the Catch, which shows
            ' the engine's error text.
            RTP.DataDefinition.ParameterFields.Item("TransactionType").ApplyCurrentValues(TransactionTypeParam)
            RTP.DataDefinition.ParameterFields.Item("CardType").ApplyCurrentValues(CardTypeParam)
            RTP.DataDefinition.ParameterFields.Item("ExpiryDate").ApplyCurrentValues(ExpiryDateParam)
            RTP.DataDefinition.ParameterFields.Item("EftNo").ApplyCurrentValues(EftNoParam)
            RTP.DataDefinition.ParameterFields.Item("MerchantID").ApplyCurrentValues(MerchantIDParam)
            RTP.DataDefinition.ParameterFields.Item("TerminalID").ApplyCurrentValues(TerminalIDParam)
            RTP.DataDefinition.ParameterFields.Item("AuthCode").ApplyCurrentValues(AuthCodeParam)
            RTP.DataDefinition.ParameterFields.Item("Amount").ApplyCurrentValues(AmountParam)
            RTP.DataDefinition.ParameterFields.Item("CardSwiped").ApplyCurrentValues(CardSwipedParam)
            RTP.DataDefinition.ParameterFields.Item("CardNumber").ApplyCurrentValues(CardNumberParam)
            RTP.DataDefinition.ParameterFields.Item("IssueNo").ApplyCurrentValues(IssueNoParam)
            ' The VoidTransaction value is stored in the field named VOID, not in one called
            ' VoidTransaction.
            RTP.DataDefinition.ParameterFields.Item("VOID").ApplyCurrentValues(VoidTransactionParam)
            RTP.DataDefinition.ParameterFields.Item("StartDate").ApplyCurrentValues(StartDateParam)

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            RTP.SetDataSource(rsprint)


        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try

            RTP.PrintOptions.PrinterName = PrinterName


        Catch
            MsgBox("Didn't find the printer ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' NoOfCopies defaults to 1, and each copy is printed in full before the next.
            RTP.PrintToPrinter(NoOfCopies, True, 1, 100)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Fills a report and up to nine subreports, then shows, prints or exports it. The main query
    ''' and the first four subreports (SubReportParam to SubReportParam3) are read over one
    ''' SqlClient connection built from Appinfo; SubReportParam4 to SubReportParam8 are read through
    ''' FetchRs. DisplayOnly opens a modeless viewer and skips the printer. Otherwise the printer is
    ''' set, and the report is printed when export is False or saved as an Excel file when export is
    ''' True.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_sqlconn_1(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal SubReportParam3 As String = "", Optional ByVal SubReportsql3 As String = "", Optional ByVal SubReportParam4 As String = "", Optional ByVal SubReportsql4 As String = "", Optional ByVal SubReportParam5 As String = "", Optional ByVal SubReportsql5 As String = "", Optional ByVal SubReportParam6 As String = "", Optional ByVal SubReportsql6 As String = "", Optional ByVal SubReportParam7 As String = "", Optional ByVal SubReportsql7 As String = "", Optional ByVal SubReportParam8 As String = "", Optional ByVal SubReportsql8 As String = "", Optional ByVal DisplayOnly As Boolean = False, Optional ByVal export As Boolean = False)
        ' The connection is opened once and shared by the main query and the first four subreport
        ' queries.
        Dim con As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3))
        con.Open()
        Dim cmd As New SqlClient.SqlCommand(Sql, con)

        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        ' Each query fills its own DataSet, so each subreport takes Tables(0) of its own set and
        ' no two queries share a table.
        Dim ds As New DataSet
        Dim sbs As New DataSet
        Dim sbs1 As New DataSet
        Dim sbs2 As New DataSet
        Dim sbs3 As New DataSet
        Dim sbs4 As New DataSet
        Dim sbs5 As New DataSet
        Dim sbs6 As New DataSet
        Dim sbs7 As New DataSet
        Dim sbs8 As New DataSet

        ' The main rows go into table "sql1" of ds and are held until the data source is attached
        ' after all subreports are filled.
        da.Fill(ds, "sql1")
        da.Dispose()

        Dim sourcereport As New ReportDocument

        Dim Crtable As Table
        Dim crtableLogoninfo As TableLogOnInfo

        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            sourcereport.Load(ReportPath)

            Dim rssubreport As ADODB.Recordset
            Dim rssubreport4 As ADODB.Recordset
            Dim rssubreport5 As ADODB.Recordset
            Dim rssubreport6 As ADODB.Recordset
            Dim rssubreport7 As ADODB.Recordset

            If SubReportParam <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                ' The same adapter is reused by swapping its SelectCommand for each subreport
                ' query on the shared connection.
                Dim cmd2 As New SqlClient.SqlCommand(SubReportsql, con)
                da.SelectCommand = cmd2
                da.Fill(sbs, "sql2")
                subrep.SetDataSource(sbs.Tables(0))
                da.Dispose()
            End If

            If SubReportParam1 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam1), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                Dim cmd3 As New SqlClient.SqlCommand(SubReportsql1, con)
                da.SelectCommand = cmd3
                da.Fill(sbs1, "sql3")
                subrep.SetDataSource(sbs1.Tables(0))
                da.Dispose()
            End If

            If SubReportParam2 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam2), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                Dim cmd3 As New SqlClient.SqlCommand(SubReportsql2, con)
                da.SelectCommand = cmd3
                da.Fill(sbs2, "sql4")
                subrep.SetDataSource(sbs2.Tables(0))
                da.Dispose()
            End If
            If SubReportParam3 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam3), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                Dim cmd3 As New SqlClient.SqlCommand(SubReportsql3, con)
                da.SelectCommand = cmd3
                da.Fill(sbs3, "sql5")
                subrep.SetDataSource(sbs3.Tables(0))
                da.Dispose()
            End If
            If SubReportParam4 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam4), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                ' From SubReportParam4 onward, subreport rows arrive as ADODB recordsets from
                ' FetchRs rather than through the SqlClient connection.
                rssubreport4 = FetchRs(SubReportsql4)
                subrep.SetDataSource(rssubreport4)
            End If
            If SubReportParam5 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam5), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                rssubreport5 = FetchRs(SubReportsql5)
                subrep.SetDataSource(rssubreport5)
            End If
            If SubReportParam6 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam6), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                rssubreport6 = FetchRs(SubReportsql6)
                subrep.SetDataSource(rssubreport6)
            End If
            If SubReportParam7 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam7), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                rssubreport7 = FetchRs(SubReportsql7)
                subrep.SetDataSource(rssubreport7)
            End If
            If SubReportParam8 <> "" Then
                Dim subrep As New ReportDocument
                Dim subrepname As String
                Dim frptObj As SubreportObject
                frptObj = CType(sourcereport.ReportDefinition.ReportObjects(SubReportParam8), SubreportObject)
                subrepname = frptObj.SubreportName
                subrep = frptObj.OpenSubreport(subrepname)
                rssubreport = FetchRs(SubReportsql8)
                subrep.SetDataSource(rssubreport)
            End If


            ' Server and database are set here as well, from Appinfo(15) and Appinfo(16), matching
            ' the SqlClient connection opened above.
            For Each Crtable In sourcereport.Database.Tables
                crtableLogoninfo = Crtable.LogOnInfo
                With crtableLogoninfo.ConnectionInfo
                    .ServerName = Appinfo(15)
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                    .DatabaseName = Appinfo(16)
                End With
                Crtable.ApplyLogOnInfo(crtableLogoninfo)
            Next

        Catch
            MsgBox("Failed to find the rpt file", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' Tables(0) is the "sql1" table filled from the main query.
            sourcereport.SetDataSource(ds.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: ", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        ' No printer is needed in this branch. The viewer is shown modelessly, so the Sub returns
        ' while the window stays open.
        If DisplayOnly = True Then
            Dim sourcereportpreview As New frmReportViewer

            sourcereportpreview.CrystalReportViewer1.ReportSource = sourcereport
            sourcereportpreview.Show()
        Else


            Try
                ' The printer is set even when exporting, so a PrinterName that cannot be set
                ' stops an export as well.
                sourcereport.PrintOptions.PrinterName = PrinterName
            Catch
                MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try
            ' Both checks test the same flag, so exactly one of printing or exporting runs. A
            ' failed print shows its error and ends the Sub.
            If export = False Then
                Try
                    sourcereport.PrintToPrinter(Copies, True, 1, 100)

                Catch
                    MsgBox(Err.Description, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            End If
            If export = True Then
                Dim diskOpts As New DiskFileDestinationOptions
                Dim opts As ExportOptions
                Dim Excelformat As New ExcelFormatOptions
                ' The name joins day, month, year, hour and minute as plain numbers with no
                ' separators or zero padding, so a minute of 5 adds "5", not "05". The folder
                ' c:\Export is fixed, not taken from the startup path.
                diskOpts.DiskFileName = "c:\Export\Summaryon" & System.DateTime.Now.Day & System.DateTime.Now.Month & System.DateTime.Now.Year & System.DateTime.Now.Hour & System.DateTime.Now.Minute & ".xls"
                opts = sourcereport.ExportOptions
                With opts
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    ' ExportFormatType.Excel with a default ExcelFormatOptions writes the report's
                    ' pages into the .xls file.
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = diskOpts
                    .FormatOptions = Excelformat
                End With

                Try
                    sourcereport.Export()
                Catch ex As Exception
                    MessageBox.Show(ex.ToString) ' something blew up when sending the data to the disk (must use a valid path)
                End Try
            End If
            con.Close()
        End If
    End Sub


End Module
