' Runs SQL through two data paths and pushes the results into WinForms controls. One path uses
' ADO.NET SqlClient, either with a connection string passed in or through LoadDataTable and the
' shared conn_sql. The other uses ADODB recordsets on the shared Conn. The grid fillers write data
' from grid row 1 down and add rows only between records, so the grid must already hold a header
' row and one data row, the shape FillColumnHeaders leaves. The rest formats dates, shows stored
' pop-up notes, escapes quotes and opens forms that are kept in module-level variables and reused.
Imports System.Data.SqlClient

Partial Module modTeldeNia

    ''' <summary>
    ''' Opens its own connection from the given string, fills a DataSet and returns its first table.
    ''' An open failure is shown to the user and then rethrown, so callers still see the exception.
    ''' </summary>
    Public Function LoadDataTable_otherdb(ByVal qry As String, ByVal sqlstring As String) As DataTable
        Dim conn_sql_dt As SqlConnection
        Try
            conn_sql_dt = New SqlConnection(sqlstring)
            conn_sql_dt.Open()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)
            ' The check covers the case where the constructor itself threw and no connection
            ' object exists to release.
            If conn_sql_dt IsNot Nothing Then conn_sql_dt.Dispose()
            Throw
        End Try
        Dim dt_da As New SqlDataAdapter(qry, conn_sql_dt)
        ' CommandTimeout is in seconds.
        dt_da.SelectCommand.CommandTimeout = 60000

        Dim dt_ds As New DataSet
        Dim dt As DataTable
        Try
            dt_da.Fill(dt_ds)
            dt = dt_ds.Tables(0)
        Finally
            ' Closing in Finally releases the private connection even when Fill throws; the
            ' exception still reaches the caller.
            conn_sql_dt.Close()
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Runs a statement on the shared conn_sql and discards the scalar result, so only success
    ''' matters. Any command error is swallowed and reported as False. Open_SqlConnection1 is called
    ''' outside the Try, so its failures propagate, and the shared connection is not closed here.
    ''' </summary>
    Public Function ExcuteQry_SqlConn_Scalar(ByVal qry As String) As Boolean
        Call Open_SqlConnection1()
        ExcuteQry_SqlConn_Scalar = True
        Try
            Dim cmd_sqlsrv As New SqlCommand(qry, conn_sql)
            cmd_sqlsrv.CommandTimeout = 20000
            cmd_sqlsrv.ExecuteScalar()
            cmd_sqlsrv.Dispose()
            cmd_sqlsrv = Nothing
        Catch ex As Exception
            ExcuteQry_SqlConn_Scalar = False
        End Try
    End Function

    ''' <summary>
    ''' Uses a private connection. It returns True only when the open and the command both succeed.
    ''' If the open throws, the empty outer Catch leaves the Boolean at its default of False.
    ''' </summary>
    Public Function ExcuteQry_SqlConn_Scalar_otherdb(ByVal qry As String, ByVal connstr As String) As Boolean
        Try
            Dim conn_sql_otherdb As New SqlConnection(connstr)
            conn_sql_otherdb.Open()
            ExcuteQry_SqlConn_Scalar_otherdb = True

            Try
                Dim cmd_sqlsrv As New SqlCommand(qry, conn_sql_otherdb)
                cmd_sqlsrv.CommandTimeout = 20000
                cmd_sqlsrv.ExecuteScalar()
            Catch ex As Exception
                ExcuteQry_SqlConn_Scalar_otherdb = False
            End Try
            ' Runs after a failed command too, because the inner Catch has already handled the
            ' error.
            conn_sql_otherdb.Close()
            conn_sql_otherdb = Nothing
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Appends the first column of every row to the combo box without clearing its existing items.
    ''' An empty result adds nothing.
    ''' </summary>
    Function FillCombo1(ByVal ComboBox As ComboBox, ByVal sql As String) As Boolean
        Dim dt As DataTable
        dt = LoadDataTable(sql)
        Dim I As Integer
        For I = 0 To dt.Rows.Count - 1
            ComboBox.Items.Add(dt.Rows(I).Item(0))
        Next
        dt.Dispose()
    End Function

    ''' <summary>
    ''' Adds the query's column names, not its values, and only when the query returns at least one
    ''' row.
    ''' </summary>
    Function FillFieldValues_Combo(ByVal ComboBox As ComboBox, ByVal sql As String) As Boolean
        Dim rs As New ADODB.Recordset
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            Dim I As Integer
            For I = 0 To rs.Fields.Count - 1
                ComboBox.Items.Add(rs.Fields(I).Name)
            Next
        End If
        rs.Close()
        rs = Nothing

        FillFieldValues_Combo = True
    End Function

    ''' <summary>
    ''' An empty sqlstring selects LoadDataTable; any other value is used as the connection string
    ''' for a separate database. Errors, including load failures, end in a message box instead of
    ''' propagating.
    ''' </summary>
    Sub FillGrid(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, Optional ByVal sqlstring As String = "")
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim dt As DataTable
            If sqlstring <> "" Then
                dt = LoadDataTable_otherdb(sql, sqlstring)
            Else
                dt = LoadDataTable(sql)
            End If

            If dt.Rows.Count > 0 Then
                Dim r As Integer
                Dim c As Integer
                For r = 0 To dt.Rows.Count - 1
                    For c = 0 To dt.Columns.Count - 1
                        ' Data row r goes to grid row r+1 because row 0 is the header.
                        Ctrl.Item(r + 1, c) = dt.Rows(r).Item(c)
                    Next
                    ' A row is added only between records, so grid row 1 must already exist. For 3
                    ' records on a grid with 2 rows, two rows are added and the grid ends with 4.
                    If dt.Rows.Count - 1 <> r Then
                        Ctrl.Rows.Add()
                    End If
                    ' Column 1 is overwritten with a 1-based serial number, so whatever the query
                    ' put in that column is lost.
                    Ctrl.Item(r + 1, 1) = r + 1
                Next
            End If
            dt.Dispose()
            Cursor.Current = Cursors.Default
        Catch
            MsgBox("Error in filling the Grid " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Only the field names of the query are used; its rows are ignored. The grid is reset to one
    ''' header row plus one data row, which is the starting shape the fill routines expect.
    ''' </summary>
    Sub FillColumnHeaders(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim rs As New ADODB.Recordset
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Ctrl.Clear()
        Ctrl.Cols.Count = 1
        Ctrl.Rows.Count = 2
        Dim I As Integer
        Dim TotalCount As Integer
        TotalCount = rs.Fields.Count
        For I = 0 To TotalCount - 1
            Ctrl.Cols(I).Caption = rs.Fields(I).Name
            ' The fixed total of 794 is split evenly. For 5 fields each width is 158.8, which
            ' converts to 159.
            Ctrl.Cols(I).Width = 794 / TotalCount
            If I <> TotalCount - 1 Then Ctrl.Cols.Add()
        Next
        ' Column 0 gets zero width, so the first field is kept in the grid but not shown.
        Ctrl.Cols(0).Width = 0
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Copies records into rows 1 and below, field J into column J, with no serial numbering. The
    ''' keyset cursor makes RecordCount available as the loop bound.
    ''' </summary>
    Sub FillGridNoIndex(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim rs As New ADODB.Recordset
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            Dim I As Integer, J As Integer
            Dim TotalCount As Integer
            TotalCount = rs.Fields.Count
            For I = 1 To rs.RecordCount
                For J = 0 To TotalCount - 1
                    Ctrl.Item(I, J) = rs.Fields(J).Value
                Next
                rs.MoveNext()
                If Not rs.EOF Then Ctrl.Rows.Add()
            Next
        End If
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Appends one extra row before filling, yet data still starts at row 1. With 3 records on a
    ''' 2-row grid, rows 1–3 hold data and an empty row 4 is left at the end.
    ''' </summary>
    Sub FillGridFirstEmptyRow(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim rs As New ADODB.Recordset
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            Dim I As Integer, J As Integer
            Dim TotalCount As Integer
            TotalCount = rs.Fields.Count
            If Not rs.EOF Then
                Ctrl.Rows.Add()
            End If
            For I = 1 To rs.RecordCount
                For J = 0 To TotalCount - 1
                    Ctrl.Item(I, J) = rs.Fields(J).Value
                Next
                rs.MoveNext()
                If Not rs.EOF Then Ctrl.Rows.Add()
            Next
            ' Every non-fixed row, including the trailing empty one, gets its own grid index in
            ' column 1.
            For I = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                Ctrl.Item(I, 1) = I
            Next
        End If

        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Writes records into rows RowStart through RowStart+RecordCount-1. Rows are added only
    ''' between records, so RowStart must already exist. For RowStart 3 and 2 records, rows 3 and 4
    ''' are written and one row is added.
    ''' </summary>
    Sub FillGridFromRow(ByVal sql As String, ByVal RowStart As Long, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim rs As New ADODB.Recordset
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            Dim I As Integer, J As Integer
            Dim TotalCount As Integer
            TotalCount = rs.Fields.Count
            Dim RowStartIndex As Integer
            Dim RowEndIndex As Integer
            RowStartIndex = RowStart
            RowEndIndex = RowStart + rs.RecordCount - 1
            For I = RowStartIndex To RowEndIndex
                For J = 0 To TotalCount - 1
                    Ctrl.Item(I, J) = rs.Fields(J).Value
                Next
                rs.MoveNext()
                If Not rs.EOF Then Ctrl.Rows.Add()
            Next
            ' Renumbers column 1 across the whole grid, not just the newly filled rows.
            For I = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                Ctrl.Item(I, 1) = I
            Next
        End If
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' A non-empty dbstring only selects the other-database path; the connection string actually
    ''' used is HODBSETTINGS. Errors are shown in a message box, not thrown.
    ''' </summary>
    Sub FillGridAddFromRow(ByVal sql As String, ByVal RowStart As Long, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal AlreadyExists As Boolean, Optional ByVal dbstring As String = "")
        Dim dt As DataTable
        Try

            If dbstring <> "" Then
                dt = LoadDataTable_otherdb(sql, HODBSETTINGS)
            Else
                dt = LoadDataTable(sql)
            End If

            If dt.Rows.Count > 0 Then
                Dim r As Integer, c As Integer, totcols As Integer
                Dim rws As Long = dt.Rows.Count

                totcols = dt.Columns.Count
                Dim RowStartIndex As Integer, RowEndIndex As Integer
                ' When AlreadyExists is False, one row per result row is appended before writing.
                ' When it is True, rows RowStart onward must already exist.
                If Not AlreadyExists Then
                    RowStartIndex = RowStart
                    RowEndIndex = RowStart + rws - 1
                    For r = RowStartIndex To RowEndIndex
                        Ctrl.Rows.Add()
                    Next
                End If
                Dim newr As Integer
                newr = RowStart
                For r = 0 To rws - 1
                    For c = 0 To totcols - 1
                        ' For RowStart 5 and 3 result rows, data goes to rows 5, 6 and 7, and
                        ' column 1 is then set to 5, 6 and 7.
                        Ctrl.Item(r + newr, c) = dt.Rows(r).Item(c)
                    Next
                    Ctrl.Item(r + newr, 1) = r + newr
                Next
            End If
            dt.Dispose()


        Catch ex As Exception
            ' dt is still Nothing when the load itself threw.
            If dt IsNot Nothing Then dt.Dispose()
            MsgBox("Error filling data into grid. Error: " & ex.Message.ToString)


        End Try
    End Sub

    ''' <summary>
    ''' For each row below the header, joins every cell with a leading "¬" and stores the result in
    ''' column Index. That includes the current content of column Index itself. With cells A, B and
    ''' an empty target column, the result is "¬A¬B¬".
    ''' </summary>
    Sub FillLastCoulumn(ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Index As Integer)
        Dim J As Integer, I As Integer
        Dim str As String
        For J = 1 To Ctrl.Rows.Count - 1
            For I = 0 To Ctrl.Cols.Count - 1
                str = str & "¬" & Ctrl.Item(J, I)
            Next
            Ctrl.Item(J, Index) = str
            ' Resetting between rows keeps each row's string separate; the first row starts from
            ' Nothing, which concatenates as empty.
            str = ""
        Next
    End Sub

    ''' <summary>
    ''' Joins the first column of every row with "|". When the query returns no rows, it returns a
    ''' single space instead of an empty string.
    ''' </summary>
    Function FetchColumnValue(ByVal sql As String, Optional ByVal AddEmptyValue As Boolean = True) As String
        Dim rs As New ADODB.Recordset
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Dim idlist As String
        If Not rs.EOF Then
            If AddEmptyValue = True Then idlist = "|"
            While Not rs.EOF
                ' With AddEmptyValue False, idlist is still Nothing here, which compares equal to
                ' "", so the first value takes this branch.
                If idlist = "" Then
                    idlist = "|" & rs.Fields(0).Value
                Else
                    ' Output shape, with values 5 and 7: AddEmptyValue True gives "||5|7", False
                    ' gives "|5|7".
                    idlist = idlist & "|" & rs.Fields(0).Value
                End If
                rs.MoveNext()
            End While
            FetchColumnValue = idlist
        End If
        ' A result with no rows leaves the function value empty, and it is replaced with one
        ' space.
        If Len(FetchColumnValue) = 0 Then FetchColumnValue = " "
        rs.Close()
        rs = Nothing
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, or 0 when the query yields no rows.
    ''' </summary>
    Function FetchID(ByVal str As String) As Long
        Dim rs As New ADODB.Recordset
        rs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            FetchID = rs.Fields(0).Value
        Else
            FetchID = 0
        End If
        rs.Close()
        rs = Nothing
    End Function

    Function FormatDate(ByVal dt As Date) As String
        Dim dtarray
        dtarray = Split(dt, "/")
        ' Gives a two-digit day, the full month name from the current culture and a four-digit
        ' year.
        FormatDate = dt.ToString("dd MMMM yyyy")
    End Function

    Function FormatDateAlongTime(ByVal dt As Date) As String
        Dim dtarray
        dtarray = Split(dt, "/")
        ' vbShortTime adds the time as 24-hour hours and minutes.
        FormatDateAlongTime = dt.ToString("dd MMMM yyyy") & " " & FormatDateTime(dt, vbShortTime)
    End Function

    Public Function FormatDateAlongTime_seconds(ByVal dt As Date) As String
        Dim dtarray
        dtarray = Split(dt, "/")
        ' vbLongTime adds the time including seconds, in the system's long time format.
        FormatDateAlongTime_seconds = dt.ToString("dd MMMM yyyy") & " " & FormatDateTime(dt, vbLongTime)
    End Function

    ''' <summary>
    ''' Only the first matching row is checked. A message appears only when its PopUpNotes value is
    ''' neither DBNull nor blank after trimming.
    ''' </summary>
    Sub CheckPopUpNotesForCustomer(ByVal TableName As String, ByVal ID As Long, ByVal ColName As String)
        Dim rs As New ADODB.Recordset
        rs = Conn.Execute("Select PopUpNotes from " & TableName & " Where " & ColName & "='" & ID & "'")
        If Not rs.EOF Then
            If Not rs.Fields(0).Value Is DBNull.Value Then
                If Trim(rs.Fields(0).Value) <> "" Then
                    MsgBox("Message For Selected Customer" & vbCrLf & rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
                End If
            End If
        End If
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Same test as above, but the key is passed as a command parameter through OpenPopUpNotes.
    ''' </summary>
    Sub CheckPopUpNotesForCustomerAcNo(ByVal TableName As String, ByVal ID As String, ByVal ColName As String)
        Dim rs As New ADODB.Recordset
        rs = OpenPopUpNotes(TableName, ColName, ID)
        If Not rs.EOF Then
            If Not rs.Fields(0).Value Is DBNull.Value Then
                If Trim(rs.Fields(0).Value) <> "" Then
                    MsgBox("Message For Selected Customer" & vbCrLf & rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
                End If
            End If
        End If
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Type is inserted into the message heading, so one routine serves any kind of record.
    ''' </summary>
    Sub CheckPopUpNotes(ByVal TableName As String, ByVal code As String, ByVal ColName As String, ByVal Type As String)
        Dim rs As New ADODB.Recordset
        rs = OpenPopUpNotes(TableName, ColName, code)
        If Not rs.EOF Then
            If Not rs.Fields(0).Value Is DBNull.Value Then
                If Trim(rs.Fields(0).Value) <> "" Then
                    MsgBox("Message For Selected " & Type & vbCrLf & rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
                End If
            End If
        End If
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' The table and column names are joined into the text, while the value is bound to the ?
    ''' placeholder. A Nothing value becomes "". The caller owns and closes the returned recordset.
    ''' </summary>
    Private Function OpenPopUpNotes(ByVal TableName As String, ByVal ColName As String, ByVal value As String) As ADODB.Recordset
        Dim textValue As String = If(value, "")
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandText = "Select PopUpNotes from " & TableName & " Where " & ColName & "=?"
        ' The declared size is at least 1, so an empty value still gets a non-zero parameter
        ' length.
        cmd.Parameters.Append(cmd.CreateParameter("value", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(textValue)), textValue))
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' Returns False when the text after the first "." has exactly NoOfDigits characters. For
    ''' "12.34" with 2 it returns False; for "12.3" or "12" it returns True.
    ''' </summary>
    Function CheckLength(ByVal TextValue As String, Optional ByVal NoOfDigits As Integer = 2) As Boolean
        CheckLength = True
        Dim index As Integer
        index = InStr(TextValue, ".", CompareMethod.Text)
        If index > 0 Then
            If Len(Mid(TextValue, index + 1, Len(TextValue))) = NoOfDigits Then
                CheckLength = False
            End If
        End If
    End Function

    Public Function FixQuotes(ByVal str As String) As String
        ' Doubling single quotes makes the text usable inside a quoted SQL literal, so "it's"
        ' becomes "it''s".
        FixQuotes = Replace(str, "'", "''")
    End Function

    Public Function FixQuotes_getstingval(ByVal str As Object) As String
        ' The object is first turned into a string by getStringValue and then escaped the same way
        ' as FixQuotes.
        str = getStringValue(str, True)
        FixQuotes_getstingval = Replace(str, "'", "''")
    End Function

    ''' <summary>
    ''' Returns the first process with the given name, passed without extension, whose Id differs
    ''' from the current process. It returns Nothing when there is no such process or the lookup
    ''' throws.
    ''' </summary>
    Public Function GetRunningInstance(ByVal processName As String) As Process
        Try
            Dim processes As Process() = Process.GetProcessesByName(processName)
            For Each runningProcess As Process In processes
                If runningProcess.Id <> Process.GetCurrentProcess().Id Then
                    Return runningProcess
                End If
            Next

            Return Nothing
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Each form is created only when its variable is Nothing and is reused after that. A name that
    ''' matches no case does nothing.
    ''' </summary>
    Function openForm(ByVal myParent As Form, ByVal FormName As String)
        Select Case FormName
            Case "TillSettings"
                If NewTillSettings Is Nothing Then
                    NewTillSettings = New frmPrinterSettings
                End If
                NewTillSettings.MdiParent = myParent
                NewTillSettings.Show()
                NewTillSettings.Left = 0
                NewTillSettings.Top = 0
                NewTillSettings.Select()
                NewTillSettings.WindowState = FormWindowState.Maximized

            Case "SecondMonitor"
                If NewSecondMonitor Is Nothing Then
                    NewSecondMonitor = New frmPrinterSettings
                End If
                NewSecondMonitor.MdiParent = myParent
                NewSecondMonitor.Show()
                NewSecondMonitor.Select()
                NewSecondMonitor.WindowState = FormWindowState.Maximized

            Case "CustomerList"
                If NewCustomerList Is Nothing Then
                    NewCustomerList = New frmCustomersList
                End If
                NewCustomerList.MdiParent = myParent
                NewCustomerList.Show()
                NewCustomerList.Left = 0
                NewCustomerList.Top = 0
                NewCustomerList.Select()
                NewCustomerList.WindowState = FormWindowState.Maximized

            ' This form and BookingScreen get no MdiParent and open in Normal state, unlike the
            ' maximized MDI children.
            Case "NewAppointment"

                If NewAppointment Is Nothing Then
                    NewAppointment = New frmNewAppointment
                End If
                NewAppointment.Show()
                NewAppointment.Left = 0
                NewAppointment.Top = 0
                NewAppointment.Select()
                NewAppointment.WindowState = FormWindowState.Normal

            Case "BookingScreen"
                If NewBookingScreen Is Nothing Then
                    NewBookingScreen = New frmAppointment_Booking
                End If
                NewBookingScreen.Show()
                NewBookingScreen.Left = 0
                NewBookingScreen.Top = 0
                NewBookingScreen.Select()
                NewBookingScreen.WindowState = FormWindowState.Normal

            Case "SalesMain"
                ' PriceType and SalesV1 are consulted only on the first creation. Later calls
                ' reuse whichever sales form class was chosen then.
                If NewSalesScreen Is Nothing Then
                    If PriceType = "Wholesale" Then
                        NewSalesScreen = New frmSales_V1_EV
                    Else
                        If SalesV1 = "Yes" Then
                            NewSalesScreen = New frmSales_V1
                        Else
                            NewSalesScreen = New frmSales
                        End If
                    End If
                End If
                NewSalesScreen.MdiParent = myParent
                NewSalesScreen.Show()
                NewSalesScreen.Left = 0
                NewSalesScreen.Top = 0
                NewSalesScreen.Select()

            Case "CashDrawer"
                If NewCashDrawer Is Nothing Then
                    NewCashDrawer = New frmCashDrawer
                End If
                NewCashDrawer.MdiParent = myParent
                NewCashDrawer.Show()
                NewCashDrawer.Left = 0
                NewCashDrawer.Top = 0
                NewCashDrawer.Select()
                NewCashDrawer.WindowState = FormWindowState.Maximized

            Case "EndOfDay"
                If NewEndOftheDay Is Nothing Then
                    NewEndOftheDay = New frmEndOfDayBalancing
                End If
                NewEndOftheDay.MdiParent = myParent
                NewEndOftheDay.Show()
                NewEndOftheDay.Left = 0
                NewEndOftheDay.Top = 0
                NewEndOftheDay.Select()
                NewEndOftheDay.WindowState = FormWindowState.Maximized
            Case "ProductCategories1"
                If NewProductCastegoriesLevel1List Is Nothing Then
                    NewProductCastegoriesLevel1List = New frmProductCategoriesList1
                End If
                NewProductCastegoriesLevel1List.MdiParent = myParent
                NewProductCastegoriesLevel1List.Show()
                NewProductCastegoriesLevel1List.Top = 0
                NewProductCastegoriesLevel1List.Select()
            Case "SubCategories"
                If NewSubCategoriesList Is Nothing Then
                    NewSubCategoriesList = New frmSubCategoriesList
                End If
                NewSubCategoriesList.MdiParent = myParent
                NewSubCategoriesList.Show()
                NewSubCategoriesList.Top = 0
                NewSubCategoriesList.Select()
                NewSubCategoriesList.WindowState = FormWindowState.Normal
        End Select
    End Function

End Module
