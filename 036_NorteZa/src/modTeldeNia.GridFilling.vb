' Fills C1FlexGrid controls from SQL queries run on the shared Conn connection, through ADODB
' recordsets or LoadDataTable, writing each field into the grid column at the same position. Row 0
' is treated as the header row, so data starts at row 1 (or a given start row), and the grid grows
' by one row per extra record as data is written. Several fillers then overwrite column 1 with the
' row number. The module also builds pipe-separated lists from a query's first column, fetches a
' single ID, formats dates, checks decimal digits, escapes quotes, and shows pop-up notes stored
' against a record.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Data.SqlClient
Imports System.Math
Partial Module modTeldeNia
#Region " Helper Functions "


    ''' <summary>
    ''' Rebuilds the grid's columns from the recordset's fields (caption from the field name,
    ''' Boolean type for adBoolean, two-decimal format for adDouble), then loads every record and
    ''' numbers column 1.
    ''' </summary>
    Public Sub FillGrid_ColumnHeaders(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, Optional ByVal Values() As Object = Nothing)

        Dim Rs As ADODB.Recordset
        Dim i, j, k As Integer
        Dim FldsCount As Integer

        Try
            Rs = New ADODB.Recordset

            If Values Is Nothing Then
                Rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                ' Values given are the command's parameters, bound in order as @p0, @p1, ...
                Rs.Open(ParamCommand(sql, Values), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            End If

            Ctrl.Clear()
            ' Starts from a single column and a header row plus one data row, so the first record
            ' has a row to land in and Cols.Add grows the column count to match the fields.
            Ctrl.Cols.Count = 1
            Ctrl.Rows.Count = 2
            FldsCount = Rs.Fields.Count

            For j = 0 To FldsCount - 1
                Ctrl.Cols(j).Caption = Rs.Fields(j).Name

                Select Case Rs.Fields(j).Type
                    Case ADODB.DataTypeEnum.adBoolean
                        Ctrl.Cols(j).DataType = GetType(Boolean)
                    Case ADODB.DataTypeEnum.adDouble
                        Ctrl.Cols(j).Format = "0.00"
                End Select

                If j = 1 Then
                    Ctrl.Cols(j).Width = 50
                End If

                ' Columns from index 2 share 735 pixels when there are fewer than 7 of them. For
                ' example, 5 fields leave 3 such columns at CInt(735/3) = 245 each. Exactly 7 such
                ' columns match neither this rule nor the next, so they keep their default width.
                If (j > 1) And (FldsCount - 2 < 7) Then
                    Ctrl.Cols(j).Width = CInt(735 / (FldsCount - 2))
                End If

                If (j > 1) And (FldsCount - 2 > 7) Then
                    Ctrl.Cols(j).Width = 120
                End If

                ' A column is added after every field except the last, so the grid ends with
                ' exactly FldsCount columns.
                If j <> FldsCount - 1 Then
                    Ctrl.Cols.Add()
                End If
            Next j

            ' Column 0 holds the first field and is hidden by giving it zero width.
            Ctrl.Cols(0).Width = 0

            If Not Rs.EOF Then

                FldsCount = Rs.Fields.Count

                ' A row is appended only while more records remain, so the last record fills the
                ' last row and no blank row is left behind.
                For j = 1 To Rs.RecordCount
                    For k = 0 To FldsCount - 1
                        Ctrl(j, k) = Rs.Fields(k).Value
                    Next

                    Rs.MoveNext()

                    If Not Rs.EOF Then
                        Ctrl.Rows.Add()
                    End If

                Next j

                ' Column 1 is overwritten with the row number from the first non-fixed row down,
                ' replacing whatever the second field put there.
                For i = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                    Ctrl(i, 1) = i
                Next
            End If

            Rs.Close()

        Catch ex As Exception
            MsgBox("Error in Filling the Grid Values, " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub


    ''' <summary>
    ''' Numbers column 1 from 1 to the last row, assuming row 0 is the only header row.
    ''' </summary>
    Sub FillGridIndex(ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer
        For i = 1 To Ctrl.Rows.Count - 1
            Ctrl(i, 1) = i
        Next
    End Sub

    ''' <summary>
    ''' Writes rows from row 1 onward without clearing the grid or renumbering column 1, so the grid
    ''' must already have row 1. Starting from a header plus one row, three records fill rows 1 to
    ''' 3, and AddEmptyRow leaves row 4 blank.
    ''' </summary>
    Public Sub FillGridNoIndex(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, Optional ByVal AddEmptyRow As Boolean = False)

        'This function fills the grid with the values of recordset passed By String(SQL)
        'the string should have the order of fields ,1st must be ID hidden
        Dim FldsCount, i, j As Integer
        Dim dt As DataTable
        Dim row As DataRow
        Try
            ' The wait cursor is reset on both the normal and the error path.
            Cursor.Current = Cursors.WaitCursor
            dt = LoadDataTable(sql)
            If dt.Rows.Count > 0 Then
                If AddEmptyRow = True Then
                    Ctrl.Rows.Add()
                End If

                For i = 0 To dt.Rows.Count - 1
                    FldsCount = dt.Columns.Count
                    For j = 0 To FldsCount - 1
                        Ctrl(i + 1, j) = dt.Rows(i)(j)
                    Next j

                    If (dt.Rows.Count - 1) <> i Then
                        Ctrl.Rows.Add()
                    End If
                Next
            End If
            dt.Dispose()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Error in Filling the Grid Values, " & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub


    Public Sub Fill_GridIndex(ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i, j As Integer
        For i = 1 To Ctrl.Rows.Count - 1
            Ctrl(i, 1) = i
        Next
    End Sub

    ''' <summary>
    ''' Adds one row before filling, so after the records are written the grid ends with a blank
    ''' last row. Errors are not caught here and reach the caller.
    ''' </summary>
    Public Sub FillGridFirstEmptyRow(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)

        'This Sub adds Dynamic rows according to no of records
        'Specifically used for Stock Take Worksheet
        Dim Rs As ADODB.Recordset
        Dim FldsCount, i, j, k As Integer

        Rs = New ADODB.Recordset

        Rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        If Not Rs.EOF Then
            FldsCount = Rs.Fields.Count
            If Not (Rs.EOF) Then Ctrl.Rows.Add()

            For j = 1 To Rs.RecordCount
                For k = 0 To FldsCount - 1
                    Ctrl(j, k) = Rs.Fields(k).Value
                Next

                Rs.MoveNext()

                If Not Rs.EOF Then Ctrl.Rows.Add()
            Next

            For i = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                Ctrl(i, 1) = i
            Next
        End If

        Rs.Close()


    End Sub

    ''' <summary>
    ''' Writes records starting at RowStart, which must already exist, and adds a row after each
    ''' record except the last. For example, RowStart 3 with 2 records fills rows 3 and 4. Column 1
    ''' is then renumbered.
    ''' </summary>
    Public Sub FillGridFromRow(ByVal sql As String, ByVal RowStart As Long, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)

        Dim Rs As ADODB.Recordset
        Dim FldsCount, i, j, k As Integer

        Rs = New ADODB.Recordset

        Rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not Rs.EOF Then
            FldsCount = Rs.Fields.Count

            For j = CInt(RowStart) To RowStart + Rs.RecordCount - 1
                For k = 0 To FldsCount - 1
                    Ctrl(j, k) = Rs.Fields(k).Value
                Next

                Rs.MoveNext()

                If Not Rs.EOF Then
                    Ctrl.Rows.Add()
                End If
            Next

            For i = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                Ctrl(i, 1) = i
            Next
        End If
        Rs.Close()

    End Sub

    ''' <summary>
    ''' When AlreadyExists is False, RowCount rows are added up front. Otherwise the target rows
    ''' must already exist. rw starts at zero by default and walks the DataTable rows in step with
    ''' the grid index i.
    ''' </summary>
    Public Sub FillGridAddFromRow(ByVal sql As String, ByVal RowStart As Long, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal AlreadyExists As Boolean, Optional ByVal hasindex As Boolean = False)

        'this function adds the row after the existing rows
        Dim FldsCount, i, j, k As Integer
        Dim dtGrid As DataTable
        Dim RowCount As Long
        Dim rw As Integer

        Try
            dtGrid = LoadDataTable(sql)
            If dtGrid.Rows.Count > 0 Then
                RowCount = dtGrid.Rows.Count
                FldsCount = dtGrid.Columns.Count

                If AlreadyExists = False Then
                    For i = CInt(RowStart) To RowStart + RowCount - 1
                        Ctrl.Rows.Add()
                    Next
                End If

                For i = CInt(RowStart) To RowStart + RowCount - 1
                    For j = 0 To FldsCount - 1
                        Ctrl(i, j) = dtGrid.Rows(rw)(j)
                    Next
                    rw = rw + 1

                    ' Row 1 always gets its index, even when hasindex is False.
                    If i = 1 Then
                        Ctrl(i, 1) = i
                    End If

                    If hasindex = True Then
                        Ctrl(i, 1) = i
                    End If
                Next

            End If

            dtGrid.Dispose()
            dtGrid = Nothing

        Catch ex As Exception
            If Not dtGrid Is Nothing Then
                dtGrid = Nothing
            End If
            MsgBox("Error filling data into grid. Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Joins every cell of each row, each prefixed with "¬", into column Index, including that
    ''' column's previous content. For example, cells 7 and A give "¬7¬A". strF starts as Nothing,
    ''' which the &amp; operator treats as empty text.
    ''' </summary>
    Public Sub FillLastCoulumn(ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Index As Integer)
        Dim strF As String
        For i As Integer = 1 To Ctrl.Rows.Count - 1
            For j As Integer = 0 To Ctrl.Cols.Count - 1
                strF &= "¬" & Ctrl(i, j)
            Next
            Ctrl(i, Index) = strF
            strF = ""
        Next
    End Sub

    ''' <summary>
    ''' Builds a list from the first column of each row. With AddEmptyValue, rows A and B give
    ''' "||A|B". Without it, the first comparison with "" is true for Nothing, giving "|A|B". No
    ''' rows returns a single space.
    ''' </summary>
    Public Function FetchColumnValue(ByVal sql As String, Optional ByVal AddEmptyValue As Boolean = True) As String

        Dim ColumnValues As String
        Dim i As Integer
        Dim dt As DataTable

        dt = LoadDataTable(sql)

        If dt.Rows.Count > 0 Then
            If AddEmptyValue = True Then
                ColumnValues = "|"
            End If

            For i = 0 To dt.Rows.Count - 1

                If ColumnValues = "" Then
                    ColumnValues = "|" & dt.Rows(i)(0)
                Else
                    ColumnValues = ColumnValues & "|" & dt.Rows(i)(0)
                End If
            Next

            FetchColumnValue = ColumnValues
        End If
        If Len(FetchColumnValue) = 0 Then
            FetchColumnValue = " "
        End If

    End Function

    ''' <summary>
    ''' Produces a different layout from FetchColumnValue. With AddEmptyValue, rows A and B give
    ''' "||A||B|". Without it, they give "A|B|". No rows also returns a single space.
    ''' </summary>
    Public Function FetchColumnValue1(ByVal sql As String, Optional ByVal AddEmptyValue As Boolean = True) As String

        Dim ColumnValues As String
        Dim Rs As ADODB.Recordset

        Rs = New ADODB.Recordset

        If Rs.State = ADODB.ObjectStateEnum.adStateOpen Then Rs.Close()
        Rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Not Rs.EOF Then
            If AddEmptyValue = True Then
                ColumnValues = "|"
            End If

            While Not Rs.EOF
                If ColumnValues = "" Then
                    ColumnValues = Rs.Fields(0).Value
                Else
                    ColumnValues = ColumnValues & "|" & Rs.Fields(0).Value & "|"
                End If
                Rs.MoveNext()
            End While
            FetchColumnValue1 = ColumnValues
        End If
        Rs.Close()
        If Len(FetchColumnValue1) = 0 Then
            FetchColumnValue1 = " "
        End If
    End Function

    ''' <summary>
    ''' Returns the first field of the first row, converted to Long, or 0 when the query returns no
    ''' rows.
    ''' </summary>
    Public Function FetchID(ByVal str As String) As Long

        Dim Rs As New ADODB.Recordset
        Rs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Not Rs.EOF Then
            FetchID = Rs.Fields(0).Value
        Else
            FetchID = 0
        End If
        Rs.Close()
    End Function

    ''' <summary>
    ''' Returns a two-digit day, the full month name in the current culture, and a four-digit year.
    ''' </summary>
    Public Function FormatDate(ByVal dt As Date) As String
        Dim str() As Object
        str = Split(dt, "/")
        FormatDate = dt.ToString("dd MMMM yyyy")
    End Function

    ''' <summary>
    ''' Adds the short-time text from FormatDateTime after the same day, month and year layout as
    ''' FormatDate.
    ''' </summary>
    Public Function FormatDateAlongTime(ByVal dt As Date) As String
        Dim str() As Object
        Dim strTime As String

        str = Split(dt, "/")
        strTime = FormatDateTime(dt, DateFormat.ShortTime)
        FormatDateAlongTime = dt.ToString("dd MMMM yyyy") & " " & strTime
    End Function

    ''' <summary>
    ''' isNull turns a missing note into empty text. The message box appears only when the note is
    ''' non-blank after trimming.
    ''' </summary>
    Public Sub CheckPopUpNotesForCustomer(ByVal TableName As String, ByVal ID As Long, ByVal ColName As String)
        Dim Rs As ADODB.Recordset

        Rs = New ADODB.Recordset

        Rs = Conn.Execute("Select isNull(PopUpNotes,'') as PopUpNotes from " & TableName & " Where " & ColName & "='" & ID & "'")
        If Not Rs.EOF Then
            If Trim(Rs.Fields(0).Value) <> "" Then
                MsgBox("Message For Selected Customer" & Chr(13) & vbLf _
                       & Rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
            End If
        End If
        Rs.Close()
    End Sub

    Public Sub CheckPopUpNotesForCustomerAcNo(ByVal TableName As String, ByVal ID As String, ByVal ColName As String)
        Dim Rs As ADODB.Recordset

        Rs = New ADODB.Recordset

        ' The account number is bound to the ? placeholder through ExecuteWithTextParameter
        ' instead of being concatenated into the SQL.
        Rs = ExecuteWithTextParameter("Select isNull(PopUpNotes,'') as PopUpNotes from " & TableName & " Where " & ColName & "=?", ID)

        If Not Rs.EOF Then
            If Trim(Rs.Fields(0).Value) <> "" Then
                MsgBox("Message For Selected Customer" & Chr(13) & vbLf _
                        & Rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
            End If
        End If
        Rs.Close()

    End Sub

    ''' <summary>
    ''' Same check as the customer version, but the lookup value is bound as a parameter and Type is
    ''' inserted into the message heading.
    ''' </summary>
    Public Sub CheckPopUpNotes(ByVal TableName As String, ByVal code As String, ByVal ColName As String, ByVal Type As String)
        'This function is to be used only in Customers and Master Chart of Accounts
        Dim Rs As ADODB.Recordset
        Rs = New ADODB.Recordset

        Rs = ExecuteWithTextParameter("Select isNull(PopUpNotes,'') as PopUpNotes from " & TableName & " Where " & ColName & "=?", code)
        If Not Rs.EOF Then
            If Trim(Rs.Fields(0).Value) <> "" Then
                MsgBox("Message For Selected " & Type & Chr(13) & vbLf _
                        & Rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
            End If
        End If
        Rs.Close()
    End Sub

    ''' <summary>
    ''' Returns False only when the text after the first "." has exactly NoOfDigits characters. With
    ''' the default of 2, "12.34" gives False, while "12.3" and "12" give True.
    ''' </summary>
    Public Function CheckLength(ByVal TextValue As String, Optional ByVal NoOfDigits As Integer = 2) As Boolean
        Dim ss As Integer

        CheckLength = True

        ss = InStr(TextValue, ".", CompareMethod.Text)
        If ss > 0 Then
            If Len(Mid$(TextValue, ss + 1, Len(TextValue))) = NoOfDigits Then
                CheckLength = False
            Else
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Doubles each single quote for use inside a SQL string literal, so it's becomes it''s.
    ''' </summary>
    Public Function FixQuotes(ByVal str As String) As String
        FixQuotes = Replace(str, "'", "''")
        Return FixQuotes
    End Function

    ''' <summary>
    ''' Removes single quotes entirely instead of escaping them.
    ''' </summary>
    Public Function FixQuotes_nothing(ByVal str As String) As String
        FixQuotes_nothing = Replace(str, "'", "")
        Return FixQuotes_nothing

    End Function

    ''' <summary>
    ''' Runs sql as a text command on Conn with one adVarChar input parameter. Appending "" turns
    ''' Nothing into empty text, and Max keeps the parameter size at least 1 for an empty value.
    ''' </summary>
    Private Function ExecuteWithTextParameter(ByVal sql As String, ByVal value As String) As ADODB.Recordset
        Dim Cmd As New ADODB.Command
        Dim text As String = value & ""
        Cmd.ActiveConnection = Conn
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Cmd.CommandText = sql
        Cmd.Parameters.Append(Cmd.CreateParameter("p1", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Max(Len(text), 1), text))
        Return Cmd.Execute()
    End Function

#End Region

End Module
