Imports System.Management
Imports System.Net.Mail
Imports ADODB
Imports System.Configuration
Imports System.Collections.Specialized
Partial Module modTeldeNia

    Public Function getStringValue(ByVal Val As Object, Optional ByVal trimval As Boolean = True) As String
        If Val Is Nothing Then
            Return ""
        Else
            If IsDBNull(Val) Then
                Return ""
            Else
                If Len(Val) = 0 Then
                    Return ""
                Else
                    If trimval Then
                        Return Trim(CStr(Val))
                    Else
                        Return CStr(Val)
                    End If
                End If
            End If
        End If
    End Function

    Public Function getStringValue_replacedoublequotes(ByVal Val As Object) As String
        If Val Is Nothing Then
            Return ""
        Else
            If IsDBNull(Val) Then
                Return ""
            Else
                If Len(Val) = 0 Then
                    Return ""
                Else
                    Return Replace(Trim(CStr(Val)), """", "")
                End If
            End If
        End If
    End Function

    Private Sub GetAppType()
        Try
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Select AppType from Branch_Information")
            If Not rs.EOF Then
                ' Only the first row is read. An AppType other than these two leaves lAppType
                ' unchanged, as does any error.
                Select Case rs.Fields(0).Value
                    Case "Retail"
                        lAppType = "DisplayOnRetail"
                    Case "Clothing"
                        lAppType = "DisplayOnSizes"
                End Select
            End If
            rs.Close()
        Catch ex As System.Exception
            MsgBox("Error in Getting Application Type", MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub

    Public Function GetAppInfo() As String
        Dim appSetting As NameValueCollection
        appSetting = System.Configuration.ConfigurationSettings.AppSettings
        ' Splitting a run of backticks yields one more element than there are backticks, all
        ' empty, so slots such as 15, 16 and 17 exist before they are assigned.
        Appinfo = Split("```````````````````````````````````````````````````````````", "`")
        AppTitle = appSetting.Get("ApplicationTitle")
        Appinfo(15) = appSetting.Get("ServerName")
        Appinfo(16) = appSetting.Get("DBName")
        ' The application title picks the user name and password placed in slots 2 and 3. If
        ' ApplicationTitle is missing, InStr returns 0 and the Else branch is used.
        If InStr(AppTitle, "WOWPOS") > 0 Then
            Appinfo(2) = "WOWPOS"
            Appinfo(3) = "<TILL_DB_PASSWORD>"
        Else
            Appinfo(2) = "TeldeNia"
            Appinfo(3) = "<DB_PASSWORD>"
        End If
        Appinfo(4) = appSetting.Get("TillNo")
        ' The card terminal of frmTakePaymentCardPresent: CommServer's request folder, merchant and file sequence.
        Appinfo(5) = appSetting.Get("CommServerFolder")
        Appinfo(6) = appSetting.Get("MerchantId")
        Appinfo(7) = appSetting.Get("FileSeqNumber")
        Appinfo(9) = ""
        Appinfo(10) = ""
        Appinfo(11) = ""
        Appinfo(17) = ""

        ' The db* properties are filled only here, so this must run before anything connects with
        ' dbUserName, dbPwd, dbserverName or dbDatabase.
        dbUserName = Appinfo(2)
        dbserverName = Appinfo(15)
        dbPwd = Appinfo(3)
        dbDatabase = Appinfo(16)
    End Function

    Public Property dbUserName() As String
        Get
            Return _dbUserName
        End Get
        Set(ByVal value As String)
            _dbUserName = value
        End Set
    End Property

    Public Property dbPwd() As String
        Get
            Return _dbPwd
        End Get
        Set(ByVal value As String)
            _dbPwd = value
        End Set
    End Property

    Public Property dbserverName() As String
        Get
            Return _dbserverName
        End Get
        Set(ByVal value As String)
            _dbserverName = value
        End Set
    End Property

    Public Property dbDatabase() As String
        Get
            Return _dbDatabase
        End Get
        Set(ByVal value As String)
            _dbDatabase = value
        End Set
    End Property

    ''' <summary>
    ''' Closes a recordset left open by a failed save, first dropping an edit it still holds.
    ''' </summary>
    Public Sub CloseRecordset(ByVal rs As ADODB.Recordset)
        If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            If rs.EditMode <> ADODB.EditModeEnum.adEditNone Then rs.CancelUpdate()
            rs.Close()
        End If
    End Sub

    Public Function FetchRs(ByVal str As String) As ADODB.Recordset

        Dim Rs As ADODB.Recordset

        Try

            ' A failed Open is shown and then raised again, so the caller's own error handling
            ' gets it instead of a recordset that was never opened.
            Rs = New ADODB.Recordset
            Dim RsTmp As New ADODB.Recordset
            RsTmp.Open(str, Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Rs = RsTmp

        Catch ex As System.Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Throw
        End Try
        Return Rs
    End Function

    Public Function AmountKeyPress(ByVal Textbox As System.Windows.Forms.TextBox, ByVal KeyChar As String, ByVal MaxLength As Integer, ByVal Dcml As Integer) As Boolean

        If KeyChar = Chr(Keys.Back) Then
            Return True
        End If

        If Char.IsDigit(KeyChar) = True Or KeyChar = "." Then

            ' The selection is cleared as soon as a digit or dot is typed, even when the key is
            ' then rejected.
            If Textbox.SelectedText <> "" Then
                Textbox.SelectedText = ""
            End If

            If Textbox.Text = "" Then
                If KeyChar = "." Then
                    Return False
                End If
            Else
                ' Once text exists, a digit returns True here unless the text is a single zero.
                ' A dot is accepted only if the text has none yet.
                Select Case KeyChar
                    Case "."
                        If Textbox.Text.IndexOf(".") >= 0 Then
                            Return False
                        End If
                    Case Else
                        If Textbox.Text <> "0" Then Return True
                End Select

                If Textbox.Text = "0" Then
                    If KeyChar <> "." Then
                        Return False
                    End If
                End If
            End If


        Else
            Return False
        End If
        Return True
    End Function

    Public Function Vldn_CheckAmount(ByVal TextBox As System.Windows.Forms.TextBox, ByVal Name As String) As Boolean
        'Check for amount Text Box
        Dim i As Integer

        Dim m As String
        m = TextBox.Text

        ' The checks depend on length. An empty box skips all of them and the loop below, so it
        ' passes.
        If m.Length = 1 Then
            If m = "0" Or m = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be " & " '0' " & " or " & " '.' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If
        ElseIf m.Length = 2 Then
            If m.Substring(0, 1) = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be  " & " '.' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If (m.Substring(0, 1) = "0") And (m.Substring(1, 1) = ".") Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "Enter Number after " & " '.' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If (m.Substring(0, 1) = "0") And (m.Substring(1, 1) <> ".") Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be  " & " '0' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If
        ElseIf m.Length = 3 Then
            If (m.Substring(0, 1) = "0") And (m.Substring(1, 1) <> ".") Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be  " & " '0' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If m.Substring(0, 1) = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be  " & " '.' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If (m.Substring(0, 1) = "0") And (m.Substring(2, 1) = "0") Then
                MsgBox(Name & " - Please enter numeric value." & vbCrLf & "Enter any number other then " & " '0' " & " after " & " '.' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If
        ElseIf m.Length > 3 Then

            If (m.Substring(0, 1) = ".") Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be  " & " '.' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If

            If (m.Substring(0, 1) = "0") And (m.Substring(1, 1) <> ".") Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be  " & " '0' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If

            ' A leading "0" followed by zeros in the third and fourth places is refused, so "0.00"
            ' and "0.005" both fail.
            If (m.Substring(0, 1) = "0") And (m.Substring(2, 1) = "0") And (m.Substring(3, 1) = "0") Then
                MsgBox(Name & " - Please enter numeric value." & vbCrLf & "Last Character can't be  " & " '0' " & " in this case.", MsgBoxStyle.Information, AppTitle)
                TextBox.Focus()
                Return False
            End If

            ' The limit of two decimal places is checked only for texts longer than three
            ' characters. For example "12.345" fails with three digits after the dot.
            If m.IndexOf(".") >= 0 Then
                If m.Substring((m.IndexOf(".") + 1)).Length > 2 Then
                    MsgBox(Name & " - Only two numbers are allowed after decimal point.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
            End If
        End If

        ' Every character except "." must be numeric. The number of dots is not counted here.
        For i = 1 To m.Length
            If m.Substring(i - 1, 1) <> "." Then
                If Char.IsNumber(m.Substring(i - 1, 1)) = False Then
                    MsgBox(Name & " - Please enter numeric value.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
            End If
        Next
        Return True

    End Function

    Public Function ValidateForNumbers(ByVal ascii As String) As Boolean
        Dim retval As Boolean
        retval = True

        If Char.IsDigit(ascii) = False Then
            retval = False
        End If

        Return retval
    End Function

    Public Function ValidateForFloatNumbers(ByVal ascii As String) As Boolean
        Dim retval As Boolean
        retval = True

        If Char.IsNumber(ascii) = False And ascii <> "." Then
            retval = False
        End If
        Return retval
    End Function

    Public Function ValidateForEMail(ByVal StrTxt As String) As Boolean
        Dim rValid As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim StartPosition As Integer = 1
        rValid = True
        If Len(StrTxt) > 0 Then
            ' j ends as the number of "@" signs, since each find restarts just past the previous
            ' one.
            For i = 1 To Len(StrTxt)
                If InStr(StartPosition, StrTxt, "@") Then
                    StartPosition = InStr(StartPosition, StrTxt, "@") + 1
                    j = j + 1
                End If
            Next
            ' A valid address has exactly one "@", neither first nor last, and its first "." must
            ' be neither first nor last. An empty string skips all checks and returns True.
            If InStr(1, StrTxt, "@") = 0 Or InStr(1, StrTxt, "@") = 1 Or InStr(1, StrTxt, "@") = Len(StrTxt) Then
                rValid = False
            ElseIf j > 1 Then
                rValid = False
            ElseIf InStr(1, StrTxt, ".") = 0 Or InStr(1, StrTxt, ".") = 1 Or InStr(1, StrTxt, ".") = Len(StrTxt) Then
                rValid = False
            Else

            End If
        Else

        End If
        Return rValid
    End Function

    Public Sub onlyNumbers(ByVal txtbox As TextBox, ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal allowNegative As Boolean, ByVal AllowDot As Boolean)
        Dim keyAscii As Integer
        With txtbox
            keyAscii = Asc(e.KeyChar)

            If (keyAscii < 48 Or keyAscii > 58) Then
                If keyAscii = 8 Then
                    e.Handled = False
                    Exit Sub
                End If
                ' A minus sign is accepted only as the first character of an empty box.
                If keyAscii = 45 And allowNegative = True And .Text = "" Then
                    e.Handled = False
                    Exit Sub
                End If
                If keyAscii = 46 And AllowDot = False Then
                    e.Handled = True
                    Exit Sub
                End If
                If keyAscii = 46 Then
                    If InStr(.Text, ".") > 0 Then
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If

                Else
                    e.Handled = True
                End If
            Else
                ' Any selection is removed before the digit goes in.
                If .SelectionLength > 0 Then .SelectedText = ""
                ' Blocks a digit after the dot once more than two characters follow it. For
                ' example "12.34" (5 - 3 = 2) still takes a digit, but "12.345" (6 - 3 = 3) does
                ' not; a digit before the dot is always taken.
                If InStr(.Text, ".") > 0 Then
                    If .Text.Length - InStr(.Text, ".") > 2 And .SelectionStart >= InStr(.Text, ".") Then
                        e.Handled = True
                    End If
                End If
            End If
        End With
    End Sub

    Public Function Vldn_JnkData(ByVal Type As String, ByVal ControlName As String, ByVal Text As String, ByVal TextBoxName As System.Windows.Forms.Control) As Boolean

        ' Splitting on commas means the comma itself is never a forbidden character. The last
        ' entry is a double quote.
        Dim Rmkarray As String = "`,¬,!,%,^,:,;,~,#,|,"""
        Dim rmkdelimiter As Array = Rmkarray.Split(","c)

        Dim Namearray As String = "`,¬,!,%,^,:,;,~,#,|,"""
        Dim namedelimiter As Array = Namearray.Split(","c)

        Dim i As Integer
        If Type = "Name" Then
            For i = 0 To UBound(namedelimiter)
                If Text.IndexOf(namedelimiter(i)) >= 0 Then
                    MsgBox(ControlName & " - Character (" & namedelimiter(i) & ") is not allowed.", MsgBoxStyle.Information, AppTitle)
                    TextBoxName.Focus()
                    Return False
                End If
            Next
        ElseIf Type = "Rmks" Then
            ' Remarks fail without moving focus, unlike names. Any other Type value always passes.
            For i = 0 To UBound(rmkdelimiter)
                If Text.IndexOf(rmkdelimiter(i)) >= 0 Then
                    MsgBox(ControlName & " - Character (" & rmkdelimiter(i) & ") is not allowed.", MsgBoxStyle.Information, AppTitle)
                    Return False
                End If
            Next
        End If
        Return True
    End Function

    Public Function Vldn_CheckNotNull(ByVal ctrl As System.Windows.Forms.Control, ByVal Name As String) As Boolean
        If Trim(ctrl.Text) = "" Then
            MsgBox(Name & " cannot be Empty ", MsgBoxStyle.Information, AppTitle)
            ctrl.Focus()
            Return False
        Else
            ' Trim only strips spaces, so this catches text that has content but starts with a
            ' space.
            If ctrl.Text.Substring(0, 1) = " " Then
                MsgBox("First character must have some letter", MsgBoxStyle.Information, AppTitle)
                ctrl.Focus()
                Return False
            End If

        End If
        Return True
    End Function

    Public Sub ValidateForNumber(ByRef KeyAscii As Integer)
        On Error GoTo MyErrorHandler
        Dim lsValidChars As String
        Dim liRetVal As Integer

        ' Besides digits, these control keys pass so editing and navigation still work. Any other
        ' key is swallowed by setting KeyAscii to 0.
        lsValidChars = "1234567890" + Chr(Keys.Back) + Chr(Keys.Tab) + Chr(Keys.LineFeed) + Chr(Keys.Return) + Chr(Keys.Escape)

        liRetVal = InStr(1, lsValidChars, Chr(KeyAscii))
        If liRetVal = 0 Then
            'Character not found in list of valid characters
            KeyAscii = 0
        End If
        Exit Sub
' Any error leaves KeyAscii unchanged.
MyErrorHandler:
    End Sub

    Public Sub FillCombo_Sql(ByVal qry As String, ByVal ctrl As System.Windows.Forms.ComboBox)
        Try
            Dim dt As DataTable = LoadDataTable(qry)
            ctrl.DataSource = dt
            ' The query needs at least two columns: column 0 is the value and column 1 the display
            ' text. Fewer columns end in the catch below.
            ctrl.DisplayMember = dt.Columns(1).ColumnName
            ctrl.ValueMember = dt.Columns(0).ColumnName
        Catch exc As System.Exception
            MsgBox("Error in Loading Values," & Err.Description, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub

    Public Function FillCombo(ByVal ComboBox As System.Windows.Forms.ComboBox, ByVal sql As String) As Boolean
        'populates the given combo box with the query result
        Dim dt As DataTable
        Dim i As Integer
        ComboBox.Items.Clear()
        ' The blank first entry gives an empty choice. It stays in the box even when the query
        ' returns no rows.
        ComboBox.Items.Add("")
        dt = LoadDataTable(sql)
        If dt.Rows.Count = 0 Then
            FillCombo = False
            Exit Function
        End If
        For i = 0 To dt.Rows.Count - 1
            ComboBox.Items.Add(dt.Rows(i).Item(0))
        Next
        dt.Dispose()
        FillCombo = True

    End Function

    Public Function FillList(ByVal ComboBox As System.Windows.Forms.ListBox, ByVal sql As String) As Boolean
        'populates the given list box with the query result
        Dim rs As New ADODB.Recordset
        ComboBox.Items.Clear()
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        ' This has no error handling, so a failing query raises to the caller.
        rs.Open(sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If rs.EOF Then
            FillList = False
            rs.Close()
            Exit Function
        End If
        Do Until rs.EOF
            ComboBox.Items.Add(rs.Fields(0).Value)
            rs.MoveNext()

        Loop
        rs.Close()

        rs = Nothing
        FillList = True

    End Function

    Public Function FillList1(ByVal ComboBox As System.Windows.Forms.ListBox, ByVal sql As String) As Boolean
        'populates the given list box with the query result
        Dim rs As New ADODB.Recordset
        ' Unlike FillList, this appends to the items already in the list.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        rs.Open(sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If rs.EOF Then
            FillList1 = False
            rs.Close()
            Exit Function
        End If
        Do Until rs.EOF
            ComboBox.Items.Add(rs.Fields(0).Value)
            rs.MoveNext()

        Loop
        rs.Close()

        rs = Nothing
        FillList1 = True

    End Function

    Public Function FillCombo_datatable(ByVal ComboBox As System.Windows.Forms.ComboBox, ByVal dt As DataTable) As Boolean
        'populates the given combo box with the query result

        Try
            ComboBox.Items.Clear()
            ' A missing table returns False, the Boolean default.
            If dt Is Nothing Then Exit Function
            If dt.Rows.Count = 0 Then
                FillCombo_datatable = False
                Exit Function
            End If
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ComboBox.Items.Add(dt.Rows(i).Item(0))
            Next
            ' The caller's table is disposed once its rows are copied.
            dt.Dispose()
            FillCombo_datatable = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        Finally

        End Try

    End Function

    Public Function FillCombo1(ByVal ComboBox As System.Windows.Forms.ComboBox, ByVal sql As String) As Boolean
        'populates the given combo box with the query result
        Try
            Dim dt As DataTable
            Dim i As Integer
            ComboBox.Items.Clear()
            dt = LoadDataTable(sql)
            If dt.Rows.Count = 0 Then
                FillCombo1 = False
                Exit Function
            End If
            For i = 0 To dt.Rows.Count - 1
                ComboBox.Items.Add(dt.Rows(i).Item(0))
            Next
            dt.Dispose()
            FillCombo1 = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        Finally

        End Try

    End Function

    Public Function FillFieldValues_Combo(ByVal ComboBox As System.Windows.Forms.ComboBox, ByVal sql As String) As Boolean
        'gets the field values in the table
        Dim dt As DataTable
        Dim i As Integer
        dt = LoadDataTable(sql)
        ' Adds column names, not row values, and does not clear the combo first. The result is
        ' never set, so it returns False.
        For i = 0 To dt.Columns.Count - 1
            ComboBox.Items.Add(dt.Columns(i).ColumnName)
        Next
        dt.Dispose()

    End Function

    Public Sub FillGrid(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, Optional ByVal displayindex As Boolean = True, Optional ByVal resetgrid As Boolean = False)
        Dim dt As DataTable
        Dim i As Integer
        Dim j As Integer
        Try

            Cursor.Current = Cursors.WaitCursor
            ' Cutting to one row removes every data row below header row 0. Going back to two
            ' leaves one empty data row to write into.
            If resetgrid = True Then
                Ctrl.Rows.Count = 1
                Ctrl.Rows.Count = 2
            End If
            dt = LoadDataTable(sql)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    For j = 0 To dt.Columns.Count - 1
                        ' Table column j goes to grid column j, so the first query column lands in
                        ' column 0, which FillColumnHeaders hides.
                        Ctrl(i + 1, j) = dt.Rows(i).Item(j)
                    Next
                    ' A row is added after every record except the last, so after a reset the grid
                    ' ends with exactly as many data rows as records.
                    If Not dt.Rows.Count - 1 = i Then
                        Ctrl.Rows.Add()
                    End If

                    ' The serial number overwrites whatever the query put in grid column 1.
                    If displayindex = True Then
                        Ctrl(i + 1, 1) = i + 1
                    End If

                Next
            End If
            dt.Dispose()

            Cursor.Current = Cursors.Default
        Catch exc As System.Exception
            MsgBox("Error in filling the Grid" & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    Public Sub FillColumnHeaders(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim rs As New Recordset
        Dim tot As Integer
        Dim j As Integer
        ' The query is opened only to read its field names; its rows are not used.
        rs.Open(sql, Conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        Ctrl.Clear()
        Ctrl.Cols.Count = 1
        Ctrl.Rows.Count = 2
        tot = rs.Fields.Count
        For j = 0 To tot - 1
            Ctrl.Cols(j).Caption = rs.Fields(j).Name
            ' The width is shared evenly among the fields. For example, four fields give each
            ' about 198.
            Ctrl.Cols(j).Width = 794 / tot
            If Not tot - 1 = j Then
                Ctrl.Cols.Add()

            End If


        Next
        ' Column 0 is hidden, so the first field of the query is kept as a key but not shown.
        Ctrl.Cols(0).Width = 0
        rs.Close()
    End Sub


End Module
