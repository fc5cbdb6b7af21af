' Collects module-level helpers for moving data between the database, files and WinForms controls.
' Handheld text files go into Upload_Master and Upload_Dtl through ADODB recordsets, and other CSV
' lines go into HandheldDownloadDtl. Query results are written out as CSV files or loaded into
' C1FlexGrid, CheckedListBox and ListBox controls. Translation helpers walk a form's control tree
' with an array of DataRows that carry ControlName, InEng and LangauageConversion columns, and
' replace captions. The module-level SHOWMULTILANGUAGECTRLS property controls whether message
' strings are looked up in DTMULTLANGCTRLS.
Imports ADODB
Imports C1.Win.C1FlexGrid
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Net
Imports System.ComponentModel

Partial Module modTeldeNia

    ''' <summary>
    ''' Creates one Upload_Master row and then one Upload_Dtl row per line of the file, and returns
    ''' the new master ID. For example, the line "12345,2" stores BarCode "12345" and Qty
    ''' getDecimalValue("2") under that ID.
    ''' </summary>
    Friend Function LoadDataFromHandHeld(ByVal txtFile As String) As Integer

        Dim arr() As String
        Dim relativefilename As Object = Split(txtFile, "\")
        Dim rs As Recordset = New Recordset
        Dim rs1 As Recordset = New Recordset
        ' The next ID is the current maximum plus one, so it is 1 when the table is empty because
        ' isNull turns the null maximum into 0.
        rs = FetchRs("Select isNull(max(UploadedID),0)+1 from Upload_Master")
        Dim UploadID As Decimal
        If rs.EOF = False Then
            UploadID = rs.Fields(0).Value
        End If
        rs.Close()
        ' This recordset is opened only so AddNew has a writable cursor on the table, and the
        ' master row is saved before any detail is read.
        rs = FetchRs("Select Top 1 * from Upload_Master")
        rs.AddNew()
        rs.Fields("UploadedID").Value = UploadID
        rs.Fields("FileName").Value = txtFile
        rs.Fields("FileModifiedDate").Value = Date.Now
        rs.Fields("UploadedBy").Value = gUserID
        rs.Update()
        rs.Close()
        rs1 = FetchRs("Select * from Upload_Dtl")

        Dim str As String = GetFileContents(txtFile)

        Dim RowArr As String() = Split(str, vbNewLine)
        If RowArr.Length = 0 Then Exit Function

        Dim ik As Integer
        For ik = 0 To RowArr.GetUpperBound(0)
            Try
                ' A line with no comma, such as a trailing blank line, has no arr(1), so it fails
                ' here or on the next assignments and is cancelled in the Catch.
                arr = Split(RowArr(ik), ",")
                rs1.AddNew()
                rs1.Fields("UploadMasterID").Value = UploadID
                rs1.Fields("BarCode").Value = arr(0)
                rs1.Fields("Qty").Value = getDecimalValue(arr(1))
                rs1.Update()
            Catch ex As Exception
                ' Cancelling the pending AddNew keeps a half-filled row from being sent on the
                ' next AddNew or Close, and the loop moves on to the next line.
                If rs1.EditMode <> EditModeEnum.adEditNone Then rs1.CancelUpdate()
            End Try
        Next
        rs1.Close()
        Return UploadID
    End Function

    ''' <summary>
    ''' Copies a query's rows into the grid starting at grid row 1, over a connection that is opened
    ''' and closed for this call only.
    ''' </summary>
    Public Sub FillGrid_connstr(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal connstr As String)
        Dim CN As ADODB.Connection = New ADODB.Connection
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        Try

            CN.Open(connstr)
            ' A keyset cursor is used because it lets RecordCount return the real number of rows,
            ' which sizes the outer loop.
            rs.Open(sql, CN, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                Dim ik As Integer
                Dim JK As Integer
                Dim intNumOfColumns As Integer = rs.Fields.Count
                Dim intNumOfRows As Integer = rs.RecordCount

                For ik = 1 To intNumOfRows
                    For JK = 0 To intNumOfColumns - 1
                        Ctrl.Item(ik, JK) = rs.Fields.Item(JK).Value
                    Next
                    rs.MoveNext()
                    ' Grid rows are added only while more records remain, so the grid must already
                    ' have row 1 before the call.
                    If rs.EOF = False Then Ctrl.Rows.Add()
                    ' After the row's fields are copied, column 1 is overwritten with the running
                    ' row number (1, 2, 3...).
                    Ctrl.Item(ik, 1) = ik
                Next
            End If
            rs.Close()
            CN.Close()
            CN = Nothing
        Catch ex As Exception
            MsgBox("Error in filling the Grid" & Err.Description, MsgBoxStyle.Information, AppTitle)
        Finally
            ' The Finally closes anything the Try left open after an error. A normal run has
            ' already closed both objects, so these checks then do nothing.
            If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            If CN IsNot Nothing AndAlso CN.State <> ObjectStateEnum.adStateClosed Then CN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The function has no declared return type, so callers receive the True or False result as an
    ''' Object.
    ''' </summary>
    Public Function AddtoPrintQueue(ByVal productcode As String)
        Try

            ' The product is queued with printedref 0. True is returned on success; on an error a
            ' message is shown and False is returned.
            If Not ExcuteQry_SqlConn_Scalar("Insert into ShelfEdge_ProductsList (ProductCode,printedref) values ('" & FixQuotes(productcode) & "',0)") Then
                MsgBox("Error in adding to print queue", MsgBoxStyle.Information, AppTitle)
                Return False
            End If
            MsgBox("Added to print queue", MsgBoxStyle.Information, AppTitle)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
            Return False
        End Try
    End Function
    Function IsConnectionAvailable() As Boolean
        Dim objResp As System.Net.WebResponse
        Dim objWebReq As System.Net.WebRequest
        Try
            Dim objUrl As New System.Uri("http://www.google.com/")
            objWebReq = System.Net.WebRequest.Create(objUrl)
            ' Returns True only when a response arrives. Any exception, including DNS failure or
            ' an HTTP error status raised by GetResponse, returns False.
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            objWebReq = Nothing
            Return False
        End Try
    End Function

    Function ExportToExcel(ByVal Qry As String, ByVal FilePath As String) As Boolean

    End Function

    ''' <summary>
    ''' Clears the list first, then adds column 0 of every row. Any error is swallowed and gives
    ''' False, and the list may be left empty or partly filled.
    ''' </summary>
    Function FillListCheckBox(ByVal ComboBox As CheckedListBox, ByVal sql As String) As Boolean
        Try
            ComboBox.Items.Clear()
            Dim dt As DataTable
            dt = LoadDataTable(sql)
            Dim intLoopCount As Integer

            For intLoopCount = 0 To dt.Rows.Count - 1
                ComboBox.Items.Add(dt.Rows(intLoopCount)(0))
            Next
            Return True
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Flattens a value into one CSV cell: line breaks are removed and commas become pipes, so
    ''' "a,b" followed by CR LF becomes "a|b".
    ''' </summary>
    Private Function CSVVALUE(ByVal VAL As String) As String
        CSVVALUE = Replace(VAL, vbCr, "")
        CSVVALUE = Replace(CSVVALUE, vbLf, "")
        CSVVALUE = Replace(CSVVALUE, vbCrLf, "")
        CSVVALUE = Replace(CSVVALUE, ",", "|")
    End Function

    Function getstringvaluefordate(ByVal dt As Date) As String
        ' The day and month are padded to two digits, so day 5 of month 3 gives "0503". The year
        ' follows with at least two digits, which means all four for a four-digit year.
        Return dt.Day.ToString("00") & dt.Month.ToString("00") & dt.Year.ToString("00")
    End Function
    ''' <summary>
    ''' Writes a header line of column names, then every row, to a fixed folder. Values go in as
    ''' they are, without CSVVALUE.
    ''' </summary>
    Function ExporttoCSV1(ByVal Filename As String, ByVal qry As String) As Boolean
        Dim objStreamWriter As System.IO.StreamWriter = Nothing
        Try
            ExporttoCSV1 = False
            Dim dt As DataTable = LoadDataTable(qry)
            If (Not System.IO.Directory.Exists("C:\obsatiaCSV")) Then
                System.IO.Directory.CreateDirectory("C:\obsatiaCSV")
            End If
            objStreamWriter = New System.IO.StreamWriter("C:\obsatiaCSV\" & Filename)
            Dim iColumn As Integer
            'start writing the cloumns names
            Dim IRow As Integer
            Dim strCSVStr As String
            For iColumn = 0 To dt.Columns.Count - 1

                ' strCSVStr starts as Nothing, which VB treats as equal to "", so the first column
                ' name starts the line with no leading comma.
                If strCSVStr = "" Then
                    strCSVStr = dt.Columns(iColumn).ColumnName
                Else
                    strCSVStr = strCSVStr & "," & dt.Columns(iColumn).ColumnName
                End If
            Next
            objStreamWriter.WriteLine(strCSVStr)
            strCSVStr = ""
            'write the data
            For IRow = 0 To dt.Rows.Count - 1

                For iColumn = 0 To dt.Columns.Count - 1
                    If iColumn = 0 Then
                        strCSVStr = "" & dt.Rows(IRow).Item(iColumn)
                    Else
                        strCSVStr = strCSVStr & "," & dt.Rows(IRow).Item(iColumn)
                    End If
                Next
                objStreamWriter.WriteLine(strCSVStr)
                strCSVStr = ""
            Next
            objStreamWriter.Close()
            MsgBox("Exported to csv successfully", MsgBoxStyle.Information, AppTitle)

            ExporttoCSV1 = True

        Catch ex As Exception
            ExporttoCSV1 = False
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        Finally
            ' The writer is disposed even when an exception stops the export partway.
            If objStreamWriter IsNot Nothing Then objStreamWriter.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Exports the query result to the fixed folder. The options add a criteria line, a header,
    ''' column exclusion and silent mode. Returns False and shows the error message if anything
    ''' fails.
    ''' </summary>
    Function ExporttoCSV(ByVal Filename As String, ByVal qry As String, Optional ByVal showheader As Boolean = False, Optional ByVal DoNotShowConfirmation As Boolean = False, Optional ByVal ExcludeColumns As String = "", Optional ByVal searchCriteria As String = "", Optional ByVal Values() As Object = Nothing) As Boolean
        Try

            ExporttoCSV = False
            ' Values given are bound in order as @p0, @p1, ... (ParamTable).
            Dim dt As DataTable
            If Values Is Nothing Then dt = LoadDataTable(qry) Else dt = ParamTable(qry, Values)

            If (Not System.IO.Directory.Exists("C:\obsatiaCSV")) Then
                System.IO.Directory.CreateDirectory("C:\obsatiaCSV")
            End If

            Dim objStreamWriter As New System.IO.StreamWriter("C:\obsatiaCSV\" & Filename)

            ' When given, the search criteria line is written first, above any header.
            If searchCriteria <> "" Then
                objStreamWriter.WriteLine(searchCriteria)
            End If

            Dim iColumn As Integer
            'start writing the cloumns names
            Dim IRow As Integer
            Dim strCSVStr As String
            'HEADER
            If showheader = True Then
                For iColumn = 0 To dt.Columns.Count - 1
                    ' The exclusion test is a case-insensitive substring match. With
                    ' ExcludeColumns "Code", both "Code" and "ProductCode" are dropped from the
                    ' header and the data.
                    If InStr(ExcludeColumns, dt.Columns(iColumn).ColumnName, CompareMethod.Text) = 0 Then
                        If strCSVStr = "" Then
                            strCSVStr = dt.Columns(iColumn).ColumnName
                        Else
                            strCSVStr = strCSVStr & "," & dt.Columns(iColumn).ColumnName
                        End If
                    End If
                Next
                objStreamWriter.WriteLine(strCSVStr)
                strCSVStr = ""
            End If
            'write the data
            For IRow = 0 To dt.Rows.Count - 1
                ' A flag is used instead of testing iColumn = 0, because column 0 may be excluded
                ' and the first written value then comes from a later column.
                Dim isFirstValue As Boolean = True

                For iColumn = 0 To dt.Columns.Count - 1
                    If InStr(ExcludeColumns, dt.Columns(iColumn).ColumnName, CompareMethod.Text) = 0 Then
                        If isFirstValue Then
                            isFirstValue = False
                            ' Each value goes through getStringValue and then CSVVALUE, so
                            ' embedded commas and line breaks cannot split the cell.
                            strCSVStr = CSVVALUE(getStringValue(dt.Rows(IRow).Item(iColumn), True))
                        Else
                            strCSVStr = strCSVStr & "," & CSVVALUE(getStringValue(dt.Rows(IRow).Item(iColumn), True))
                        End If
                    End If
                Next
                objStreamWriter.WriteLine(strCSVStr)
                strCSVStr = ""
            Next
            objStreamWriter.Close()
            objStreamWriter.Dispose()
            objStreamWriter = Nothing
            If DoNotShowConfirmation = False Then

                MsgBox("Exported to C:\obsatiaCSV\" & Filename, MsgBoxStyle.Information, AppTitle)
            End If
            ExporttoCSV = True

        Catch ex As Exception
            ExporttoCSV = False
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function
    Sub CallBatchFile(ByVal batchfilename As String)
        ' Starts the file with a hidden window and returns at once without waiting for it to
        ' finish.
        Dim mydel As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo(batchfilename)
        mydel.WindowStyle = ProcessWindowStyle.Hidden
        Dim res As System.Diagnostics.Process = Process.Start(mydel)
    End Sub

    ''' <summary>
    ''' Reads the whole file, splits it into lines and stores each non-blank line as raw TxData
    ''' under the given DownloadMstID.
    ''' </summary>
    Sub ReadCSVData(ByVal FileName As String, ByVal DownloadID As Integer)
        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(FileName)
        Dim str As String
        str = sr.ReadToEnd

        Dim RowArr As String() = Split(str, vbNewLine)
        Dim i As Integer
        Dim startindex As Int16 = 0
        ' The module-level readfromsecondrow flag skips the first line, for files that start with
        ' a header.
        If readfromsecondrow = True Then startindex = 1
        For i = startindex To UBound(RowArr)
            ' Lines that are empty after getStringValue and Trim are skipped, including the empty
            ' string that follows a final line break.
            If Len(Trim(getStringValue(RowArr(i), True))) > 0 Then
                ExcuteQry_SqlConn_Scalar("Insert into HandheldDownloadDtl (DownloadMstID,TxData) values (" & DownloadID & ",'" & FixQuotes(RowArr(i)) & "')")
            End If
        Next
        sr.Close()
    End Sub


    ''' <summary>
    ''' Builds the whole CSV text in memory with no header and writes it to FilepathName. The
    ''' C:\obsatia folder is created whether or not the path points there.
    ''' </summary>
    Public Function ExportCSVFile(ByVal qry As String, ByVal FilepathName As String) As Boolean
        Try
            ExportCSVFile = False
            Dim i As Integer
            Dim j As Integer
            Dim CsvDataStr As String = String.Empty
            Dim lastRecord As String = String.Empty
            If (Not System.IO.Directory.Exists("C:\obsatia")) Then
                System.IO.Directory.CreateDirectory("C:\obsatia")
            End If
            Dim dt As DataTable = LoadDataTable(qry)
            If dt.Rows.Count > 0 Then
                For j = 0 To dt.Rows.Count - 1
                    For i = 0 To dt.Columns.Count - 1
                        If i = 0 Then
                            ' Commas inside values become spaces so that columns stay aligned. The
                            ' "" & prefix turns a null field into an empty string.
                            CsvDataStr = Replace("" & dt.Rows(j)(i), ",", " ")
                        Else
                            ' Decimal columns after the first are written with two decimals, so
                            ' 3.5 becomes "3.50". Column 0 is never formatted this way.
                            If dt.Columns(i).DataType Is System.Type.GetType("System.Decimal") Then
                                CsvDataStr = CsvDataStr & "," & Format(dt.Rows(j)(i), "0.00")
                            Else

                                CsvDataStr = CsvDataStr & "," & Replace("" & dt.Rows(j)(i), ",", " ")
                            End If

                        End If

                    Next

                    ' Records are joined with CR LF. A final CR LF is appended afterwards, so an
                    ' empty result still writes a file that holds just one line break.
                    If lastRecord.ToString.Length > 0 Then
                        lastRecord = lastRecord & vbCrLf & CsvDataStr
                    Else
                        lastRecord = CsvDataStr
                    End If

                    CsvDataStr = ""
                Next

            End If


            'insert last enter at end of the file
            lastRecord = lastRecord & vbCrLf
            Dim fs As System.IO.StreamWriter
            fs = New System.IO.StreamWriter(FilepathName)
            fs.Write(lastRecord)
            fs.Close()
            ExportCSVFile = True
            MsgBox("Exported CSV File successfully", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try

    End Function
    Sub DisplayCtrl(ByVal ctrl As System.Windows.Forms.Control, ByVal visibility As Boolean)
        ctrl.Visible = visibility
    End Sub

    ''' <summary>
    ''' Keeps one blank row at the end of the grid. A row is added only when the last row has a
    ''' value in the checked column.
    ''' </summary>
    Sub CheckandAddGridRow(ByVal grd As C1FlexGrid, ByVal checkingcolnum As Integer, Optional ByVal addindex As Boolean = False)
        If getStringValue(grd.Item(grd.Rows.Count - 1, checkingcolnum), True) <> "" Then
            grd.Rows.Add()
        End If
        ' When asked, column 1 of every data row is renumbered from 1, so numbering stays right
        ' after rows are added or removed.
        If addindex = True Then
            Dim rwno As Integer
            For rwno = 1 To grd.Rows.Count - 1
                grd.Item(rwno, 1) = rwno
            Next
        End If
    End Sub

    ''' <summary>
    ''' AddMultiLang_ConvertMsg translates only when this property equals "Yes".
    ''' </summary>
    Public Property SHOWMULTILANGUAGECTRLS As String
    Public Property SHOWMULTILANGUAGECTRLS_LANG As String
    ''' <summary>
    ''' For each translation row, scans the form's top-level controls. Panels, group boxes and grids
    ''' are handed to their own helpers, and buttons, labels, check boxes and radio buttons whose
    ''' Name matches ControlName get the non-empty translation as their Text.
    ''' </summary>
    Public Sub AddMultiLang_Form(ByVal frm As Form, ByVal dr() As DataRow)
        Try
            Dim i As Integer
            Dim subctrl As Control
            For i = 0 To dr.GetUpperBound(0)
                For Each subctrl In frm.Controls


                    If TypeOf subctrl Is Panel Then
                        ' The whole array is passed down, so a nested container is walked once for
                        ' every row of dr. Repeated passes only write the same text again.
                        AddMultiLang_Pnl(subctrl, dr)
                    ElseIf TypeOf subctrl Is GroupBox Then
                        AddMultiLang_Grp(subctrl, dr)
                    ElseIf TypeOf subctrl Is C1FlexGrid Then
                        AddMultiLang_grd(subctrl, dr)
                    ElseIf (((TypeOf subctrl Is Button) Or ((TypeOf subctrl Is Label)) Or (TypeOf subctrl Is CheckBox) Or (TypeOf subctrl Is RadioButton)) And (subctrl.Name = dr(i)("ControlName") And getStringValue(dr(i)("LangauageConversion"), True) <> "")) Then
                        subctrl.Text = getStringValue(dr(i)("LangauageConversion"), True)
                    End If
                Next
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Does the same walk as AddMultiLang_Form over a panel's children, recursing into nested
    ''' panels, group boxes and grids.
    ''' </summary>
    Public Sub AddMultiLang_Pnl(ByVal pnl As Panel, ByVal dr() As DataRow)
        Try
            Dim subctrl As Control
            Dim i As Integer
            For i = 0 To dr.GetUpperBound(0)
                For Each subctrl In pnl.Controls

                    If TypeOf subctrl Is Panel Then
                        AddMultiLang_Pnl(subctrl, dr)
                    ElseIf TypeOf subctrl Is GroupBox Then
                        AddMultiLang_Grp(subctrl, dr)
                    ElseIf TypeOf subctrl Is C1FlexGrid Then
                        AddMultiLang_grd(subctrl, dr)
                    ElseIf (((TypeOf subctrl Is Button) Or ((TypeOf subctrl Is Label)) Or (TypeOf subctrl Is CheckBox) Or (TypeOf subctrl Is RadioButton)) And (subctrl.Name = dr(i)("ControlName") And getStringValue(dr(i)("LangauageConversion"), True) <> "")) Then
                        subctrl.Text = getStringValue(dr(i)("LangauageConversion"), True)
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does the same walk over a group box's children. Errors stop only this group box's walk, and
    ''' its caller carries on.
    ''' </summary>
    Public Sub AddMultiLang_Grp(ByVal grp As GroupBox, ByVal dr() As DataRow)
        Try
            Dim subctrl As Control
            Dim i As Integer
            For i = 0 To dr.GetUpperBound(0)
                For Each subctrl In grp.Controls

                    If TypeOf subctrl Is Panel Then
                        AddMultiLang_Pnl(subctrl, dr)
                    ElseIf TypeOf subctrl Is GroupBox Then
                        AddMultiLang_Grp(subctrl, dr)
                    ElseIf TypeOf subctrl Is C1FlexGrid Then
                        AddMultiLang_grd(subctrl, dr)
                    ElseIf (((TypeOf subctrl Is Button) Or ((TypeOf subctrl Is Label)) Or (TypeOf subctrl Is CheckBox) Or (TypeOf subctrl Is RadioButton)) And (subctrl.Name = dr(i)("ControlName") And getStringValue(dr(i)("LangauageConversion"), True) <> "")) Then
                        subctrl.Text = getStringValue(dr(i)("LangauageConversion"), True)
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only rows whose ControlName equals the grid's name apply, and within those a column is
    ''' renamed when its caption equals InEng. There is no Try here, so an exception goes to the
    ''' calling helper's Catch.
    ''' </summary>
    Public Sub AddMultiLang_grd(ByVal grd As C1FlexGrid, ByVal dr() As DataRow)

        Dim col As C1.Win.C1FlexGrid.Column
        Dim i As Integer
        For i = 0 To dr.GetUpperBound(0)
            If dr(i)("ControlName") = grd.Name Then
                For Each col In grd.Cols
                    If col.Caption = dr(i)("InEng") And getStringValue(dr(i)("LangauageConversion"), True) <> "" Then
                        col.Caption = getStringValue(dr(i)("LangauageConversion"), True)
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds items without clearing the list first. Each item is built from column 1 and from column
    ''' 0, or from column 1 again when column 0 is blank, so the row ("", "Apple") gives "Apple"
    ''' twice.
    ''' </summary>
    Public Sub FillList1_ItemData(ByVal cmb As ListBox, ByVal Qry As String)
        Try
            Dim dt As DataTable
            dt = LoadDataTable(Qry)
            Dim Row As DataRow
            Dim i As Integer = 0
            For Each Row In dt.Rows
                cmb.Items.Add(New DataDescription(Row(1), IIf(getStringValue(Row.Item(0), True) = "", Row(1), Row(0))))
            Next
            dt.Dispose()

        Catch ex As Exception
            MsgBox("Error in filling values," & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    Public Property HASINVOICEEMAIL As String

    ''' <summary>
    ''' Returns the translation of a message string, or the input unchanged when translation is off
    ''' or no row matches.
    ''' </summary>
    Public Function AddMultiLang_ConvertMsg(ByVal InputStr As String) As String
        Dim FinalStr As String = InputStr
        If SHOWMULTILANGUAGECTRLS = "Yes" Then
            ' The input goes through FixQuotes before it is placed in the filter. Only rows with
            ' ScreenName 'MsgBox' and a non-empty translation are considered, and the first match
            ' wins.
            Dim dr() As DataRow = DTMULTLANGCTRLS.Select("ScreenName='MsgBox' and isnull(LangauageConversion,'')<>'' and  InEng='" & FixQuotes(InputStr) & "'")
            If dr.Length > 0 Then
                FinalStr = dr(0)("LangauageConversion")
            End If
            Return FinalStr
        Else
            Return InputStr
        End If
    End Function

End Module
