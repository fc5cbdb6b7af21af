Imports PelleTro.modTeldeNia
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
''' <summary>
''' Printing and viewing helpers for the till's Crystal reports. The Public ReportDocuments below
''' are shared by every caller: IntialiseSalesReport loads each one once, and later prints reuse it
''' with fresh data.
''' </summary>
Module ModReports
    ''' <summary>
    ''' SalesSubReport1 to 5 hold the sub-reports opened from SubReportParam to SubReportParam4 on
    ''' the first sales print.
    ''' </summary>
    Public SalesReport As New ReportDocument
    ''' <summary>
    ''' SalesSubReport1 to SalesSubReport5 start as unloaded documents. IntialiseSalesReport
    ''' replaces each one with the object OpenSubreport returns from SalesReport. From then on,
    ''' every SetDataSource call on a slot feeds the sub-report that prints inside SalesReport, and
    ''' the same slot object is reused by every later sales receipt in the session.
    ''' </summary>
    Public SalesSubReport1 As New ReportDocument
    Public SalesSubReport2 As New ReportDocument
    Public SalesSubReport3 As New ReportDocument
    ''' <summary>
    ''' Slots 4 and 5 are reached only by the Sales and summary branches of IntialiseSalesReport.
    ''' For the other receipt types the fourth and fifth names are passed over, so these two slots
    ''' keep the documents they started with.
    ''' </summary>
    Public SalesSubReport4 As New ReportDocument
    Public SalesSubReport5 As New ReportDocument


    'BeforePayment
    Public SalesReportBeforePayment As New ReportDocument
    ''' <summary>
    ''' The before-payment slots are filled by the SalesReport_BeforePayment branches of
    ''' IntialiseSalesReport. Those branches open at most the first three of them, from
    ''' SubReportParam, SubReportParam1 and SubReportParam2.
    ''' </summary>
    Public SalesSubReportBeforePayment1 As New ReportDocument
    Public SalesSubReportBeforePayment2 As New ReportDocument
    Public SalesSubReportBeforePayment3 As New ReportDocument
    Public SalesSubReportBeforePayment4 As New ReportDocument
    Public SalesSubReportBeforePayment5 As New ReportDocument


    ''' <summary>
    ''' For kitchen receipts only the main report is loaded; IntialiseSalesReport opens no
    ''' sub-report for it.
    ''' </summary>
    Public KitchenReport As New ReportDocument

    'For Reports
    Public RefundReport As New ReportDocument
    ''' <summary>
    ''' RefundSubReport1 and RefundSubReport2 are opened by the Refunds branches of
    ''' IntialiseSalesReport. They are then bound afresh by
    ''' PrintReporttoPrinterSubReport_sqlconn_Refunds on each refund print.
    ''' </summary>
    Public RefundSubReport1 As New ReportDocument
    Public RefundSubReport2 As New ReportDocument
    Public RefundSubReport3 As New ReportDocument

    ''' <summary>
    ''' VoucherReport and its two slots are loaded the first time
    ''' PrintReporttoPrinterSubReport_sqlconn_Voucher runs. CheckandPrintVouchers then prints every
    ''' voucher of a sale through this one shared document, rebinding its rows for each card.
    ''' </summary>
    Public VoucherReport As New ReportDocument
    Public VoucherSubReport1 As New ReportDocument
    Public VoucherSubReport2 As New ReportDocument


    ''' <summary>
    ''' Summary slots 1 to 6 are filled from the fixed names used in
    ''' PrintReporttoPrinterSubReport_sqlconn_SalessummaryorxzReadings.
    ''' </summary>
    Public SalesSummaryorXZReadingsReport As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport1 As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport2 As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport3 As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport4 As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport5 As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport6 As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport7 As New ReportDocument
    Public SalesSummaryorXZReadings_SubReport8 As New ReportDocument

    ''' <summary>
    ''' End-of-day slots 1 to 3 hold BranchDetails, PayOut and SalesVATReport.
    ''' </summary>
    Public EndofDayReport As New ReportDocument
    Public EndofDay_SubReport1 As New ReportDocument
    Public EndofDay_SubReport2 As New ReportDocument
    Public EndofDay_SubReport3 As New ReportDocument


    ''' <summary>
    ''' Loads the given report and prints page 1 once on PrinterName. No data source or log-on is
    ''' set, so the report prints as saved. A failure at any step shows a message and stops.
    ''' </summary>
    Public Sub OpenCashDrawer11(ByVal ReportPath As String, ByVal PrinterName As String)
        ' The document is local to this call, so the .rpt file is read from disk on every call and
        ' nothing is shared with the module-level reports.
        Dim report As New ReportDocument
        Try

            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)
        Catch
            MsgBox("Error in Loading Report", MsgBoxStyle.Information, AppTitle)
            ' A load failure returns at once, so nothing is sent to the printer and the only sign
            ' of the failure is the message box.
            Exit Sub
        End Try

        Try
            ' Any error while setting the printer name ends here. The message names the printer
            ' that was asked for, and the sub stops before anything is printed.
            report.PrintOptions.PrinterName = PrinterName

        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' Errors from the print itself show only Err.Description, with no title. The sub then
            ' returns normally, so the caller gets no sign that the print failed.
            report.PrintToPrinter(1, True, 1, 1)
        Catch
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Runs Sql, binds the rows to the report at ReportPath and prints on PrinterName at the cached
    ''' receipt paper size.
    ''' </summary>
    Public Sub PrintReporttoPrinter(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1)
        ' A static cursor on the shared Conn holds a fixed set of rows, and these are the rows the
        ' report is later bound to with SetDataSource.
        Dim rs As New ADODB.Recordset
        ' The recordset is opened before any Try, so a failing query raises to the caller instead
        ' of showing a message.
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' A fresh local ReportDocument is used here rather than one of the shared documents. Each
        ' call therefore reloads the file, and no parameter, data or printer setting carries over
        ' from one print to the next.
        Dim report As New ReportDocument

        Try

            ' Every "..\" is removed and the rest is placed under the program folder. For example,
            ' "..\Reports\x.rpt" becomes StartupPath\Reports\x.rpt, so report files must sit below
            ' the folder the program runs from.
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)


            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            ' Only user and password are replaced; each table keeps the server and database saved
            ' in the .rpt file.
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                ' The changed TableLogOnInfo takes effect only once ApplyLogOnInfo writes it back
                ' to that table, so this call must stay inside the loop, after the user and
                ' password are set.
                CrTable.ApplyLogOnInfo(TableLogOnInfo)

            Next
        Catch
            ' Load failures and log-on failures share this one message, so a failure in the log-on
            ' step also shows up as a missing rpt file. The sub then returns without binding or
            ' printing.
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' SetDataSource binds the rows already read by Sql, so the report prints those rows
            ' instead of querying on its own.
            report.SetDataSource(rs)
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' If the printer name cannot be set, the sub stops here, before the paper size is
            ' worked out or cached in ReceiptPaperSize.
            report.PrintOptions.PrinterName = PrinterName

        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            Dim pd As New Printing.PrintDocument

            pd.PrinterSettings.PrinterName = PrinterName

            ' ReceiptPaperSize is cached for the session. It is worked out from the first printer
            ' that reaches this line, and later calls to another printer reuse that value.
            If ReceiptPaperSize = "" Then
                ReceiptPaperSize = getDimensions(PrinterName)
            End If
            ' ReceiptPaperSize is a string that is converted to the PaperSize enum on assignment.
            ' A value that does not convert throws into the Catch below, which reports it as a
            ' missing printer.
            report.PrintOptions.PaperSize = ReceiptPaperSize


            ' Prints Copies uncollated copies of pages 1 to 111111, which covers every page a
            ' receipt can reach.
            report.PrintToPrinter(Copies, False, 1, 111111)


        Catch ex As Exception
            ' Errors from getDimensions, from the PaperSize conversion and from PrintToPrinter all
            ' land here. Each is shown after the words "Didn't find the printer", whatever its
            ' real cause.
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Prints Copies collated copies, pages 1 to 100, with Parameter placed in the report's
    ''' SearchCriteria field.
    ''' </summary>
    Public Sub PrintReporttoPrinter_DisplayParameters(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal Parameter As String = "")
        ' The parameter value is built before the query runs. Parameter is held exactly as given,
        ' including an empty string, and is later applied to SearchCriteria without any check.
        Dim myParameterValues As New ParameterValues
        Dim myParameterDiscreteValue As New ParameterDiscreteValue
        myParameterDiscreteValue.Value = Parameter
        Dim rs As New ADODB.Recordset

        ' As in PrintReporttoPrinter, a failing query here raises to the caller before any message
        ' is shown and before the report is loaded.
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim report As New ReportDocument
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)
            ' The list holds exactly one discrete value, so SearchCriteria receives a single
            ' current value, not a range or a list.
            myParameterValues.Add(myParameterDiscreteValue)
            ' The report must define a SearchCriteria parameter. If it does not, Item fails and
            ' the Catch below shows the file-not-found message. Parameter is applied even when it
            ' is empty.
            report.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)

            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next
        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' The rows are bound only after the parameter and the log-on have been applied. This
            ' is the same order PrintReporttoPrinter uses, with the parameter step added before
            ' it.
            report.SetDataSource(rs)
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            report.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' Copies is passed on here and printed collated, but only pages 1 to 100 come out.
            report.PrintToPrinter(Copies, True, 1, 100)
        Catch
            ' Print errors show a titled message, and the sub then returns normally to the caller.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub


    ''' <summary>
    ''' Like PrintReporttoPrinter, but can also fill up to two named sub-reports, each from its own
    ''' SQL on Conn.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal papersource1 As String = "")
        ' OriginalReportPath keeps the caller's relative path for the fallback. ReportPath gets
        ' StartupPath prepended below, and PrintReporttoPrinterSubReport_New prepends StartupPath
        ' again. Passing the changed path would turn "..\x.rpt" into
        ' StartupPath\StartupPath\x.rpt.
        Dim OriginalReportPath As String = ReportPath
        Dim rs As New ADODB.Recordset
        ' This main query runs before the Try. Its failure therefore raises to the caller, and the
        ' fallback to PrintReporttoPrinterSubReport_New is never reached for it.
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim report As New ReportDocument
        ' subReportName is reused for each sub-report in turn. It only carries the name read from
        ' SubreportName into the OpenSubreport call.
        Dim subReportName As String
        Try
            ' The card customer copy is matched anywhere in the path, without regard to case. Only
            ' that receipt waits before printing.
            If InStr(ReportPath, "crpt_ReceiptSize_CreditCard_CustomerCopy.rpt", CompareMethod.Text) > 0 Then
                If Calldelaybetweenreceipts <> "" Then

                    ' Calldelaybetweenreceipts is a string converted to milliseconds for Sleep,
                    ' and the wait blocks the calling thread. A non-numeric value throws into the
                    ' Catch below.
                    Call System.Threading.Thread.Sleep(Calldelaybetweenreceipts)
                End If
            End If
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)
            ' An empty SubReportParam skips the first sub-report entirely, and SubReportsql is
            ' then never run.
            If SubReportParam <> "" Then
                Dim Doc1 As New ReportDocument
                ' SubReportParam is the name of the sub-report object in the main layout; Item
                ' throws when no object has that name.
                Dim rptobj As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam)
                subReportName = rptobj.SubreportName
                ' OpenSubreport returns the sub-report held inside report, so the data set on it
                ' prints with the main report. The New ReportDocument made just above is replaced
                ' here.
                Doc1 = rptobj.OpenSubreport(subReportName)
                ' The sub-report's rows come from SubReportsql on the same Conn as the main query,
                ' each through a static recordset of its own.
                Dim rs1 As New ADODB.Recordset
                rs1.Open(SubReportsql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Doc1.SetDataSource(rs1)
                rs1 = Nothing

            End If

            ' The second sub-report follows the same steps with SubReportParam1 and SubReportsql1.
            ' The two are independent, so either one may be set alone.
            If SubReportParam1 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam1)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim rs1 As New ADODB.Recordset
                rs1.Open(SubReportsql1, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Doc1.SetDataSource(rs1)
                rs1 = Nothing

            End If

            ' Log-on is applied after both sub-reports are opened and bound. A failure in any
            ' earlier step skips it, because the whole block then goes to the fallback.
            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next

        Catch
            ' Any failure while loading, opening sub-reports or applying log-on hands the whole
            ' job to PrintReporttoPrinterSubReport_New. That routine runs the main query again and
            ' repeats the steps without the card-receipt wait.
            Call PrintReporttoPrinterSubReport_New(Sql, OriginalReportPath, PrinterName, Copies, SubReportParam, SubReportsql, SubReportParam1, SubReportsql1)
            Exit Sub
        End Try

        Try
            ' The main rows are bound only after the sub-reports are filled. A bind failure here
            ' shows a message and does not go to the fallback.
            report.SetDataSource(rs)
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' Unlike the load block, a printer failure here ends with a message, not with the
            ' fallback routine.
            report.PrintOptions.PrinterName = PrinterName

        Catch

            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)

            Exit Sub
        End Try
        Try
            Dim pd As New Printing.PrintDocument
            pd.PrinterSettings.PrinterName = PrinterName
            If ReceiptPaperSize = "" Then
                ReceiptPaperSize = getDimensions(PrinterName)
            End If
            report.PrintOptions.PaperSize = ReceiptPaperSize
            ' A single uncollated copy of pages 1 to 111111 is sent to the printer.
            report.PrintToPrinter(1, False, 1, 111111)
        Catch ex As Exception
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        ' The recordset reference is released only on the success path, because each Exit Sub
        ' above returns before this point.
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Runs the same steps as PrintReporttoPrinterSubReport without the card-receipt wait. Its
    ''' failures end in a message with no further retry.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_New(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "")
        ' The main query is opened again here. When this routine runs as the fallback, the
        ' database is read a second time for the same Sql.
        Dim rs As New ADODB.Recordset
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        Dim report As New ReportDocument
        Dim subReportName As String
        Try
            ' When called as the fallback, ReportPath is the caller's original relative path. This
            ' step therefore produces the same full path as the first attempt did.
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)
            If SubReportParam <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam)
                subReportName = rptobj.SubreportName
                Doc1 = rptobj.OpenSubreport(subReportName)
                Dim rs1 As New ADODB.Recordset
                rs1.Open(SubReportsql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Doc1.SetDataSource(rs1)
                rs1 = Nothing

            End If

            If SubReportParam1 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam1)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim rs1 As New ADODB.Recordset
                rs1.Open(SubReportsql1, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Doc1.SetDataSource(rs1)
                rs1 = Nothing

            End If
            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next

        Catch
            ' Here any load, sub-report or log-on failure ends with a message, and no further
            ' routine is tried.
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            report.SetDataSource(rs)
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        ' The printer name is set inside the same Try as the paper size. A bad name therefore
        ' reports the exception text rather than the printer name, unlike the routines that set
        ' the name in a Try of its own.
        Try
            Dim pd As New Printing.PrintDocument
            pd.PrinterSettings.PrinterName = PrinterName
            If ReceiptPaperSize = "" Then
                ReceiptPaperSize = getDimensions(PrinterName)
            End If
            report.PrintOptions.PrinterName = PrinterName
            report.PrintOptions.PaperSize = ReceiptPaperSize

            ' One uncollated copy of pages 1 to 111111 is printed, the same as the first attempt
            ' would have printed.
            report.PrintToPrinter(1, False, 1, 111111)

        Catch ex As Exception
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Prints with SearchCriteria set and one optional sub-report. Copies collated copies of pages
    ''' 1 to 100 are printed.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_DisplayParameters(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal Parameter As String = "")
        Dim myParameterValues As New ParameterValues
        Dim myParameterDiscreteValue As New ParameterDiscreteValue
        ' Parameter is held before the query runs and is applied to SearchCriteria even when it is
        ' empty.
        myParameterDiscreteValue.Value = Parameter
        Dim rs As New ADODB.Recordset
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim report As New ReportDocument
        Dim subReportName As String
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)
            myParameterValues.Add(myParameterDiscreteValue)
            ' SearchCriteria is applied before the sub-report is opened. A report without that
            ' parameter fails here, so the sub-report is never bound and the file-not-found
            ' message is shown.
            report.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)
            If SubReportParam <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam)
                subReportName = rptobj.SubreportName
                Doc1 = rptobj.OpenSubreport(subReportName)
                Dim rs1 As New ADODB.Recordset
                ' The sub-report rows come from SubReportsql on Conn. This routine can fill only
                ' this one sub-report.
                rs1.Open(SubReportsql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Doc1.SetDataSource(rs1)
            End If

            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' The main rows are bound last, after the parameter, the sub-report and the log-on
            ' have all succeeded.
            report.SetDataSource(rs)
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            report.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' Print errors show Err.Description without a title, and the sub returns normally to
            ' the caller.
            report.PrintToPrinter(Copies, True, 1, 100)
        Catch
            MsgBox(Err.Description)

        End Try
    End Sub

    ''' <summary>
    ''' Reads the main rows over a new SqlClient connection, fills up to three sub-reports, and
    ''' prints Copies collated copies of pages 1 to 100.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_sqlconn(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "")

        ' The connection string takes the server from Appinfo(15), the database from Appinfo(16),
        ' the user from Appinfo(2) and the password from Appinfo(3). The same user and password
        ' are applied to the report tables below.
        Dim ReportConn As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3) & "")
        ' The connection opens outside any Try. A bad server, database or log-on therefore raises
        ' to the caller before any report work is done.
        ReportConn.Open()
        Dim Command As New SqlClient.SqlCommand(Sql, ReportConn)
        Dim Adp As New SqlClient.SqlDataAdapter
        ' The same adapter is reused for every query below; each sub-report swaps in a new
        ' SelectCommand before Fill.
        Adp.SelectCommand = Command
        ' CommandTimeout counts seconds, so 60000 lets one query run for about 16.7 hours before
        ' it fails.
        Adp.SelectCommand.CommandTimeout = 60000
        ' Each query gets a DataSet of its own, so every DataSet holds one table and Tables(0)
        ' always picks that query's rows.
        Dim rs As New DataSet
        Dim rs1 As New DataSet
        Dim rs2 As New DataSet
        Dim rs3 As New DataSet

        ' Fill runs outside any Try, so a failing main query raises straight to the caller.
        Adp.Fill(rs, "sql1")
        Adp.Dispose()
        ' ReportConn is closed as soon as the main rows are in rs. The DataSet keeps those rows,
        ' so the report needs no open connection for the main data.
        ReportConn.Close()

        Dim report As New ReportDocument
        Dim subReportName As String

        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)

            ' Each sub-report is optional, and its SQL runs only when its name is non-empty.
            If SubReportParam <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam)
                subReportName = rptobj.SubreportName
                Doc1 = rptobj.OpenSubreport(subReportName)

                ' Sub-report queries go through conn_sql rather than ReportConn, so they do not
                ' use the connection built from Appinfo at the top of this routine.
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs1, "sql2")
                ' Each DataSet is filled once into a fresh table, so Tables(0) is always the table
                ' just named, here "sql2".
                Doc1.SetDataSource(rs1.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam1 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam1)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql1, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs2, "sql3")
                Doc1.SetDataSource(rs2.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam2 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam2)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql2, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                ' Naming this table "sql3" again causes no clash, because it goes into rs3, a
                ' DataSet of its own.
                Adp.Fill(rs3, "sql3")
                Doc1.SetDataSource(rs3.Tables(0))
                Adp.Dispose()
            End If


            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' The main rows are bound only after the sub-reports and the log-on have all
            ' succeeded.
            report.SetDataSource(rs.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            report.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            Dim pd As New Printing.PrintDocument
            pd.PrinterSettings.PrinterName = PrinterName
            If ReceiptPaperSize = "" Then
                ReceiptPaperSize = getDimensions(PrinterName)
            End If
            ' Here the paper size is set in its own Try, separate from the print. A paper-size
            ' error and a print error therefore give different messages.
            report.PrintOptions.PaperSize = ReceiptPaperSize
        Catch ex As Exception
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' Copies collated copies are printed. A failure shows only Err.Description and ends
            ' the sub before the final Close.
            report.PrintToPrinter(Copies, True, 1, 100)
        Catch
            MsgBox(Err.Description)
            Exit Sub
        End Try
        ' ReportConn was already closed after the main fill, and this Close is reached only when
        ' the print succeeded. Closing a closed SqlConnection raises no error.
        ReportConn.Close()


    End Sub



    ''' <summary>
    ''' Shows the report in a centred viewer instead of printing; the sub-reports and SearchCriteria
    ''' are optional.
    ''' </summary>
    Public Sub DisplayReportwithSubReport(ByVal Sql As String, ByVal ReportPath As String, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal Parameter As String = "", Optional ByVal ZoomPercent As Integer = 0, Optional ByVal ShowGroupTree As Boolean = False)
        Dim rs As New ADODB.Recordset
        ' The main query runs before the viewer opens, even when it returns no rows. Unlike
        ' DisplayReport, this routine makes no empty-result check.
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim report As New ReportDocument
        Dim subReportName As String
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)
            ' An empty Parameter leaves SearchCriteria untouched, so a report that needs it will
            ' prompt or fail according to its own settings.
            If Parameter <> "" Then
                Dim myParameterValues As New ParameterValues
                Dim myParameterDiscreteValue As New ParameterDiscreteValue
                myParameterDiscreteValue.Value = Parameter
                myParameterValues.Add(myParameterDiscreteValue)
                ' SearchCriteria is set only when Parameter is non-empty; the print variants apply
                ' it even when empty.
                report.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)
            End If
            If SubReportParam <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam)
                subReportName = rptobj.SubreportName
                Doc1 = rptobj.OpenSubreport(subReportName)
                Dim rs1 As New ADODB.Recordset
                rs1.Open(SubReportsql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                ' The sub-report rows come from SubReportsql on the same Conn as the main rows.
                Doc1.SetDataSource(rs1)

            End If

            If SubReportParam1 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam1)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim rs1 As New ADODB.Recordset
                rs1.Open(SubReportsql1, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Doc1.SetDataSource(rs1)

            End If

            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' The main rows are bound after the parameter, the sub-reports and the log-on, so a
            ' failure in any of those steps stops before binding.
            report.SetDataSource(rs)
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try


            Dim frm As New frmReportViewer
            ' The viewer holds the report through ReportSource, so the document stays in use after
            ' this method returns.
            frm.CrystalReportViewer2.ReportSource = report
            frm.CrystalReportViewer2.DisplayGroupTree = ShowGroupTree
            frm.StartPosition = FormStartPosition.CenterScreen
            ' Show is modeless, so this method returns while the viewer stays open.
            frm.Show()
            ' A ZoomPercent of 0 leaves the viewer's own zoom in place.
            If ZoomPercent > 0 Then
                frm.CrystalReportViewer2.Zoom(ZoomPercent)
            End If

        Catch ex As Exception
            MsgBox("Report Viewer Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the report at the top left of the screen, titled ReportDisplay, only when Sql returns
    ''' at least one row.
    ''' </summary>
    Public Sub DisplayReport(ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String)
        Dim rs As New ADODB.Recordset
        ' The query runs first, and whether it returns rows decides if anything else happens.
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' An empty result stops here with a message, and no viewer opens.
        If rs.EOF Then
            MsgBox("No records against your search criteria", MsgBoxStyle.Information, AppTitle)
        Else

            ' The report is loaded only when there are rows, so an empty result never touches the
            ' rpt file.
            Dim report As New ReportDocument
            Try
                ReportPath = Replace(ReportPath, "..\", "")
                ReportPath = Application.StartupPath & "\" & ReportPath

                report.Load(ReportPath)
                Dim CrTables As Tables
                Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
                Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
                CrTables = report.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next
            Catch
                MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try


            Try
                ' The recordset that passed the EOF test is the one bound, so the viewer shows
                ' exactly those rows.
                report.SetDataSource(rs)
            Catch
                MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try


            Try


                Dim frm As New frmReportViewer
                frm.Text = ReportDisplay
                frm.CrystalReportViewer2.ReportSource = report
                frm.CrystalReportViewer2.DisplayGroupTree = ShowTree
                frm.Top = 0
                frm.Left = 0
                frm.Show()

                ' Zoom is applied after Show with ZoomPercentage exactly as given. There is no
                ' check for 0 here as there is in DisplayReportwithSubReport.
                frm.CrystalReportViewer2.Zoom(ZoomPercentage)
            Catch ex As Exception
                MsgBox("Report Viewer Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' No data source is set here. The report reads its tables itself through the log-on info
    ''' below.
    ''' </summary>
    Public Sub DisplayReport_WithoutSQL(ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String)

        Dim report As New ReportDocument
        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath

            ' No query runs and no empty check is made, so the viewer opens even when the report's
            ' own tables return nothing.
            report.Load(ReportPath)
            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next
        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try


            Dim frm As New frmReportViewer
            frm.Text = ReportDisplay
            ' This routine uses CrystalReportViewer1, while the SQL-bound DisplayReport and
            ' DisplayReportwithSubReport use CrystalReportViewer2.
            frm.CrystalReportViewer1.ReportSource = report
            frm.CrystalReportViewer1.DisplayGroupTree = ShowTree

            frm.Top = 0
            frm.Left = 0
            frm.Show()
            frm.CrystalReportViewer1.Zoom(ZoomPercentage)
        Catch ex As Exception
            MsgBox("Report Viewer Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try


    End Sub

    ''' <summary>
    ''' Like DisplayReport, but always sets SearchCriteria, even to an empty string.
    ''' </summary>
    Public Sub DisplayReportwithParameters(ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String, Optional ByVal Parameter As String = "")
        Dim myParameterValues As New ParameterValues
        Dim myParameterDiscreteValue As New ParameterDiscreteValue
        myParameterDiscreteValue.Value = Parameter
        Dim rs As New ADODB.Recordset
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' An empty result stops with a message before the report is loaded or SearchCriteria is
        ' set.
        If rs.EOF Then
            MsgBox("No records against your search criteria", MsgBoxStyle.Information, AppTitle)
        Else
            Dim report As New ReportDocument
            Try
                ReportPath = Replace(ReportPath, "..\", "")
                ReportPath = Application.StartupPath & "\" & ReportPath
                report.Load(ReportPath)

                myParameterValues.Add(myParameterDiscreteValue)
                ' A report without SearchCriteria fails here. It shows the file-not-found message,
                ' because Load, the parameter and the log-on share one Catch.
                report.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)

                Dim CrTables As Tables
                Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
                Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
                CrTables = report.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next

            Catch
                MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try


            Try
                ' The rows are bound after the parameter, so both the parameter and the bound rows
                ' are in place when the viewer opens.
                report.SetDataSource(rs)
            Catch
                MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try


            Try
                Dim frm As New frmReportViewer

                frm.Text = ReportDisplay
                frm.CrystalReportViewer1.ReportSource = report
                frm.CrystalReportViewer1.DisplayGroupTree = ShowTree
                ' Here Zoom is called before Show, the reverse of DisplayReport's order.
                frm.CrystalReportViewer1.Zoom(ZoomPercentage)
                frm.Top = 0
                frm.Left = 0

                frm.Show()
            Catch ex As Exception
                MsgBox("Report Viewer Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Opens a viewer whose SearchCriteria holds every Central_Product_Code the query returns. For
    ''' example, three rows with codes A, B and C give SearchCriteria three discrete values, in row
    ''' order.
    ''' </summary>
    Public Sub DisplayReportwithParametersLoop(ByVal Sql As String, ByVal ReportPath As String, ByVal ShowTree As Boolean, ByVal ZoomPercentage As Integer, ByVal ReportDisplay As String, Optional ByVal Parameter As String = "")
        Dim myParameterValues As New ParameterValues
        Dim myParameterDiscreteValue As New ParameterDiscreteValue
        Dim ParameterValue As String
        Dim rs As New ADODB.Recordset
        rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then
            MsgBox("No records against your search criteria", MsgBoxStyle.Information, AppTitle)
        Else
            Dim report As New ReportDocument
            Try
                ReportPath = Replace(ReportPath, "..\", "")
                ReportPath = Application.StartupPath & "\" & ReportPath
                ' The report is loaded only after the rows are known to exist, because an empty
                ' result stops with a message first.
                report.Load(ReportPath)

                Dim CrTables As Tables
                Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
                Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
                CrTables = report.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next

            Catch
                MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try


            ' The rows only supply Central_Product_Code values for SearchCriteria; the report gets
            ' no SetDataSource and reads its own tables. The query must return a
            ' Central_Product_Code column, and this loop leaves rs at EOF.
            While Not (rs.EOF)
                ' Each row gets its own discrete value, and every value is added to the one shared
                ' list that is applied after the loop.
                myParameterDiscreteValue = New ParameterDiscreteValue
                ' The field is read by name. A Null Central_Product_Code cannot be assigned to the
                ' String variable and raises to the caller, since the loop is outside any Try.
                ParameterValue = rs.Fields("Central_Product_Code").Value
                myParameterDiscreteValue.Value = ParameterValue
                myParameterValues.Add(myParameterDiscreteValue)
                ' MoveNext advances until EOF, and the recordset is not rewound afterwards.
                rs.MoveNext()
            End While
            ' This call is outside any Try, so a report without SearchCriteria raises to the
            ' caller.
            report.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)

            Try


                Dim frm As New frmReportViewer

                frm.Text = ReportDisplay
                ' With no SetDataSource, the viewer runs the report's own queries, using the
                ' log-on set above and the SearchCriteria list.
                frm.CrystalReportViewer1.ReportSource = report
                frm.CrystalReportViewer1.DisplayGroupTree = ShowTree
                frm.CrystalReportViewer1.Zoom(ZoomPercentage)
                frm.Top = 0
                frm.Left = 0

                frm.Show()
            Catch ex As Exception
                MsgBox("Report Viewer Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Fills the cheque report's Name, AmountText and AmountValue parameters and prints one copy,
    ''' pages 1 to 100, on the till's DefaultPrinter from TillSettings.
    ''' </summary>
    Public Sub ChequePrinting(ByVal reportPath As String, ByVal Paramater1 As String, ByVal Paramater2 As String, ByVal Paramater3 As String)
        ' Each of the three report parameters needs its own ParameterValues list, and each list
        ' holds exactly one discrete value.
        Dim myParameterValues As New ParameterValues
        Dim myParameterValues1 As New ParameterValues
        Dim myParameterValues2 As New ParameterValues
        Dim myParameterDiscreteValue As New ParameterDiscreteValue
        Dim myParameterDiscreteValue1 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue2 As New ParameterDiscreteValue


        ' Paramater1 goes to Name, Paramater2 to AmountText and Paramater3 to AmountValue. All
        ' three are passed as strings.
        myParameterDiscreteValue.Value = Paramater1
        myParameterDiscreteValue1.Value = Paramater2
        myParameterDiscreteValue2.Value = Paramater3

        myParameterValues.Add(myParameterDiscreteValue)
        myParameterValues1.Add(myParameterDiscreteValue1)
        myParameterValues2.Add(myParameterDiscreteValue2)

        Dim report As New ReportDocument

        Try
            reportPath = Replace(reportPath, "..\", "")
            reportPath = Application.StartupPath & "\" & reportPath
            ' No data source or log-on is set, so the cheque report prints from its three
            ' parameters and whatever it reads by itself.
            report.Load(reportPath)

            ' If any of the three parameter names is absent from the rpt, Item fails. Its error
            ' text is shown, and nothing prints.
            report.DataDefinition.ParameterFields.Item("Name").ApplyCurrentValues(myParameterValues)
            report.DataDefinition.ParameterFields.Item("AmountText").ApplyCurrentValues(myParameterValues1)

            report.DataDefinition.ParameterFields.Item("AmountValue").ApplyCurrentValues(myParameterValues2)

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            Dim frm As New frmReportViewer
            frm.Text = "Cheque Printing"
            frm.CrystalReportViewer1.ReportSource = report

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
        Dim PrinterName As String
        Dim rsSettings As New ADODB.Recordset
        ' The till row is picked by Appinfo(4). With no row, the method stops with a message
        ' before printing.
        rsSettings = FetchRs("sELECT DefaultPrinter From TillSettings where TillNo='" & Appinfo(4) & "'")
        If Not rsSettings.EOF Then
            ' The printer is the first column of the first matching row, and any further rows for
            ' the same TillNo are ignored.
            PrinterName = rsSettings.Fields(0).Value

        Else
            MsgBox("Plesae set the default printer for cheque printing", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        Try
            ' A printer name that cannot be set stops the sub with a message naming that printer.
            report.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)

            Exit Sub
        End Try

        Try
            ' Print errors show only the error text, and the sub returns normally.
            report.PrintToPrinter(1, True, 1, 100)
        Catch
            MsgBox(Err.Description)
        End Try

    End Sub


    ''' <summary>
    ''' Prints a card slip whose text comes from the parameters, while SQL supplies the bound rows.
    ''' The printer is the till's Cardreceipt setting, and NoOfCopies collated copies of pages 1 to
    ''' 100 are printed.
    ''' </summary>
    Public Sub PrintCardReceipt(ByVal ReportPath As String, ByVal TransactionType As String, ByVal CardType As String, ByVal ExpiryDate As String, ByVal EftNo As String, ByVal MerchantID As String, ByVal TerminalID As String, ByVal AuthCode As String, ByVal Amount As Decimal, ByVal CardSwiped As String, ByVal CardNumber As String, ByVal SQL As String, Optional ByVal IssueNo As String = "", Optional ByVal StartDate As String = "", Optional ByVal VoidTransaction As String = "", Optional ByVal NoOfCopies As Integer = 1)

        ' Thirteen parameter lists and thirteen discrete values are built, one pair for each
        ' card-slip parameter.
        Dim report As New ReportDocument
        Dim myParameterValues As New ParameterValues
        Dim myParameterValues1 As New ParameterValues
        Dim myParameterValues2 As New ParameterValues
        Dim myParameterValues3 As New ParameterValues
        Dim myParameterValues4 As New ParameterValues
        Dim myParameterValues5 As New ParameterValues
        Dim myParameterValues6 As New ParameterValues
        Dim myParameterValues7 As New ParameterValues
        Dim myParameterValues8 As New ParameterValues
        Dim myParameterValues9 As New ParameterValues
        Dim myParameterValues10 As New ParameterValues
        Dim myParameterValues11 As New ParameterValues
        Dim myParameterValues12 As New ParameterValues

        Dim myParameterDiscreteValue As New ParameterDiscreteValue
        Dim myParameterDiscreteValue1 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue2 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue3 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue4 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue5 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue6 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue7 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue8 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue9 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue10 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue11 As New ParameterDiscreteValue
        Dim myParameterDiscreteValue12 As New ParameterDiscreteValue

        ' Values 0 to 6 carry TransactionType, CardType, ExpiryDate, EftNo, MerchantID, TerminalID
        ' and AuthCode, in that order.
        myParameterDiscreteValue.Value = TransactionType
        myParameterDiscreteValue1.Value = CardType
        myParameterDiscreteValue2.Value = ExpiryDate
        myParameterDiscreteValue3.Value = EftNo
        myParameterDiscreteValue4.Value = MerchantID
        myParameterDiscreteValue5.Value = TerminalID
        myParameterDiscreteValue6.Value = AuthCode
        ' Slots are matched by number, not by line order: 7 carries Amount, 8 CardSwiped, 11
        ' StartDate and 12 VOID. Keep each Value, Add and ApplyCurrentValues on the same number.
        myParameterDiscreteValue8.Value = CardSwiped
        ' Amount is passed as a Decimal, not as text.
        myParameterDiscreteValue7.Value = Amount
        ' Slot 9 carries CardNumber and slot 10 IssueNo. IssueNo, StartDate and VoidTransaction
        ' default to empty strings, and those are still applied.
        myParameterDiscreteValue9.Value = CardNumber
        myParameterDiscreteValue10.Value = IssueNo
        myParameterDiscreteValue11.Value = StartDate
        myParameterDiscreteValue12.Value = VoidTransaction

        ' Each list gets exactly one value. The Adds for slots 8 and 7 are out of order, but each
        ' list is still paired with the value of the same number.
        myParameterValues.Add(myParameterDiscreteValue)
        myParameterValues1.Add(myParameterDiscreteValue1)
        myParameterValues2.Add(myParameterDiscreteValue2)
        myParameterValues3.Add(myParameterDiscreteValue3)
        myParameterValues4.Add(myParameterDiscreteValue4)
        myParameterValues5.Add(myParameterDiscreteValue5)
        myParameterValues6.Add(myParameterDiscreteValue6)
        myParameterValues8.Add(myParameterDiscreteValue8)
        myParameterValues9.Add(myParameterDiscreteValue9)
        myParameterValues7.Add(myParameterDiscreteValue7)
        myParameterValues10.Add(myParameterDiscreteValue10)
        myParameterValues11.Add(myParameterDiscreteValue11)
        myParameterValues12.Add(myParameterDiscreteValue12)


        Dim rs As New ADODB.Recordset
        ' The query runs before the printer lookup, so a failing SQL raises even when no card
        ' printer is set.
        rs.Open(SQL, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim rsSettings As New ADODB.Recordset
        Dim PrinterName As String
        ' The card printer comes from the Cardreceipt column of the till's TillSettings row,
        ' chosen by Appinfo(4). This is the same row ChequePrinting reads DefaultPrinter from.
        rsSettings = FetchRs("sELECT Cardreceipt From TillSettings where TillNo='" & Appinfo(4) & "'")
        If Not rsSettings.EOF Then
            PrinterName = rsSettings.Fields(0).Value
        Else
            ' With no TillSettings row, the sub returns here before the report is loaded, after
            ' the SQL above has already run.
            MsgBox("Plesae set the default printer for cheque printing", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If


        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath

            report.Load(ReportPath)

            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                End With
                ' Log-on is applied before the parameters, so a log-on failure also skips every
                ' parameter and ends in the Catch below.
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next
            ' Each named parameter must exist in the card report. The first missing one skips all
            ' the parameters after it.
            report.DataDefinition.ParameterFields.Item("TransactionType").ApplyCurrentValues(myParameterValues)
            report.DataDefinition.ParameterFields.Item("CardType").ApplyCurrentValues(myParameterValues1)
            report.DataDefinition.ParameterFields.Item("ExpiryDate").ApplyCurrentValues(myParameterValues2)
            report.DataDefinition.ParameterFields.Item("EftNo").ApplyCurrentValues(myParameterValues3)
            report.DataDefinition.ParameterFields.Item("MerchantID").ApplyCurrentValues(myParameterValues4)
            report.DataDefinition.ParameterFields.Item("TerminalID").ApplyCurrentValues(myParameterValues5)
            report.DataDefinition.ParameterFields.Item("AuthCode").ApplyCurrentValues(myParameterValues6)
            report.DataDefinition.ParameterFields.Item("Amount").ApplyCurrentValues(myParameterValues7)
            report.DataDefinition.ParameterFields.Item("CardSwiped").ApplyCurrentValues(myParameterValues8)
            report.DataDefinition.ParameterFields.Item("CardNumber").ApplyCurrentValues(myParameterValues9)
            report.DataDefinition.ParameterFields.Item("IssueNo").ApplyCurrentValues(myParameterValues10)
            report.DataDefinition.ParameterFields.Item("VOID").ApplyCurrentValues(myParameterValues12)
            report.DataDefinition.ParameterFields.Item("StartDate").ApplyCurrentValues(myParameterValues11)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' The SQL rows are bound after all thirteen parameters, and both feed the same printed
            ' slip.
            report.SetDataSource(rs)
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        Try
            ' A printer name that cannot be set stops the sub before anything prints.
            report.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            ' Print errors show only the error text without a title, and the sub returns normally.
            report.PrintToPrinter(NoOfCopies, True, 1, 100)
        Catch
            MsgBox(Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Prints, shows or exports to Excel a report with up to nine sub-reports. Every table is
    ''' pointed at the Appinfo server and database.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_sqlconn_1(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal SubReportParam3 As String = "", Optional ByVal SubReportsql3 As String = "", Optional ByVal SubReportParam4 As String = "", Optional ByVal SubReportsql4 As String = "", Optional ByVal SubReportParam5 As String = "", Optional ByVal SubReportsql5 As String = "", Optional ByVal SubReportParam6 As String = "", Optional ByVal SubReportsql6 As String = "", Optional ByVal SubReportParam7 As String = "", Optional ByVal SubReportsql7 As String = "", Optional ByVal SubReportParam8 As String = "", Optional ByVal SubReportsql8 As String = "", Optional ByVal DisplayOnly As Boolean = False, Optional ByVal export As Boolean = False)

        ' This local conn_sql carries the main query and the first six sub-report queries. All of
        ' them run on it while it stays open.
        Dim conn_sql As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3) & "")
        ' The connection is opened outside any Try, so connection failures raise to the caller.
        conn_sql.Open()
        Dim Command As New SqlClient.SqlCommand(Sql, conn_sql)
        Dim Adp As New SqlClient.SqlDataAdapter
        Adp.SelectCommand = Command
        ' CommandTimeout is in seconds, so 6000 allows 100 minutes per query. The other SqlClient
        ' routines use 60000.
        Adp.SelectCommand.CommandTimeout = 6000
        ' rs takes the main rows, and rs1 to rs6 take the six SqlClient sub-report queries, one
        ' DataSet each.
        Dim rs As New DataSet
        Dim rs1 As New DataSet
        Dim rs2 As New DataSet
        Dim rs3 As New DataSet
        Dim rs4 As New DataSet
        Dim rs5 As New DataSet
        Dim rs6 As New DataSet
        Dim rs7 As New DataSet
        Dim rs8 As New DataSet
        Dim rs9 As New DataSet

        ' The main query runs outside any Try, so its failure raises before the report is loaded.
        Adp.Fill(rs, "sql1")
        Adp.Dispose()

        Dim report As New ReportDocument
        Dim subReportName As String

        Try
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            report.Load(ReportPath)

            'Lines Report
            If SubReportParam <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam)
                subReportName = rptobj.SubreportName
                Doc1 = rptobj.OpenSubreport(subReportName)

                ' Sub-report queries use the same local conn_sql. It is still open, because only
                ' the adapter was disposed after the main fill.
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 6000
                ' Each sub-report's rows land in a DataSet of their own under a distinct name,
                ' sql2 through sql7.
                Adp.Fill(rs1, "sql2")
                Doc1.SetDataSource(rs1.Tables(0))
                Adp.Dispose()
            End If

            'DisCOuntsReport

            If SubReportParam1 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam1)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql1, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 6000
                Adp.Fill(rs2, "sql3")
                Doc1.SetDataSource(rs2.Tables(0))
                Adp.Dispose()
            End If


            'PayOutReport

            If SubReportParam2 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam2)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql2, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 6000
                Adp.Fill(rs3, "sql4")
                Doc1.SetDataSource(rs3.Tables(0))
                Adp.Dispose()
            End If


            If SubReportParam3 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam3)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql3, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 6000
                Adp.Fill(rs4, "sql5")
                Doc1.SetDataSource(rs4.Tables(0))
                Adp.Dispose()
            End If

            If SubReportParam4 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam4)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql4, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 6000
                Adp.Fill(rs5, "sql6")
                Doc1.SetDataSource(rs5.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam5 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam5)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql5, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 6000
                Adp.Fill(rs6, "sql7")
                Doc1.SetDataSource(rs6.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam6 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam6)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                ' Sub-reports 6 to 8 are bound to ADODB recordsets from FetchRs rather than to
                ' SqlClient DataTables.
                Dim rsGC As ADODB.Recordset
                ' FetchRs runs SubReportsql6, and its recordset is bound directly. The local
                ' conn_sql is not used for sub-reports 6 to 8.
                rsGC = FetchRs(SubReportsql6)
                Doc1.SetDataSource(rsGC)

            End If
            If SubReportParam7 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam7)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim rsZROVoid As ADODB.Recordset
                rsZROVoid = FetchRs(SubReportsql7)
                Doc1.SetDataSource(rsZROVoid)

            End If
            If SubReportParam8 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject = report.ReportDefinition.ReportObjects.Item(SubReportParam8)
                subReportName = rptobj1.SubreportName
                Doc1 = rptobj1.OpenSubreport(subReportName)
                Dim RsVoidedDiscounts As ADODB.Recordset
                RsVoidedDiscounts = FetchRs(SubReportsql8)
                Doc1.SetDataSource(RsVoidedDiscounts)

            End If
            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            ' Log-on is applied to the main report's tables only after every requested sub-report
            ' is bound.
            CrTables = report.Database.Tables()
            For Each CrTable In CrTables
                TableLogOnInfo = CrTable.LogOnInfo
                With TableLogOnInfo.ConnectionInfo
                    .UserID = Appinfo(2)
                    .Password = Appinfo(3)
                    ' Only this routine repoints each table to the server in Appinfo(15) and the
                    ' database in Appinfo(16). The other routines change user and password only,
                    ' so they keep the server and database saved in the .rpt file.
                    .ServerName = Appinfo(15)
                    .DatabaseName = Appinfo(16)
                End With
                CrTable.ApplyLogOnInfo(TableLogOnInfo)
            Next

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        Finally
            ' Finally closes conn_sql on both paths, so the connection is already closed when
            ' printing or export starts. The main data is held in rs.
            conn_sql.Close()
        End Try


        Try
            ' The main rows are the first table of rs, the one filled as "sql1".
            report.SetDataSource(rs.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        ' Display-only shows the viewer and neither prints nor exports.
        If DisplayOnly Then
            ' Display-only uses CrystalReportViewer2 and sets neither zoom nor group tree, so the
            ' form's own settings apply.
            Dim frm As New frmReportViewer
            frm.CrystalReportViewer2.ReportSource = report
            frm.Show()
        Else

            Try
                ' A printer name that cannot be set stops the sub here, before print or export.
                report.PrintOptions.PrinterName = PrinterName
            Catch
                MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try
            Try
                Dim pd As New Printing.PrintDocument
                pd.PrinterSettings.PrinterName = PrinterName
                If ReceiptPaperSize = "" Then
                    ReceiptPaperSize = getDimensions(PrinterName)
                End If
                ' The cached ReceiptPaperSize is computed here if empty, and it is then shared
                ' with every other print routine in the session.
                report.PrintOptions.PaperSize = ReceiptPaperSize
            Catch ex As Exception
                MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End Try
            ' With export set, the report is written to Excel instead of printed. The printer name
            ' and paper size are still applied first, so a printer problem also stops the export.
            If export = False Then
                Try
                    ' Copies uncollated copies of pages 1 to 100 are printed. A failure ends the
                    ' sub before the export check below.
                    report.PrintToPrinter(Copies, False, 1, 100)
                Catch
                    MsgBox(Err.Description)
                    Exit Sub
                End Try
            End If

            ' The export branch is a separate If rather than an Else. With export True the print
            ' is skipped, and only the file is written.
            If export = True Then
                Dim oExportOptions As CrystalDecisions.Shared.ExportOptions
                Dim oDiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions
                Dim oFormatTypeOptions As New CrystalDecisions.Shared.ExcelFormatOptions

                ' The folder is created on the first export, and later exports write into the
                ' existing folder.
                If System.IO.Directory.Exists("C:\ObsatiaExport") = False Then
                    System.IO.Directory.CreateDirectory("C:\ObsatiaExport")
                End If

                ' The name is built from unpadded numbers. Day 1 of month 11 and day 11 of month 1
                ' both give "111" before the year, and two exports in the same minute get the same
                ' name.
                Dim sExportPath As String = "C:\ObsatiaExport\" & "Summaryon" & Date.Now.Day & Date.Now.Month & Date.Now.Year & Date.Now.Hour & Date.Now.Minute & ".xls"
                oDiskFileDestinationOptions.DiskFileName = sExportPath

                ' ExportOptions is taken from the report itself, so the settings below apply to
                ' this report's Export call.
                oExportOptions = report.ExportOptions

                With oExportOptions
                    .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    ' The Excel format uses default ExcelFormatOptions and is written to the disk
                    ' file named above.
                    .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.Excel
                    .DestinationOptions = oDiskFileDestinationOptions
                    .FormatOptions = oFormatTypeOptions
                End With

                Try
                    ' On success the message names the full path. On failure the full exception
                    ' text is shown, and the sub continues to the final Close.
                    report.Export()
                    MsgBox("Export Data to " & sExportPath & " successfully", MsgBoxStyle.Information, AppTitle)
                Catch ex As Exception
                    MessageBox.Show(ex.ToString())
                End Try

            End If
            ' This Close runs after print or export, and the Finally above has already closed the
            ' connection once.
            conn_sql.Close()
        End If


    End Sub

    ''' <summary>
    ''' Picks which module-level report and sub-report slots IntialiseSalesReport loads and fills.
    ''' </summary>
    Public Enum ReceiptType
        ''' <summary>
        ''' Sales selects SalesReport and SalesSubReport1 to 5, and it is the default ReportName of
        ''' IntialiseSalesReport.
        ''' </summary>
        Sales
        KitchenReceipt
        SalesReport_BeforePayment
        Refunds
        ''' <summary>
        ''' SalesSummaryorXZReadings is the only type that can open a sixth slot, from
        ''' SubReportParam5.
        ''' </summary>
        SalesSummaryorXZReadings
        EndofDay
        Voucher
    End Enum
    ''' <summary>
    ''' Loads the report chosen by ReportName into its shared document and opens its sub-reports
    ''' into the matching slots. SubReportParam goes to slot 1 through SubReportParam4 to slot 5,
    ''' and SubReportParam5 goes to slot 6 for the summary only. It then sets user and password on
    ''' the main tables. The print routines call it only while the document's FilePath is empty.
    ''' </summary>
    Public Sub IntialiseSalesReport(ByVal ReportPath As String, ByVal SubReportParam As String, ByVal SubReportParam1 As String, ByVal SubReportParam2 As String, ByVal SubReportParam3 As String, ByVal SubReportParam4 As String, Optional ByVal ReportName As ReceiptType = ReceiptType.Sales, Optional ByVal SubReportParam5 As String = "", Optional ByVal SubReportParam6 As String = "", Optional ByVal SubReportParam7 As String = "")

        Try
            ' The path rule is the same as in the print routines, so
            ' "..\crptSalesSummaryReport.rpt" becomes StartupPath\crptSalesSummaryReport.rpt.
            ReportPath = Replace(ReportPath, "..\", "")
            ReportPath = Application.StartupPath & "\" & ReportPath
            ' Exactly one shared document is loaded, picked by ReportName. Loading sets its
            ' FilePath, which the callers check so that they skip this routine on later prints.
            If ReportName = ReceiptType.Sales Then
                SalesReport.Load(ReportPath)
            ElseIf ReportName = ReceiptType.KitchenReceipt Then
                KitchenReport.Load(ReportPath)
            ElseIf ReportName = ReceiptType.SalesReport_BeforePayment Then
                SalesReportBeforePayment.Load(ReportPath)
            ElseIf ReportName = ReceiptType.Refunds Then
                RefundReport.Load(ReportPath)
            ElseIf ReportName = ReceiptType.SalesSummaryorXZReadings Then
                SalesSummaryorXZReadingsReport.Load(ReportPath)
            ElseIf ReportName = ReceiptType.EndofDay Then
                EndofDayReport.Load(ReportPath)
            ElseIf ReportName = ReceiptType.Voucher Then
                VoucherReport.Load(ReportPath)
            End If

            'Lines Report
            If SubReportParam <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj As SubreportObject
                ' Kitchen receipts have no case here. A non-empty SubReportParam with
                ' ReceiptType.KitchenReceipt leaves rptobj Nothing, the next line throws, and the
                ' Catch skips the log-on step.
                Select Case ReportName
                    Case ReceiptType.Sales
                        rptobj = SalesReport.ReportDefinition.ReportObjects.Item(SubReportParam)
                    Case ReceiptType.SalesReport_BeforePayment
                        rptobj = SalesReportBeforePayment.ReportDefinition.ReportObjects.Item(SubReportParam)
                    Case ReceiptType.Refunds
                        rptobj = RefundReport.ReportDefinition.ReportObjects.Item(SubReportParam)
                    Case ReceiptType.SalesSummaryorXZReadings
                        rptobj = SalesSummaryorXZReadingsReport.ReportDefinition.ReportObjects.Item(SubReportParam)
                    Case ReceiptType.EndofDay
                        rptobj = EndofDayReport.ReportDefinition.ReportObjects.Item(SubReportParam)
                    Case ReceiptType.Voucher
                        rptobj = VoucherReport.ReportDefinition.ReportObjects.Item(SubReportParam)
                End Select
                ' SubreportName is read from the layout object, and that name is then used to open
                ' the sub-report from the same main document.
                Dim subReportName As String = rptobj.SubreportName
                Select Case ReportName
                    Case ReceiptType.Sales
                        ' Assigning the module slot replaces the blank ReportDocument it started
                        ' with. Every later print binds its data to this object.
                        SalesSubReport1 = rptobj.OpenSubreport(subReportName)
                    Case ReceiptType.SalesReport_BeforePayment
                        SalesSubReportBeforePayment1 = rptobj.OpenSubreport(subReportName)
                    Case ReceiptType.Refunds
                        RefundSubReport1 = rptobj.OpenSubreport(subReportName)
                    Case ReceiptType.SalesSummaryorXZReadings
                        SalesSummaryorXZReadings_SubReport1 = rptobj.OpenSubreport(subReportName)
                    Case ReceiptType.EndofDay
                        EndofDay_SubReport1 = rptobj.OpenSubreport(subReportName)
                    Case ReceiptType.Voucher
                        VoucherSubReport1 = rptobj.OpenSubreport(subReportName)
                End Select

            End If

            'DisCOuntsReport

            If SubReportParam1 <> "" Then
                Dim Doc1 As New ReportDocument
                Dim rptobj1 As SubreportObject
                ' Kitchen receipts have no case for the second sub-report. A non-empty
                ' SubReportParam1 with them throws on the next line in the same way.
                Select Case ReportName
                    Case ReceiptType.Sales
                        rptobj1 = SalesReport.ReportDefinition.ReportObjects.Item(SubReportParam1)
                    Case ReceiptType.SalesReport_BeforePayment
                        rptobj1 = SalesReportBeforePayment.ReportDefinition.ReportObjects.Item(SubReportParam1)
                    Case ReceiptType.Refunds
                        rptobj1 = RefundReport.ReportDefinition.ReportObjects.Item(SubReportParam1)
                    Case ReceiptType.SalesSummaryorXZReadings
                        rptobj1 = SalesSummaryorXZReadingsReport.ReportDefinition.ReportObjects.Item(SubReportParam1)
                    Case ReceiptType.EndofDay
                        rptobj1 = EndofDayReport.ReportDefinition.ReportObjects.Item(SubReportParam1)
                    Case ReceiptType.Voucher
                        rptobj1 = VoucherReport.ReportDefinition.ReportObjects.Item(SubReportParam1)
                End Select

                Dim subReportName As String = rptobj1.SubreportName
                Select Case ReportName
                    Case ReceiptType.Sales
                        SalesSubReport2 = rptobj1.OpenSubreport(subReportName)
                    Case ReceiptType.SalesReport_BeforePayment
                        SalesSubReportBeforePayment2 = rptobj1.OpenSubreport(subReportName)
                    Case ReceiptType.Refunds
                        RefundSubReport2 = rptobj1.OpenSubreport(subReportName)
                    Case ReceiptType.SalesSummaryorXZReadings
                        SalesSummaryorXZReadings_SubReport2 = rptobj1.OpenSubreport(subReportName)
                    Case ReceiptType.EndofDay
                        EndofDay_SubReport2 = rptobj1.OpenSubreport(subReportName)
                    Case ReceiptType.Voucher
                        VoucherSubReport2 = rptobj1.OpenSubreport(subReportName)
                End Select

            End If


            'PayOutReport

            If SubReportParam2 <> "" Then

                Dim rptobj2 As SubreportObject
                ' Only sales, before-payment, summary and end-of-day reports have a third
                ' sub-report. Refunds, vouchers and kitchen receipts throw below if
                ' SubReportParam2 is set.
                Select Case ReportName
                    Case ReceiptType.Sales
                        rptobj2 = SalesReport.ReportDefinition.ReportObjects.Item(SubReportParam2)
                    Case ReceiptType.SalesReport_BeforePayment
                        rptobj2 = SalesReportBeforePayment.ReportDefinition.ReportObjects.Item(SubReportParam2)
                    Case ReceiptType.SalesSummaryorXZReadings
                        rptobj2 = SalesSummaryorXZReadingsReport.ReportDefinition.ReportObjects.Item(SubReportParam2)
                    Case ReceiptType.EndofDay
                        rptobj2 = EndofDayReport.ReportDefinition.ReportObjects.Item(SubReportParam2)
                End Select
                ' The third name goes to slot 3 for each of the four types that accept it.
                Dim subReportName As String = rptobj2.SubreportName
                Select Case ReportName
                    Case ReceiptType.Sales
                        SalesSubReport3 = rptobj2.OpenSubreport(subReportName)
                    Case ReceiptType.SalesReport_BeforePayment
                        SalesSubReportBeforePayment3 = rptobj2.OpenSubreport(subReportName)
                    Case ReceiptType.SalesSummaryorXZReadings
                        SalesSummaryorXZReadings_SubReport3 = rptobj2.OpenSubreport(subReportName)
                    Case ReceiptType.EndofDay
                        EndofDay_SubReport3 = rptobj2.OpenSubreport(subReportName)
                End Select

            End If

            If SubReportParam3 <> "" Then
                Dim Doc3 As New ReportDocument
                Dim rptobj3 As SubreportObject
                ' The fourth and fifth slots exist only for sales and summary reports. For other
                ' types the Select matches nothing, and the name is passed over without error.
                Select Case ReportName
                    Case ReceiptType.Sales
                        rptobj3 = SalesReport.ReportDefinition.ReportObjects.Item(SubReportParam3)
                        ' For sales the fourth name fills SalesSubReport4, and for the summary it
                        ' fills SalesSummaryorXZReadings_SubReport4.
                        Dim subReportName As String = rptobj3.SubreportName
                        SalesSubReport4 = rptobj3.OpenSubreport(subReportName)
                    Case ReceiptType.SalesSummaryorXZReadings
                        rptobj3 = SalesSummaryorXZReadingsReport.ReportDefinition.ReportObjects.Item(SubReportParam3)
                        Dim subReportName As String = rptobj3.SubreportName
                        SalesSummaryorXZReadings_SubReport4 = rptobj3.OpenSubreport(subReportName)
                End Select
            End If


            If SubReportParam4 <> "" Then
                Dim Doc3 As New ReportDocument
                Dim rptobj3 As SubreportObject
                Select Case ReportName
                    Case ReceiptType.Sales
                        rptobj3 = SalesReport.ReportDefinition.ReportObjects.Item(SubReportParam4)
                        Dim subReportName As String = rptobj3.SubreportName
                        SalesSubReport5 = rptobj3.OpenSubreport(subReportName)
                    Case ReceiptType.SalesSummaryorXZReadings
                        rptobj3 = SalesSummaryorXZReadingsReport.ReportDefinition.ReportObjects.Item(SubReportParam4)
                        Dim subReportName As String = rptobj3.SubreportName
                        SalesSummaryorXZReadings_SubReport5 = rptobj3.OpenSubreport(subReportName)
                End Select
            End If

            If SubReportParam5 <> "" Then
                Dim Doc4 As New ReportDocument
                Dim rptobj4 As SubreportObject

                ' A sixth sub-report is opened only for the summary report; for Sales this name is
                ' accepted and nothing is opened.
                Select Case ReportName
                    Case ReceiptType.Sales

                    Case ReceiptType.SalesSummaryorXZReadings
                        rptobj4 = SalesSummaryorXZReadingsReport.ReportDefinition.ReportObjects.Item(SubReportParam5)
                        Dim subReportName As String = rptobj4.SubreportName
                        SalesSummaryorXZReadings_SubReport6 = rptobj4.OpenSubreport(subReportName)
                End Select


            End If

            ' Only one table loop runs, the one for the type just loaded, and it sets user and
            ' password only.
            Dim CrTables As Tables
            Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
            Dim TableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo
            ' Log-on is applied to the main document only; the sub-reports get their rows through
            ' SetDataSource in the print routines.
            If ReportName = ReceiptType.Sales Then
                CrTables = SalesReport.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next
            ElseIf ReportName = ReceiptType.KitchenReceipt Then
                CrTables = KitchenReport.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next
            ElseIf ReportName = ReceiptType.Refunds Then
                CrTables = RefundReport.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next
            ElseIf ReportName = ReceiptType.SalesSummaryorXZReadings Then
                CrTables = SalesSummaryorXZReadingsReport.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next
            ElseIf ReportName = ReceiptType.EndofDay Then
                CrTables = EndofDayReport.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next
            ElseIf ReportName = ReceiptType.SalesReport_BeforePayment Then
                CrTables = SalesReportBeforePayment.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next
            ElseIf ReportName = ReceiptType.Voucher Then
                CrTables = VoucherReport.Database.Tables()
                For Each CrTable In CrTables
                    TableLogOnInfo = CrTable.LogOnInfo
                    With TableLogOnInfo.ConnectionInfo
                        .UserID = Appinfo(2)
                        .Password = Appinfo(3)
                    End With
                    CrTable.ApplyLogOnInfo(TableLogOnInfo)
                Next

            End If
        Catch ex As Exception
            ' If Load itself succeeded, FilePath is already set. A failure after that point is
            ' therefore not retried by the print routines' FilePath check.
            MsgBox("Intialise sales reporte rror" & ex.Message, MsgBoxStyle.Information, AppTitle)
            ' After the message the routine returns, and the caller carries on and prints with
            ' whatever was loaded and opened.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prints a sales receipt through the shared SalesReport, reusing the sub-report slots opened
    ''' on the first call.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_sqlconn_Sales(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal Parameter As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal SubReportParam3 As String = "", Optional ByVal SubReportsql3 As String = "", Optional ByVal SubReportParam4 As String = "", Optional ByVal SubReportsql4 As String = "")

        ' This local conn_sql carries the main query and every sub-report query of the receipt.
        ' All of them run while it stays open.
        Dim conn_sql As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3) & "")
        Dim Sqladp As New SqlClient.SqlDataAdapter
        Dim Command As SqlClient.SqlCommand
        Dim rs As New DataSet
        Dim rs1 As New DataSet
        Dim rs2 As New DataSet
        Dim rs3 As New DataSet
        Dim rs4 As New DataSet
        Dim rs5 As New DataSet
        ' Unlike the other shared-report routines, opening the connection and filling the main
        ' rows are wrapped, so database errors end in a message.
        Try
            conn_sql.Open()
            Command = New SqlClient.SqlCommand(Sql, conn_sql)
            Sqladp.SelectCommand = Command
            Sqladp.SelectCommand.CommandTimeout = 60000
            ' A connection or query error shows its message and stops the print.
            Sqladp.Fill(rs, "sql1")
            ' Only the adapter is disposed, and conn_sql stays open for the sub-report queries
            ' below.
            Sqladp.Dispose()
        Catch
            MsgBox("Database error. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            conn_sql.Close()
            Exit Sub
        End Try


        ' The shared SalesReport is loaded only while its FilePath is still empty. The ReportPath
        ' and sub-report names of the first call in the session therefore decide the layout. Later
        ' calls with another path or other names still print the file loaded first, and they fill
        ' the sub-report slots that were opened then.
        If SalesReport.FilePath = "" Then
            Call IntialiseSalesReport(ReportPath, SubReportParam, SubReportParam1, SubReportParam2, SubReportParam3, SubReportParam4)
        End If

        Try

            If Parameter <> "" Then
                Dim myParameterValues As New ParameterValues
                Dim myParameterDiscreteValue As New ParameterDiscreteValue
                myParameterDiscreteValue.Value = Parameter
                myParameterValues.Add(myParameterDiscreteValue)
                SalesReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)
            End If
            'Lines Report
            If SubReportParam <> "" Then
                ' Each sub-report query runs only when its name is non-empty. Its rows go to the
                ' slot opened at initialisation, whatever name is passed now.
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql, conn_sql)

                Sqladp.SelectCommand = Command1
                Sqladp.SelectCommand.CommandTimeout = 60000
                Sqladp.Fill(rs1, "sql2")
                ' Only the first sub-report has its own Try. A bind failure here shows the
                ' message, and the remaining sub-reports are still filled.
                Try
                    SalesSubReport1.SetDataSource(rs1.Tables(0))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                Command1.Dispose()
                Sqladp.Dispose()
            End If

            'DisCOuntsReport

            If SubReportParam1 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql1, conn_sql)
                Sqladp.SelectCommand = Command1
                Sqladp.SelectCommand.CommandTimeout = 60000
                Sqladp.Fill(rs2, "sql3")
                ' The fills and binds for slots 2 to 5 have no Try of their own. A failure there
                ' goes to the outer Catch, which shows the file-not-found text and stops the
                ' print.
                SalesSubReport2.SetDataSource(rs2.Tables(0))
                Command1.Dispose()
                Sqladp.Dispose()

            End If


            'PayOutReport

            If SubReportParam2 <> "" Then

                Dim Command2 As New SqlClient.SqlCommand(SubReportsql2, conn_sql)
                Sqladp.SelectCommand = Command2
                Sqladp.SelectCommand.CommandTimeout = 60000
                Sqladp.Fill(rs3, "sql4")
                SalesSubReport3.SetDataSource(rs3.Tables(0))
                Command2.Dispose()
                Sqladp.Dispose()
            End If

            If SubReportParam3 <> "" Then

                Dim Command3 As New SqlClient.SqlCommand(SubReportsql3, conn_sql)
                Sqladp.SelectCommand = Command3
                Sqladp.SelectCommand.CommandTimeout = 60000
                Sqladp.Fill(rs4, "sql5")
                SalesSubReport4.SetDataSource(rs4.Tables(0))
                Command3.Dispose()
                Sqladp.Dispose()
            End If


            If SubReportParam4 <> "" Then
                Dim Command4 As New SqlClient.SqlCommand(SubReportsql4, conn_sql)
                Sqladp.SelectCommand = Command4
                Sqladp.SelectCommand.CommandTimeout = 60000
                Sqladp.Fill(rs5, "sql6")
                SalesSubReport5.SetDataSource(rs5.Tables(0))
                Command4.Dispose()
                Sqladp.Dispose()
            End If

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        Finally
            ' Finally closes conn_sql on every path out of the Try, including the Exit Sub in its
            ' Catch.
            conn_sql.Close()
        End Try


        Try
            ' The main rows are bound after all the sub-reports, and rs holds one table, "sql1".
            SalesReport.SetDataSource(rs.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' Sets user, password, server and database from Appinfo(2), (3), (15) and (16) after
            ' the rows are bound.
            SalesReport.SetDatabaseLogon(Appinfo(2), Appinfo(3), Appinfo(15), Appinfo(16))
        Catch ex As Exception
            MsgBox("Database Logon error " & Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' A printer name that cannot be set stops the print before the paper size is looked
            ' up.
            SalesReport.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            Dim pd As New Printing.PrintDocument
            pd.PrinterSettings.PrinterName = PrinterName
            Dim Copies1 = 0
            If ReceiptPaperSize = "" Then
                ReceiptPaperSize = getDimensions(PrinterName)
            End If
            SalesReport.PrintOptions.PaperSize = ReceiptPaperSize
            ' One uncollated copy of pages 1 to 111111 is printed on the shared document.
            SalesReport.PrintToPrinter(1, False, 1, 111111)
        Catch ex As Exception
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        ' Every Exit Sub above returns before this point. The command is disposed and the report
        ' refreshed only after a print that got through.
        Command.Dispose()
        ' conn_sql was already closed in the Finally, and this Close repeats it on the success
        ' path only.
        conn_sql.Close()
        ' Refresh runs only after a successful print. The document stays loaded, so the next
        ' receipt skips initialisation.
        SalesReport.Refresh()
    End Sub

    ''' <summary>
    ''' Returns the RawKind of the paper named sPaperName on the installed printer named
    ''' sPrinterName. It returns 0 when the printer or paper is not found, or when no printers are
    ''' installed and the function ends without a Return.
    ''' </summary>
    Private Function GetPaperSize(ByVal sPaperName As String, ByVal sPrinterName As String) As Integer

        Try
            ' settings is pointed at the matching printer below, so that its PaperSizes lists that
            ' printer's papers.
            Dim settings As New Printing.PrinterSettings
            Dim paperSizes As New Printing.PrinterSettings
            Dim paperSize As Printing.PaperSize
            Dim printerName As String
            ' -1 marks "not found" and is turned into 0 on return. A caller therefore cannot tell
            ' a missing paper from a missing printer.
            Dim iPaperSize As Integer = -1

            If Printing.PrinterSettings.InstalledPrinters.Count > 0 Then
                For Each printerName In Printing.PrinterSettings.InstalledPrinters

                    If printerName = sPrinterName Then

                        settings.PrinterName = printerName
                        If settings.PaperSizes.Count > 0 Then

                            For Each paperSize In settings.PaperSizes
                                If paperSize.PaperName = (sPaperName) Then
                                    ' The private kind field is read by reflection and then
                                    ' overwritten by RawKind, so RawKind is the value returned.
                                    iPaperSize = paperSize.GetType().GetField("kind", _
                                    System.Reflection.BindingFlags.Instance Or _
                                   System.Reflection.BindingFlags.NonPublic).GetValue(paperSize)
                                    iPaperSize = paperSize.RawKind

                                    ' sPrinterName is ByVal, so this assignment does not reach the
                                    ' caller.
                                    sPrinterName = printerName
                                    ' Exit For leaves only the paper loop, and the printer loop
                                    ' goes on to the remaining names.
                                    Exit For
                                End If

                            Next

                        End If
                    End If

                Next
                If iPaperSize = -1 Then
                    Return 0
                Else
                    Return iPaperSize
                End If

            End If

        Catch ex As Exception
            GetPaperSize = 0
            ' The exception is rethrown, so the 0 set above never reaches a caller.
            Throw ex
        End Try


    End Function

    ''' <summary>
    ''' Prints a refund through the shared RefundReport; only the first two sub-report names are
    ''' opened at initialisation.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_sqlconn_Refunds(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal Parameter As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal SubReportParam3 As String = "", Optional ByVal SubReportsql3 As String = "", Optional ByVal SubReportParam4 As String = "", Optional ByVal SubReportsql4 As String = "")

        ' The connection and the main query run outside any Try, before initialisation, so their
        ' failures raise to the caller.
        Dim ReportConn As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3) & "")
        ReportConn.Open()
        Dim Command As New SqlClient.SqlCommand(Sql, ReportConn)
        Dim Adp As New SqlClient.SqlDataAdapter
        Adp.SelectCommand = Command
        Adp.SelectCommand.CommandTimeout = 60000
        Dim rs As New DataSet
        Dim rs1 As New DataSet
        Dim rs2 As New DataSet
        Dim rs3 As New DataSet
        Dim rs4 As New DataSet
        Dim rs5 As New DataSet

        Adp.Fill(rs, "sql1")
        Adp.Dispose()
        ReportConn.Close()

        If RefundReport.FilePath = "" Then
            ' Blank strings fill the third to fifth name positions. IntialiseSalesReport therefore
            ' never reaches the refund case that has no third slot.
            Call IntialiseSalesReport(ReportPath, SubReportParam, SubReportParam1, "", "", "", ReceiptType.Refunds)
        End If
        Try

            If Parameter <> "" Then
                Dim myParameterValues As New ParameterValues
                Dim myParameterDiscreteValue As New ParameterDiscreteValue
                myParameterDiscreteValue.Value = Parameter
                myParameterValues.Add(myParameterDiscreteValue)
                ' SearchCriteria is set only for a non-empty Parameter.
                RefundReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)
            End If
            'Lines Report
            If SubReportParam <> "" Then
                ' As in the other shared-report routines, the sub-report rows come through
                ' conn_sql and the main rows through ReportConn.
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs1, "sql2")
                ' Sub-report rows go to RefundSubReport1 and RefundSubReport2, the slots opened on
                ' the first refund print.
                RefundSubReport1.SetDataSource(rs1.Tables(0))
                Command1.Dispose()
                Adp.Dispose()
            End If

            'DisCOuntsReport

            If SubReportParam1 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql1, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs2, "sql3")
                RefundSubReport2.SetDataSource(rs2.Tables(0))
                Command1.Dispose()
                Adp.Dispose()
            End If

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' The main rows are bound after the sub-reports, and rs holds the single "sql1" table.
            RefundReport.SetDataSource(rs.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' SetDatabaseLogon sets user, password, server and database together, after the rows
            ' are bound, as in the sales routine.
            RefundReport.SetDatabaseLogon(Appinfo(2), Appinfo(3), Appinfo(15), Appinfo(16))
        Catch ex As Exception
            MsgBox("Database Logon error " & Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            RefundReport.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            Dim pd As New Printing.PrintDocument
            pd.PrinterSettings.PrinterName = PrinterName
            If ReceiptPaperSize = "" Then
                ReceiptPaperSize = getDimensions(PrinterName)
            End If
            RefundReport.PrintOptions.PaperSize = ReceiptPaperSize
            ' One uncollated copy of pages 1 to 111111 is printed with the cached paper size.
            RefundReport.PrintToPrinter(1, False, 1, 111111)
        Catch ex As Exception
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        ' Each earlier Exit Sub skips this refresh, so it runs only after a successful print.
        Command.Dispose()
        ReportConn.Close()
        RefundReport.Refresh()
    End Sub

    ''' <summary>
    ''' Prints or shows the X/Z summary through the shared summary report, with up to six
    ''' sub-reports bound.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_sqlconn_SalessummaryorxzReadings(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, ByVal Copies As Integer, ByVal SubReportParam As String, ByVal SubReportsql As String, Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal SubReportParam3 As String = "", Optional ByVal SubReportsql3 As String = "", Optional ByVal SubReportParam4 As String = "", Optional ByVal SubReportsql4 As String = "", Optional ByVal SubReportParam5 As String = "", Optional ByVal SubReportsql5 As String = "", Optional ByVal SubReportParam6 As String = "", Optional ByVal SubReportsql6 As String = "", Optional ByVal SubReportParam7 As String = "", Optional ByVal SubReportsql7 As String = "", Optional ByVal DisplayOnly As Boolean = False, Optional ByVal export As Boolean = False, Optional ByVal Parameter As String = "")

        Dim ReportConn As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3) & "")
        ReportConn.Open()
        Dim Command As New SqlClient.SqlCommand(Sql, ReportConn)
        Dim Adp As New SqlClient.SqlDataAdapter
        Adp.SelectCommand = Command
        Adp.SelectCommand.CommandTimeout = 60000
        Dim rs As New DataSet
        Dim rs1 As New DataSet
        Dim rs2 As New DataSet
        Dim rs3 As New DataSet
        Dim rs4 As New DataSet
        Dim rs5 As New DataSet
        Dim rs6 As New DataSet
        ' The main query runs outside any Try, before initialisation.
        Adp.Fill(rs, "sql1")
        Adp.Dispose()
        ' ReportConn is closed once the main rows are in rs.
        ReportConn.Close()
        ' The summary report is always initialised from crptSalesSummaryReport.rpt with fixed
        ' sub-report names, whatever ReportPath holds; ReportPath only appears in the error
        ' message. The slots map as BranchInformation to SubReport1, CategoriesSummary to 2,
        ' Takings to 3, DiscountsSummary to 4, PayOut to 5 and SalesVAT to 6. SubReportsql through
        ' SubReportsql5 must come in that order.
        If SalesSummaryorXZReadingsReport.FilePath = "" Then
            Call IntialiseSalesReport("..\crptSalesSummaryReport.rpt", "BranchInformation", "CategoriesSummary", "Takings", "DiscountsSummary", "PayOut", ReceiptType.SalesSummaryorXZReadings, "SalesVAT")
        End If
        Try

            ' Parameter fills SearchCriteria only when it is non-empty.
            If Parameter <> "" Then
                Dim myParameterValues As New ParameterValues
                Dim myParameterDiscreteValue As New ParameterDiscreteValue
                myParameterDiscreteValue.Value = Parameter
                myParameterValues.Add(myParameterDiscreteValue)
                SalesSummaryorXZReadingsReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)
            End If
            ' Here SubReportParam only switches this query on or off. The data goes into the slot
            ' opened at initialisation, not into an object looked up by this name.
            If SubReportParam <> "" Then
                ' Sub-report queries run on conn_sql, not on ReportConn opened above; only the
                ' main query uses ReportConn.
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs1, "sql2")
                SalesSummaryorXZReadings_SubReport1.SetDataSource(rs1.Tables(0))
                Adp.Dispose()
            End If

            If SubReportParam1 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql1, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs2, "sql3")
                SalesSummaryorXZReadings_SubReport2.SetDataSource(rs2.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam2 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql2, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs3, "sql4")
                SalesSummaryorXZReadings_SubReport3.SetDataSource(rs3.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam3 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql3, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs4, "sql5")
                SalesSummaryorXZReadings_SubReport4.SetDataSource(rs4.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam4 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql4, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs5, "sql6")
                SalesSummaryorXZReadings_SubReport5.SetDataSource(rs5.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam5 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql5, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs6, "sql7")
                SalesSummaryorXZReadings_SubReport6.SetDataSource(rs6.Tables(0))
                Adp.Dispose()
            End If

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' The main rows are bound after all six sub-report slots, and a bind failure stops
            ' both display and print.
            SalesSummaryorXZReadingsReport.SetDataSource(rs.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        ' Display-only shows the shared summary document in CrystalReportViewer2. It is the same
        ' object that later prints reuse.
        If DisplayOnly Then
            Dim frmview As New frmReportViewer
            frmview.CrystalReportViewer2.ReportSource = SalesSummaryorXZReadingsReport
            frmview.Show()
            ' Display-only returns here, before the printer is set.
            Exit Sub
        End If

        Try
            ' A printer name that cannot be set is the last error caught with a message; later
            ' errors raise.
            SalesSummaryorXZReadingsReport.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try


        ' From here on there is no Try. Errors from the printer settings or PrintToPrinter raise
        ' to the caller.
        Dim pd As New Printing.PrintDocument
        pd.PrinterSettings.PrinterName = PrinterName
        Dim Copies1 = 0


        ' Unlike the other print routines, this one always recomputes the size and overwrites the
        ' shared ReceiptPaperSize. Receipts printed after a summary therefore use the size found
        ' for this printer.
        ReceiptPaperSize = getDimensions(PrinterName)

        SalesSummaryorXZReadingsReport.PrintOptions.PaperSize = ReceiptPaperSize
        ' One uncollated copy of pages 1 to 111111 is printed, using the paper size just computed.
        SalesSummaryorXZReadingsReport.PrintToPrinter(1, False, 1, 111111)
        ReportConn.Close()
        ' Refresh runs only when the print returns without error, because an exception from the
        ' print leaves this routine before it.
        SalesSummaryorXZReadingsReport.Refresh()
    End Sub


    ''' <summary>
    ''' Prints or shows the end-of-day balancing slip through the shared EndofDayReport, with up to
    ''' three sub-reports bound.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_EOD(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, ByVal Copies As Integer, ByVal SubReportParam As String, ByVal SubReportsql As String, Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal SubReportParam3 As String = "", Optional ByVal SubReportsql3 As String = "", Optional ByVal SubReportParam4 As String = "", Optional ByVal SubReportsql4 As String = "", Optional ByVal SubReportParam5 As String = "", Optional ByVal SubReportsql5 As String = "", Optional ByVal SubReportParam6 As String = "", Optional ByVal SubReportsql6 As String = "", Optional ByVal SubReportParam7 As String = "", Optional ByVal SubReportsql7 As String = "", Optional ByVal DisplayOnly As Boolean = False, Optional ByVal export As Boolean = False, Optional ByVal Parameter As String = "")
        ' The paper size is cached before the connection opens, and outside any Try. Anything
        ' getDimensions raises therefore reaches the caller before any query runs.
        If ReceiptPaperSize = "" Then
            ReceiptPaperSize = getDimensions(PrinterName)
        End If
        ' This connection serves the main query only and is closed right after the fill.
        Dim ReportConn As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3) & "")
        ReportConn.Open()
        Dim Command As New SqlClient.SqlCommand(Sql, ReportConn)
        Dim Adp As New SqlClient.SqlDataAdapter
        Adp.SelectCommand = Command
        Adp.SelectCommand.CommandTimeout = 60000
        Dim rs As New DataSet
        Dim rs1 As New DataSet
        Dim rs2 As New DataSet
        Dim rs3 As New DataSet
        Dim rs4 As New DataSet
        Dim rs5 As New DataSet
        Dim rs6 As New DataSet
        ' The main query runs outside any Try, so its failure raises to the caller.
        Adp.Fill(rs, "sql1")
        Adp.Dispose()
        ReportConn.Close()
        ' The end-of-day slip is likewise initialised from a fixed file with fixed names:
        ' BranchDetails goes to EndofDay_SubReport1, PayOut to 2 and SalesVATReport to 3.
        ' SubReportsql, SubReportsql1 and SubReportsql2 must match that order. ReportPath only
        ' appears in the error message.
        If EndofDayReport.FilePath = "" Then
            Call IntialiseSalesReport("..\crptEndOfDayBalancingDenominations_Receipt.rpt", "BranchDetails", "PayOut", "SalesVATReport", "", "", ReceiptType.EndofDay)
        End If
        Try

            If Parameter <> "" Then
                Dim myParameterValues As New ParameterValues
                Dim myParameterDiscreteValue As New ParameterDiscreteValue
                myParameterDiscreteValue.Value = Parameter
                myParameterValues.Add(myParameterDiscreteValue)
                EndofDayReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)
            End If
            ' As in the summary routine, SubReportParam only decides whether SubReportsql runs,
            ' and its rows go into EndofDay_SubReport1.
            If SubReportParam <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs1, "sql2")
                EndofDay_SubReport1.SetDataSource(rs1.Tables(0))
                Adp.Dispose()
            End If

            If SubReportParam1 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql1, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs2, "sql3")
                EndofDay_SubReport2.SetDataSource(rs2.Tables(0))
                Adp.Dispose()
            End If
            If SubReportParam2 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql2, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs3, "sql4")
                EndofDay_SubReport3.SetDataSource(rs3.Tables(0))
                Adp.Dispose()
            End If

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' The main rows are bound after the three sub-report slots.
            EndofDayReport.SetDataSource(rs.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' The printer is set here and again after the display check, so a viewed slip already
            ' carries the printer name.
            EndofDayReport.PrintOptions.PrinterName = PrinterName
            ' Crystal's default paper size holds while the slip is only viewed; the print path below
            ' replaces it with ReceiptPaperSize.
            EndofDayReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.DefaultPaperSize
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        ' Display-only returns here without printing; ReportConn was already closed after the main
        ' fill.
        If DisplayOnly Then
            Dim frmview As New frmReportViewer
            frmview.CrystalReportViewer2.ReportSource = EndofDayReport
            frmview.Show()
            Exit Sub
        End If
        Try
            EndofDayReport.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' The cached ReceiptPaperSize, filled at the top of this routine if it was empty,
            ' replaces the default size set above.
            EndofDayReport.PrintOptions.PaperSize = ReceiptPaperSize
            EndofDayReport.PrintToPrinter(1, False, 1, 111111)
        Catch ex As Exception
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        ' Reached only after printing; the display-only branch and every failure return earlier.
        ReportConn.Close()
        ' Refresh runs only after a successful print, and the shared document stays loaded for the
        ' next end-of-day slip.
        EndofDayReport.Refresh()

    End Sub

    ''' <summary>
    ''' Prints a voucher through the shared VoucherReport; at initialisation SubReportParam and
    ''' SubReportParam1 open the voucher sub-report slots.
    ''' </summary>
    Public Sub PrintReporttoPrinterSubReport_sqlconn_Voucher(ByVal Sql As String, ByVal ReportPath As String, ByVal PrinterName As String, Optional ByVal Copies As Integer = 1, Optional ByVal SubReportParam As String = "", Optional ByVal SubReportsql As String = "", Optional ByVal SubReportParam1 As String = "", Optional ByVal SubReportsql1 As String = "", Optional ByVal Parameter As String = "", Optional ByVal SubReportParam2 As String = "", Optional ByVal SubReportsql2 As String = "", Optional ByVal SubReportParam3 As String = "", Optional ByVal SubReportsql3 As String = "", Optional ByVal SubReportParam4 As String = "", Optional ByVal SubReportsql4 As String = "")

        ' This connection serves the main query only and is closed right after the fill.
        Dim ReportConn As New SqlClient.SqlConnection("server=" & Appinfo(15) & ";database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3) & "")
        ReportConn.Open()
        Dim Command As New SqlClient.SqlCommand(Sql, ReportConn)
        Dim Adp As New SqlClient.SqlDataAdapter
        Adp.SelectCommand = Command
        Adp.SelectCommand.CommandTimeout = 60000
        Dim rs As New DataSet
        Dim rs1 As New DataSet
        Dim rs2 As New DataSet
        Dim rs3 As New DataSet
        Dim rs4 As New DataSet
        Dim rs5 As New DataSet

        Adp.Fill(rs, "sql1")
        Adp.Dispose()
        ReportConn.Close()

        ' Only the first call's ReportPath and sub-report names reach initialisation; later calls
        ' reuse the loaded voucher file.
        If VoucherReport.FilePath = "" Then
            Call IntialiseSalesReport(ReportPath, SubReportParam, SubReportParam1, "", "", "", ReceiptType.Voucher)
        End If
        Try

            ' SearchCriteria is set only for a non-empty Parameter.
            If Parameter <> "" Then
                Dim myParameterValues As New ParameterValues
                Dim myParameterDiscreteValue As New ParameterDiscreteValue
                myParameterDiscreteValue.Value = Parameter
                myParameterValues.Add(myParameterDiscreteValue)
                VoucherReport.DataDefinition.ParameterFields.Item("SearchCriteria").ApplyCurrentValues(myParameterValues)
            End If
            'Lines Report
            If SubReportParam <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs1, "sql2")
                ' Voucher sub-report rows from SubReportsql go to VoucherSubReport1.
                ' CheckandPrintVouchers passes BranchDetails in this position.
                VoucherSubReport1.SetDataSource(rs1.Tables(0))
                Command1.Dispose()
                Adp.Dispose()
            End If

            'DisCOuntsReport

            If SubReportParam1 <> "" Then
                Dim Command1 As New SqlClient.SqlCommand(SubReportsql1, conn_sql)
                Adp.SelectCommand = Command1
                Adp.SelectCommand.CommandTimeout = 60000
                Adp.Fill(rs2, "sql3")
                VoucherSubReport2.SetDataSource(rs2.Tables(0))
                Command1.Dispose()
                Adp.Dispose()
            End If

        Catch
            MsgBox(String.Format("Failed to find the rpt file '{0}'. Make sure the file exist in bin directory. Error: {1}", ReportPath, Err.Description), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' Each voucher call rebinds the shared VoucherReport with the rows its own Sql
            ' returned.
            VoucherReport.SetDataSource(rs.Tables(0))
        Catch
            MsgBox("Report datatsource invalid. Error: " + Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            ' Log-on details are set after the rows are bound, as in the sales and refund
            ' routines.
            VoucherReport.SetDatabaseLogon(Appinfo(2), Appinfo(3), Appinfo(15), Appinfo(16))
        Catch ex As Exception
            MsgBox("Database Logon error " & Err.Description, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try

        Try
            VoucherReport.PrintOptions.PrinterName = PrinterName
        Catch
            MsgBox("Didn't find the printer " & PrinterName, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Try
            Dim pd As New Printing.PrintDocument
            pd.PrinterSettings.PrinterName = PrinterName
            ' ReceiptPaperSize is filled here when no earlier print has cached the size.
            If ReceiptPaperSize = "" Then
                ReceiptPaperSize = getDimensions(PrinterName)
            End If
            VoucherReport.PrintOptions.PaperSize = ReceiptPaperSize
            ' One uncollated copy of pages 1 to 111111 is printed for each call.
            VoucherReport.PrintToPrinter(1, False, 1, 111111)
        Catch ex As Exception
            MsgBox("Didn't find the printer " & ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        ' The command is disposed only when every step above succeeded.
        Command.Dispose()
        ReportConn.Close()
        ' Refresh runs only after a successful print, and the document stays loaded for the next
        ' voucher.
        VoucherReport.Refresh()
    End Sub

#Region "Sales receipt and vouchers"
    ''' <summary>
    ''' Prints a sale's receipt through the shared SalesReport, with the layout and sub-reports
    ''' frmMain.IntalisesalesReportThread loads for the same settings (the first print of a session
    ''' loads them when that thread has not). An account customer's sale also goes to the A4 printer
    ''' when one is set.
    ''' </summary>
    Public Sub PrintSalesRceipt(ByVal SalesOrderID As Decimal, ByVal PrinterName As String, ByVal A4PrinterName As String)
        ' The plain receipt layout is the default, and only the wholesale branch swaps the file.
        Dim ReportPath As String = "..\crpt_ReceiptSize_ProductsReceipt.rpt"
        Dim Sub1, Sub2, Sub3 As String
        Dim DT As DataTable

        ' The settings are tested in order, so wholesale wins. For example, with PriceType
        ' "Wholesale" and DisplayCustomisedSalesReceipt "Yes", the _Ev layout with PaymentDetails
        ' and VATSummary is used.
        If PriceType = "Wholesale" Then
            ReportPath = "..\crpt_ReceiptSize_ProductsReceipt_Ev.rpt"
            Sub1 = "PaymentDetails" : Sub2 = "VATSummary" : Sub3 = ""
        ElseIf DisplayCustomisedSalesReceipt = "Yes" Then
            Sub1 = "BranchDetails" : Sub2 = "PaymentDetails" : Sub3 = ""
        ElseIf DisplayNewSalesReceipt = "Yes" Then
            Sub1 = "PaymentDetails" : Sub2 = "VATSummary" : Sub3 = ""
        Else
            ' When none of the settings match, three sub-reports are used: BranchDetails,
            ' PaymentDetails and VATSummary.
            Sub1 = "BranchDetails" : Sub2 = "PaymentDetails" : Sub3 = "VATSummary"
        End If

        ' Sub3 goes to the third sub-report position, after an empty Parameter, so SearchCriteria
        ' is not set. An empty Sub3 makes ReceiptSubReportSql return an empty string, and that
        ' query is skipped. SalesReport is loaded only once, so the first receipt of a session
        ' fixes the layout and slot order for later receipts.
        PrintReporttoPrinterSubReport_sqlconn_Sales("Select * from View_SalesOrderReceipt where Sales_OrderID=" & SalesOrderID, ReportPath, PrinterName, 1, _
            Sub1, ReceiptSubReportSql(Sub1, SalesOrderID), Sub2, ReceiptSubReportSql(Sub2, SalesOrderID), "", Sub3, ReceiptSubReportSql(Sub3, SalesOrderID))

        ' The A4 copy is considered only when an A4 printer name is given.
        If A4PrinterName <> "" Then
            ' IsNull turns an absent customer into an empty string, so a sale without Cust_Id
            ' gives "" rather than Null.
            DT = LoadDataTable("Select IsNull(Cust_Id,'') as Cust_Id from Sales_mst where Sales_OrderID=" & SalesOrderID)
            ' The A4 copy prints only for a sale with a non-empty customer id, and the row count
            ' guards a sale with no Sales_mst row.
            If DT.Rows.Count > 0 AndAlso getStringValue(DT.Rows(0)("Cust_Id"), True) <> "" Then
                ' The A4 receipt goes through the per-call PrintReporttoPrinterSubReport, which
                ' loads crptA4SalesReceipt.rpt afresh rather than using the shared SalesReport.
                PrintReporttoPrinterSubReport("Select * from View_SalesOrderReceipt where Sales_OrderID=" & SalesOrderID, "..\crptA4SalesReceipt.rpt", A4PrinterName, 1, _
                    "BranchDetails", ReceiptSubReportSql("BranchDetails", SalesOrderID), "PaymentDetails", ReceiptSubReportSql("PaymentDetails", SalesOrderID))
            End If
            ' The DataTable is disposed only inside the A4 branch, the only branch that loads it.
            DT.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The rows each receipt sub-report shows for a sale.
    ''' </summary>
    Private Function ReceiptSubReportSql(ByVal SubReport As String, ByVal SalesOrderID As Decimal) As String
        ' Matching is on the sub-report name, and the same three names serve every receipt layout.
        Select Case SubReport
            Case "BranchDetails"
                ' The branch code passes through FixQuotes before being placed in quotes. The sale
                ' id plays no part in this query.
                Return "Select * from Branch_Information where Br_Code='" & FixQuotes(gBranchCode) & "'"
            Case "PaymentDetails"
                ' The sale id is a Decimal and is placed in the query unquoted.
                Return "Select * from View_SalesPayments where Sales_OrderID=" & SalesOrderID
            Case "VATSummary"
                ' The query returns one row per VAT rate. For example, two lines at 20 and one at
                ' 0 give two rows, each with summed VatAmount and Selling_Price.
                Return "Select Vat_Percentage,sum(VatAmount) as VatAmount,sum(Selling_Price) as Total from Sales_Dtl where Sales_OrderID=" & SalesOrderID & " group by Vat_Percentage"
            Case Else
                ' Unknown or empty names give an empty query. Callers pair it with an empty
                ' sub-report name, so it is never run.
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Prints one voucher for each gift card or voucher bought in the sale.
    ''' </summary>
    Public Sub CheckandPrintVouchers(ByVal SalesOrderID As Decimal, ByVal PrinterName As String)
        Dim DT As DataTable
        Dim i As Integer

        ' Only GiftCardLog rows for this sale with TransactionType 'Buying' are printed.
        DT = LoadDataTable("Select GiftCardRef from GiftCardLog where SalesOrderID=" & SalesOrderID & " and TransactionType='Buying'")
        ' A sale with no such rows prints nothing. Each row is one call, so two cards bought print
        ' two vouchers.
        For i = 0 To DT.Rows.Count - 1
            ' The card reference is escaped with FixQuotes. The BranchDetails sub-report query is
            ' the same for every card, since it depends only on the branch code.
            PrintReporttoPrinterSubReport_sqlconn_Voucher("Select * from GiftCardMaster where GiftCardRef='" & FixQuotes(getStringValue(DT.Rows(i)("GiftCardRef"), True)) & "'", "..\crpt_ReceiptSize_Voucher.rpt", PrinterName, 1, _
                "BranchDetails", ReceiptSubReportSql("BranchDetails", SalesOrderID))
        Next
        ' The DataTable is disposed after the last voucher has been sent.
        DT.Dispose()
    End Sub
#End Region

End Module
