Option Explicit On
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Drawing

Imports C1.Win.C1FlexGrid
''' <summary>
''' Shares one ADO connection, Conn, through which every query, fill and lookup below opens its
''' recordsets, so OpenConnection1 has to run before any of them. Fill helpers copy SQL results into
''' combo boxes, list boxes and C1FlexGrid grids by column position, and most grid fills then
''' overwrite column 1 with a running row number. The Vldn_ validators show a MsgBox titled AppTitle
''' and return False at the first broken rule, while the key-press and character helpers only accept
''' or refuse input. Other helpers return single values, allocate IDs from the PrimaryKeyMax_IDS
''' counter table, and load the standard VAT rate and branch code into module fields.
''' </summary>
Module modTeldeNia
    ''' <summary>
    ''' Every recordset and Execute in this module runs on this connection; it is opened by
    ''' OpenConnection1, and no method here closes it.
    ''' </summary>
    Public Conn As New ADODB.Connection

    Public CloseText As String = "Are you sure you want to close?"
    Public DeleteRecordText As String = "Are you sure you want to Delete the Record?"
    Public RecordAdded As String = "Record Successfully Added"
    Public RecordUpdated As String = "Record Successfully Updated"
    Public RecordDeleted As String = "Record Successfully Deleted"
    Public EditingAppointmentID As Integer
    Public Appinfo() As String
    ''' <summary>
    ''' Title for the module's message boxes; every MsgBox here passes it except the error message
    ''' in FillGridAddFromRow.
    ''' </summary>
    Public AppTitle As String
    Public gUserID As Object
    Public gUserName As String

    ''' <summary>
    ''' Set in this module only by GetVATPercentageDefined; until that succeeds it keeps the Decimal
    ''' default of 0.
    ''' </summary>
    Public StandardVATPercentage As Decimal
    ''' <summary>
    ''' Set by GetBranchCodeDefined from the first row of Branch_Information, and stays Nothing
    ''' until then.
    ''' </summary>
    Public gBranchCode As String
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal, e.g. O'Brien
    ''' becomes O''Brien; same effect as FixQuotes, but the argument and result are Object, so the
    ''' String conversions happen implicitly.
    ''' </summary>
    Public Function stripQuotes(ByVal strWords As Object) As Object
        stripQuotes = Replace(strWords, "'", "''")
    End Function

    ''' <summary>
    ''' Recolors only the form's direct children and their immediate children; controls nested any
    ''' deeper keep their colors. Panel and Button backgrounds take (61, 117, 177) with white text,
    ''' while the form, group boxes, tab controls, tab pages and labels inside group boxes take the
    ''' (223, 239, 255) background.
    ''' </summary>
    Public Sub SetFormColors(ByVal frm As Form)
        Dim ctrlChild As Control, pnlChild As Control
        frm.BackColor = Color.FromArgb(223, 239, 255)
        For Each ctrlChild In frm.Controls
            ' Panels are visited twice: this pass whitens the text of their labels, and the later
            ' Panel check recolors their buttons, so both passes are needed for a panel's
            ' children.
            If TypeOf ctrlChild Is Panel Then
                ctrlChild.BackColor = Color.FromArgb(61, 117, 177)
                For Each pnlChild In ctrlChild.Controls
                    If TypeOf pnlChild Is Label Then
                        pnlChild.ForeColor = Color.White
                    End If
                Next
            End If
            If TypeOf ctrlChild Is System.Windows.Forms.Button Then
                ctrlChild.BackColor = Color.FromArgb(61, 117, 177)
                ctrlChild.ForeColor = Color.White
            End If
            ' A TabControl's children are its TabPages, so buttons and labels placed on a tab page
            ' are grandchildren and are not recolored here; only the page background changes.
            If TypeOf ctrlChild Is GroupBox Or TypeOf ctrlChild Is TabControl Then
                For Each pnlChild In ctrlChild.Controls
                    If TypeOf pnlChild Is Button Then
                        pnlChild.BackColor = Color.FromArgb(61, 117, 177)
                        pnlChild.ForeColor = Color.White
                    End If
                    If TypeOf pnlChild Is Label Then
                        pnlChild.BackColor = Color.FromArgb(223, 239, 255)
                    End If
                    If TypeOf pnlChild Is TabPage Then
                        pnlChild.BackColor = Color.FromArgb(223, 239, 255)
                    End If
                Next
                ' The container itself is recolored after its children, giving it the same
                ' background as the form.
                ctrlChild.BackColor = Color.FromArgb(223, 239, 255)
            End If
            If TypeOf ctrlChild Is Panel Then
                For Each pnlChild In ctrlChild.Controls
                    If TypeOf pnlChild Is Button Then
                        pnlChild.BackColor = Color.FromArgb(61, 117, 177)
                        pnlChild.ForeColor = Color.White
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lays out a line as 20 characters: the text before the first Chr(156) marker is cut or padded
    ''' with spaces so that the marker and everything after it end at column 20. Example: "Tea"
    ''' &amp; Chr(156) &amp; "1.50" is 8 long and the suffix from the marker is 5, so the prefix may
    ''' use 15 characters and 12 spaces are inserted, giving 3 + 12 + 5 = 20. Text without the
    ''' marker is returned unchanged.
    ''' </summary>
    Public Function GetLineDisplayText(ByVal str As String) As String
        Dim TotalLen As Integer
        Dim SpecPos As Integer
        Dim StringCol1 As String

        Try
            SpecPos = InStr(str, Chr(156))
            If SpecPos > 0 Then
                ' TotalLen counts the marker itself plus everything after it.
                TotalLen = Len(Mid(str, SpecPos, Len(str)))
                StringCol1 = Mid(str, 1, SpecPos - 1)
                ' Over 20 characters only the prefix is cut; e.g. an 18-character prefix with a
                ' 5-character suffix keeps 15 prefix characters. A suffix longer than 20 makes the
                ' Mid length negative, which raises an error handled by the Catch below.
                If Len(str) > 20 Then
                    GetLineDisplayText = Mid(StringCol1, 1, 20 - TotalLen) & Mid(str, SpecPos, Len(str))
                Else
                    ' Here the whole prefix fits, since its length is Len(str) - TotalLen, which
                    ' is at most 20 - TotalLen, so only the space padding varies.
                    GetLineDisplayText = Mid(StringCol1, 1, 20 - TotalLen) & Space(20 - Len(str)) & Mid(str, SpecPos, Len(str))
                End If
            Else
                GetLineDisplayText = str
            End If
        Catch
            ' On error the message is shown and the function returns Nothing, since no result was
            ' assigned.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function

    ''' <summary>
    ''' Opens the shared Conn and must be called before any helper that queries. ADO raises an error
    ''' when Open is called on a connection that is already open, so a second call without closing
    ''' fails.
    ''' </summary>
    Public Sub OpenConnection1(Optional ByVal Connstr As String = "")
        Conn.Open(Connstr)
    End Sub
    ''' <summary>
    ''' Closes a recordset left open by a failed save, first dropping an edit it still holds.
    ''' </summary>
    Public Sub CloseRecordset(ByVal rs As ADODB.Recordset)
        ' A Nothing or already closed recordset is left alone, so this can be called from a Catch
        ' block whatever state the failure left behind.
        If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            ' ADO will not close a recordset that still has a pending AddNew or edit, so the
            ' change is dropped first.
            If rs.EditMode <> ADODB.EditModeEnum.adEditNone Then rs.CancelUpdate()
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the query with a keyset cursor and optimistic locking, which lets callers such as
    ''' CheckCustomerTypeDiscExists call AddNew and Update on the result. The caller owns the
    ''' returned recordset and must close it. On failure the error text is shown and the exception
    ''' is rethrown, so callers never receive an unopened recordset.
    ''' </summary>
    Public Function FetchRs(ByVal str As String) As ADODB.Recordset
        Dim Rs As ADODB.Recordset
        Try
            Rs = New ADODB.Recordset
            Dim oRs As New ADODB.Recordset
            oRs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Rs = oRs
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Throw
        End Try
        Return Rs
    End Function

    ''' <summary>
    ''' Decides whether a typed character may enter an amount box; True accepts it. Backspace always
    ''' passes, and anything other than a digit or "." is refused. In an empty box a leading "." is
    ''' refused; with text present a second "." is refused, and a digit is refused only when the
    ''' text is exactly "0", which blocks "05" while allowing "0.". Example: text "0" with key "7"
    ''' gives False and with key "." gives True; text "12.5" with key "." gives False.
    ''' </summary>
    Public Function AmountKeyPress(ByVal Textbox As TextBox, ByVal KeyChar As String, ByVal MaxLength As Integer, ByVal Dcml As Integer) As Boolean
        Dim strsplit As String
        If KeyChar = Chr(Keys.Back) Then
            Return True
        ElseIf Char.IsDigit(CChar(KeyChar)) Or KeyChar = "." Then
            ' Any selection is removed before the checks, and it stays removed even if the key is
            ' then refused.
            If Textbox.SelectedText <> "" Then
                Textbox.SelectedText = ""
            End If
            If Textbox.Text = "" Then
                If KeyChar = "." Then
                    Return False
                End If
            Else
                Select Case KeyChar
                    Case "."
                        If Textbox.Text.IndexOf(".") >= 0 Then
                            Return False
                        End If
                    Case Else
                        ' Digits are accepted at once for any text except "0"; only the "." case
                        ' and the "0" text fall through to the check below.
                        If Textbox.Text <> "0" Then Return True
                End Select
                If Textbox.Text = "0" Then
                    If KeyChar = "." Then

                    Else
                        Return False
                    End If

                End If

            End If

        Else
            Return False

        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks a finished amount by its length, then checks each character. A rejection shows a
    ''' message, refocuses the box and returns False. An empty box matches no length case and has no
    ''' characters to loop over, so it passes as True. Examples: "0.5" passes, "05" fails the
    ''' length-2 rules, "0.00" fails on its zeros, and "12.345" fails because three digits follow
    ''' the point.
    ''' </summary>
    Public Function Vldn_CheckAmount(ByVal TextBox As TextBox, ByVal Name As String) As Boolean
        Dim chrIterator As Integer
        Dim strText As String = TextBox.Text
        Select Case strText.Length
            Case Is = 1
                If strText = "0" Or strText = "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be  '0'  or  '.'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
            Case Is = 2
                If strText.Substring(0, 1) = "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be   '.'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
                If strText.Substring(0, 1) = "0" And strText.Substring(1, 1) = "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "Enter Number after  '.'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
                If strText.Substring(0, 1) = "0" And strText.Substring(1, 1) <> "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be   '0'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False

                End If
            ' For three characters a leading 0 must be followed by "." and "0.0" is refused, so
            ' "0.5" passes while "05." and "0.0" do not.
            Case Is = 3
                If strText.Substring(0, 1) = "0" And strText.Substring(1, 1) <> "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be   '0'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
                If strText.Substring(0, 1) = "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be   '.'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
                If strText.Substring(0, 1) = "0" And strText.Substring(2, 1) = "0" Then
                    MsgBox(Name & " - Please enter numeric value." & vbCrLf & "Enter any number other then  '0'  after  '.'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
            ' Past three characters the same leading-character rules apply, and at most two digits
            ' may follow the first "."; this limit is tested only here, and no shorter string can
            ' hold more than two digits after a point.
            Case Is > 3
                If strText.Substring(0, 1) = "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be   '.'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
                If strText.Substring(0, 1) = "0" And strText.Substring(1, 1) <> "." Then
                    MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & "First Character can't be   '0'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
                ' Reaching this line means the second character is ".", so this refuses "0.00" and
                ' any longer text that begins that way.
                If strText.Substring(0, 1) = "0" And strText.Substring(2, 1) = "0" And strText.Substring(3, 1) = "0" Then
                    MsgBox(Name & " - Please enter numeric value." & vbCrLf & "Last Character can't be   '0'  in this case.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
                If strText.IndexOf(".") >= 0 Then
                    If strText.Substring(strText.IndexOf(".") + 1).Length > 2 Then
                        MsgBox(Name & " - Only two numbers are allowed after decimal point.", MsgBoxStyle.Information, AppTitle)
                        TextBox.Focus()
                        Return False
                    End If
                End If
        End Select
        ' Only characters other than "." are tested, so this loop accepts a point anywhere; the
        ' length rules above are what limit where it may appear.
        For chrIterator = 1 To strText.Length
            If strText.Substring(chrIterator - 1, 1) <> "." Then
                If Not Char.IsNumber(strText.Substring(chrIterator - 1, 1)) Then
                    MsgBox(Name & " - Please enter numeric value.", MsgBoxStyle.Information, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Under implicit conversion only the first character of the string reaches Char.IsDigit, so a
    ''' longer string is judged by its first character.
    ''' </summary>
    Public Function ValidateForNumbers(ByVal ascii As String) As Boolean
        Dim bresult As Boolean
        bresult = True
        If Char.IsDigit(ascii) = False Then
            bresult = False
        End If
        Return bresult
    End Function

    ''' <summary>
    ''' Char.IsNumber is broader than the IsDigit test above, and "." is accepted as well; the check
    ''' sees one character only, so it cannot know whether the text already holds a point.
    ''' </summary>
    Public Function ValidateForFloatNumbers(ByVal ascii As String) As Boolean
        Dim bresult As Boolean
        bresult = True
        If Char.IsNumber(ascii) = False And ascii <> "." Then
            bresult = False
        End If
        Return bresult
    End Function

    Public Function ValidateForEMail(ByVal StrTxt As String) As Boolean
        Dim CountAt, LenCount, StartAt As Integer
        Dim bresult As Boolean

        bresult = True
        StartAt = 1
        If Len(StrTxt) > 0 Then
            ' Each pass searches from just after the previous "@", so the count reaches the number
            ' of "@" characters; the loop runs Len times, more than the searches need.
            For LenCount = 1 To Len(StrTxt)
                If InStr(StartAt, StrTxt, "@") <> 0 Then
                    StartAt = InStr(StartAt, StrTxt, "@") + 1
                    CountAt = CountAt + 1
                End If
            Next
            If InStr(1, StrTxt, "@") = 0 Or InStr(1, StrTxt, "@") = 1 Or InStr(1, StrTxt, "@") = Len(StrTxt) Then
                bresult = False
            ElseIf CountAt > 1 Then
                bresult = False
            ElseIf InStr(1, StrTxt, ".") = 0 Or InStr(1, StrTxt, ".") = 1 Or InStr(1, StrTxt, ".") = Len(StrTxt) Then
                bresult = False
            Else
            End If
        Else
        End If
        Return bresult
    End Function


    ''' <summary>
    ''' KeyPress filter where setting e.Handled to True discards the key. Digits pass subject to the
    ''' decimal limit below, backspace always passes, code 45 passes only when negatives are allowed
    ''' and the box is empty, and one "." passes when AllowDot is set. Any other key is discarded.
    ''' </summary>
    Public Sub onlyNumbers(ByVal txtbox As TextBox, ByVal e As KeyPressEventArgs, ByVal allowNegative As Boolean, ByVal AllowDot As Boolean)
        With txtbox
            Select Case Asc(e.KeyChar)
                Case 48 To 57 ' Numbers
                    ' Clearing the selection first means the decimal limit below measures the text
                    ' after the selected part is gone, so typing over a selected decimal digit
                    ' still works.
                    If (.SelectionLength > 0) Then .SelectedText = ""
                Case 8 'Backspace
                    e.Handled = False
                    Return
                Case 45
                    ' This key is refused once the box has any text, even if all of it is
                    ' selected, because the selection is not cleared for this key.
                    If allowNegative = True And .Text = "" Then
                        e.Handled = False
                        Return
                    Else
                        e.Handled = True
                        Return
                    End If
                Case 46 'Point/Dot
                    If AllowDot = False Then
                        e.Handled = True
                        Return
                    End If
                    If (InStr(.Text, ".") > 0) Then
                        e.Handled = True
                        Return
                    End If
                    If (e.KeyChar = ".") Then
                        e.Handled = False
                        Return
                    Else
                        e.Handled = True
                        Return
                    End If
                ' The key is marked handled, but execution still reaches the decimal check below,
                ' which cannot undo that.
                Case Else
                    e.Handled = True

            End Select

            ' InStr gives the 1-based position p of the point while SelectionStart is 0-based, so
            ' SelectionStart >= p means the caret is after the point; once two or more digits
            ' follow it, digits typed there are refused. Example: "12.34" has p = 3 and 5 - 3 = 2
            ' > 1, so a digit at caret 5 is refused while one at caret 1 is allowed.
            If (InStr(.Text, ".") > 0) Then
                If (.Text.Length - InStr(.Text, ".") > 1) And .SelectionStart >= InStr(.Text, ".") Then
                    e.Handled = True
                    Exit Sub
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Refuses text containing any character from the listed set; the list is split on ",", so a
    ''' comma itself is never refused. Type "Name" also refocuses the control, "Rmks" only shows the
    ''' message, and any other Type skips the check and returns True. The first forbidden character
    ''' in list order is the one named in the message.
    ''' </summary>
    Public Function Vldn_JnkData(ByVal Type As String, ByVal ControlName As String, ByVal Text As String, ByVal TextBoxName As Control) As Boolean
        Dim arr1 As Array
        Dim arr2 As Array
        arr1 = ("`,¬,!,%,^,:,;,~,#,|,""").Split(",")
        arr2 = ("`,¬,!,%,^,:,;,~,#,|,""").Split(",")
        Select Case Type
            Case "Name"
                For x As Integer = 0 To UBound(arr1)
                    If Text.IndexOf(arr1(x)) >= 0 Then
                        MsgBox(ControlName & " - Character (" & arr1(x) & ") is not allowed.", MsgBoxStyle.Information, AppTitle)
                        TextBoxName.Focus()
                        Return False
                    End If
                Next
            Case "Rmks"
                For x As Integer = 0 To UBound(arr2)
                    If Text.IndexOf(arr2(x)) >= 0 Then
                        MsgBox(ControlName & " - Character (" & arr2(x) & ") is not allowed.", MsgBoxStyle.Information, AppTitle)
                        Return False
                    End If
                Next
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Blank or all-space text is refused as empty; text with content but a leading space is
    ''' refused separately, e.g. "  Tea" trims to "Tea" yet fails the second check.
    ''' </summary>
    Public Function Vldn_CheckNotNull(ByVal ctrl As Control, ByVal Name As String) As Boolean
        If Trim(ctrl.Text) = "" Then
            MsgBox(Name & " cannot be Empty ", MsgBoxStyle.Information, AppTitle)
            ctrl.Focus()
            Return False
        Else
            If ctrl.Text.Substring(0, 1) = " " Then
                MsgBox("First character must have some letter", MsgBoxStyle.Information, AppTitle)
                ctrl.Focus()
                Return False
            End If

        End If
        Return True
    End Function

    ''' <summary>
    ''' KeyAscii is passed ByRef and set to 0 to swallow the key. Accepted keys are the ten digits
    ''' and the control codes 8, 9, 10, 13 and 27. Any runtime error jumps to L0 and leaves KeyAscii
    ''' as it came in.
    ''' </summary>
    Public Sub ValidateForNumber(ByRef KeyAscii As Integer)
        On Error GoTo L0
        Dim i As Integer

        i = InStr(1, "1234567890" & Chr(8) & Chr(9) & Chr(10) & Chr(13) & Chr(27), Chr(KeyAscii), 0)
        If i = 0 Then
            KeyAscii = 0
        End If
        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Clears the combo, adds a blank first item, then one item per row from the first column only.
    ''' With no rows it returns False and leaves just the blank item; otherwise it returns True.
    ''' </summary>
    Public Function FillCombo(ByVal ComboBox As ComboBox, ByVal sql As String) As Boolean
        Dim rs As New ADODB.Recordset

        ComboBox.Items.Clear()
        ComboBox.Items.Add("")
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF Then
            rs.Close()
            Return False
        End If
        Do Until rs.EOF
            ComboBox.Items.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop

        rs.Close()
        rs = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Same as FillCombo for a list box, but with no blank first item; an empty result leaves the
    ''' list cleared and returns False.
    ''' </summary>
    Public Function FillList(ByVal ComboBox As ListBox, ByVal sql As String) As Boolean
        Dim rs As New ADODB.Recordset
        ComboBox.Items.Clear()
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF Then
            rs.Close()
            Return False
        End If
        Do Until rs.EOF
            ComboBox.Items.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop

        rs.Close()
        rs = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Appends without clearing, so calling it twice adds the rows twice; no blank item is added.
    ''' </summary>
    Public Function FillList1(ByVal ComboBox As ListBox, ByVal sql As String) As Boolean
        Dim rs As New ADODB.Recordset
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF Then
            rs.Close()
            Return False
        End If
        Do Until rs.EOF
            ComboBox.Items.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Combo counterpart of FillList1: appends first-column values without clearing and without a
    ''' blank item.
    ''' </summary>
    Public Function FillCombo1(ByVal ComboBox As ComboBox, ByVal sql As String) As Boolean
        Dim rs As New ADODB.Recordset
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF Then
            rs.Close()
            Return False
        End If
        Do Until rs.EOF
            ComboBox.Items.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Adds the query's column names, not its values, and only when at least one row comes back. It
    ''' neither clears the combo nor reports an empty result, returning True in every case. Example:
    ''' "Select Code, Descr from T" adds "Code" and "Descr".
    ''' </summary>
    Public Function FillFieldValues_Combo(ByVal ComboBox As ComboBox, ByVal sql As String) As Boolean
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            For i = 0 To rs.Fields.Count - 1
                ComboBox.Items.Add(rs.Fields(i).Name)
            Next
        End If
        rs.Close()
        rs = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Copies record r into grid row r starting at row 1, and field i into column i, so row 1 must
    ''' already exist (IntialiseGrid leaves it so). A row is appended after every record but the
    ''' last. Column 1 is then overwritten with row numbers, so the second field's value does not
    ''' survive. Example: 3 records into a 2-row grid fill rows 1 to 3 and leave 4 rows. Errors are
    ''' shown, not rethrown.
    ''' </summary>
    Public Sub FillGrid(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Try
            Dim i As Integer
            Dim j As Integer
            Dim N As Integer
            Dim NumFlds As Integer
            Dim oRs As New ADODB.Recordset

            If oRs.State = 1 Then oRs.Close()

            oRs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            'Fills the data into the grid

            If Not oRs.EOF Then
                NumFlds = oRs.Fields.Count
                ' RecordCount can be used here because the static cursor knows its row count. If
                ' the grid already has more data rows, records overwrite them and new rows are
                ' still appended after them.
                For j = 1 To oRs.RecordCount
                    For i = 0 To NumFlds - 1
                        Ctrl.Item(j, i) = oRs.Fields(i).Value
                    Next i
                    oRs.MoveNext()
                    If Not oRs.EOF Then
                        Ctrl.Rows.Add()
                    End If
                Next j
                ' Numbering starts at the first non-fixed row, so with one fixed row each row N
                ' gets N.
                For N = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                    Ctrl.Item(N, 1) = N
                Next
            End If
            oRs.Close()

        Catch
            MsgBox("Error in filling the Grid" & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the columns only: clears the grid to one column and two rows, then adds columns
    ''' until there is one per field, captioned with the field names. Each column gets 794 / NumFlds
    ''' rounded to an Integer width; for 4 fields 198.5 becomes 198 under banker's rounding. Column
    ''' 0 is then hidden with width 0, and no data rows are filled.
    ''' </summary>
    Public Sub FillColumnHeaders(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer
        Dim j As Integer
        Dim NumFlds As Integer
        Dim oRs As New ADODB.Recordset

        oRs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Ctrl.Clear()
        Ctrl.Cols.Count = 1
        Ctrl.Rows.Count = 2
        NumFlds = oRs.Fields.Count
        For i = 0 To NumFlds - 1
            Ctrl.Cols(i).Caption = oRs.Fields(i).Name
            Ctrl.Cols(i).Width = 794 / NumFlds
            If i <> NumFlds - 1 Then
                Ctrl.Cols.Add()
            End If
        Next
        Ctrl.Cols(0).Width = 0
        oRs.Close()
    End Sub
    ''' <summary>
    ''' Combines the header setup of FillColumnHeaders with the data fill of FillGrid. Boolean
    ''' fields get a Boolean column type and Double fields a "0.00" format; other types keep the
    ''' defaults. Column 1 is 50 wide and column 0 is hidden.
    ''' </summary>
    Public Sub FillGrid_ColumnHeaders(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer
        Dim j As Integer
        Dim N As Integer
        Dim NumFlds As Integer

        Try
            Dim rs As New ADODB.Recordset

            rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Ctrl.Clear()
            Ctrl.Cols.Count = 1
            Ctrl.Rows.Count = 2
            NumFlds = rs.Fields.Count
            For i = 0 To NumFlds - 1
                Ctrl.Cols(i).Caption = rs.Fields(i).Name
                Select Case rs.Fields(i).Type
                    Case ADODB.DataTypeEnum.adBoolean
                        Ctrl.Cols(i).DataType = GetType(Boolean)
                    Case ADODB.DataTypeEnum.adDouble
                        Ctrl.Cols(i).Format = "0.00"
                End Select
                If i = 1 Then
                    Ctrl.Cols(i).Width = 50
                End If
                ' Columns from 2 on share 735 when there are fewer than 7 of them and get 120 each
                ' when there are more than 7; exactly 7 matches neither test and keeps the default
                ' width. Example: 6 fields give 4 data columns of 735 / 4 = 183.75, stored as 184.
                If i > 1 And NumFlds - 2 < 7 Then
                    Ctrl.Cols(i).Width = 735 / (NumFlds - 2)
                End If
                If i > 1 And NumFlds - 2 > 7 Then
                    Ctrl.Cols(i).Width = 120
                End If
                If i <> NumFlds - 1 Then
                    Ctrl.Cols.Add()
                End If
            Next
            Ctrl.Cols(0).Width = 0
            If Not rs.EOF Then
                ' Column 1 receives the second field and is then overwritten with row numbers
                ' below, as in FillGrid; any error is shown in a message and not rethrown.
                NumFlds = rs.Fields.Count

                For i = 1 To rs.RecordCount
                    For j = 0 To NumFlds - 1
                        Ctrl.Item(i, j) = rs.Fields(j).Value
                    Next j
                    rs.MoveNext()
                    If Not rs.EOF Then
                        Ctrl.Rows.Add()
                    End If
                Next i

                For N = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                    Ctrl.Item(N, 1) = N
                Next
            End If
            rs.Close()

        Catch ex As Exception
            MsgBox("Error in Filling the Grid Values, " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Works like FillGrid but with a keyset cursor, no row numbering and no error handling, so
    ''' column 1 keeps the second field and any failure reaches the caller.
    ''' </summary>
    Public Sub FillGridNoIndex(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer
        Dim j As Integer
        Dim N As Integer
        Dim NumFlds As Integer
        Dim rs As New ADODB.Recordset

        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            NumFlds = rs.Fields.Count

            For j = 1 To rs.RecordCount
                For i = 0 To NumFlds - 1
                    Ctrl.Item(j, i) = rs.Fields(i).Value
                Next i
                rs.MoveNext()
                If Not rs.EOF Then
                    Ctrl.Rows.Add()
                End If

            Next j
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Numbers column 1 from row 1 regardless of Rows.Fixed, so it matches the fill helpers'
    ''' numbering only when the grid has one fixed row.
    ''' </summary>
    Public Sub Fill_GridIndex(ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim N As Integer
        For N = 1 To Ctrl.Rows.Count - 1
            Ctrl.Item(N, 1) = N
        Next
    End Sub

    ''' <summary>
    ''' Appends one extra row before writing, yet writes records from row 1, so on a grid starting
    ''' with one blank data row the records land in rows 1 to n and the extra row stays empty after
    ''' them. Example: 2 records into a 2-row grid fill rows 1 and 2, and row 3 is left empty but
    ''' numbered 3.
    ''' </summary>
    Public Sub FillGridFirstEmptyRow(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer
        Dim j As Integer
        Dim N As Integer
        Dim NumFlds As Integer

        Dim rs As New ADODB.Recordset

        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            NumFlds = rs.Fields.Count
            If Not rs.EOF Then
                Ctrl.Rows.Add()
            End If
            For j = 1 To rs.RecordCount
                For i = 0 To NumFlds - 1
                    Ctrl.Item(j, i) = rs.Fields(i).Value
                Next i
                rs.MoveNext()
                If Not rs.EOF Then
                    Ctrl.Rows.Add()
                End If
            Next j
            For N = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                Ctrl.Item(N, 1) = N
            Next
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Writes records to rows RowStart onward and appends one row after each record but the last,
    ''' so row RowStart must already exist. Appended rows go to the end of the grid, so the rows
    ''' written line up with the new ones only when RowStart is the last row. Example: a 6-row grid,
    ''' RowStart 5 and 3 records fill rows 5, 6 and 7, ending with 8 rows.
    ''' </summary>
    Public Sub FillGridFromRow(ByVal sql As String, ByVal RowStart As Long, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer
        Dim j As Integer
        Dim N As Integer
        Dim NumFlds As Integer

        Dim rs As New ADODB.Recordset

        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rs.EOF Then
            NumFlds = rs.Fields.Count
            For j = RowStart To rs.RecordCount + RowStart - 1
                For i = 0 To NumFlds - 1
                    Ctrl.Item(j, i) = rs.Fields(i).Value
                Next i
                rs.MoveNext()
                If Not rs.EOF Then
                    Ctrl.Rows.Add()
                End If
            Next j
            For N = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                Ctrl.Item(N, 1) = N
            Next
        End If
        rs.Close()
    End Sub
    Public Sub FillGridAddFromRow(ByVal sql As String, ByVal RowStart As Long, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal AlreadyExists As Boolean)
        ' Fills the grid with data from the given RowStart.
        ' This is to add the data to the grid, even though there is already data.
        ' You have to specify if data already exists BEFORE the
        ' RowStart, this is the variable AlreadyExists.
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim NumFlds As Integer
        Dim NumRecords As Long

        Try
            ' With no cursor arguments ADO opens its default forward-only cursor, which does not
            ' supply RecordCount, so the rows are counted by walking the recordset before it is
            ' rewound.
            rs.Open(sql, Conn)

            ' First count the number of records.
            If Not rs.EOF Then
                While Not rs.EOF
                    NumRecords = NumRecords + 1
                    rs.MoveNext()
                End While
                rs.MoveFirst()  ' Go back to the first record.
                NumFlds = rs.Fields.Count  ' The number of columns in the recordset.

                ' If the first row of the data is not alreay in the grid then add the number of rows in the data to the grid.
                If Not AlreadyExists Then
                    ' Rows.Add appends at the end of the grid, so the rows written, RowStart to
                    ' RowStart + NumRecords - 1, are the new ones only when RowStart equals
                    ' Rows.Count before the call. Example: a 3-row grid, RowStart 3 and 2 records
                    ' add rows 3 and 4 and fill them.
                    For j = RowStart To RowStart + NumRecords - 1
                        Ctrl.Rows.Add()
                    Next
                End If

                ' With AlreadyExists True no rows are added, so rows RowStart onward must already
                ' be in the grid.
                For j = RowStart To RowStart + NumRecords - 1
                    For i = 0 To NumFlds - 1
                        Ctrl.Item(j, i) = rs.Fields(i).Value
                    Next
                    rs.MoveNext()
                Next

                ' Every non-fixed row is renumbered, including rows that were in the grid before
                ' this call.
                For n = Ctrl.Rows.Fixed To Ctrl.Rows.Count - 1
                    Ctrl.Item(n, 1) = n
                Next
            End If
            rs.Close()
        Catch ex As Exception
            ' The recordset is closed on failure, and the message is shown without AppTitle, so it
            ' carries the default title.
            If Not rs Is Nothing Then
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            End If
            MsgBox("Error filling data into grid. Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For each row from 1, joins every column's text, each preceded by "¬", and stores the result
    ''' in column Index. The target column's own old value is part of the join, so calling twice
    ''' nests the first result. Example: cells "", "1", "Tea", "" with Index 3 give "¬¬1¬Tea¬".
    ''' </summary>
    Public Sub FillLastCoulumn(ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Index As Integer)
        Dim str As String
        For j As Integer = 1 To Ctrl.Rows.Count - 1
            For i As Integer = 0 To Ctrl.Cols.Count - 1
                str = str & "¬" & Ctrl.Item(j, i)
            Next
            Ctrl.Item(j, Index) = str
            str = ""
        Next
    End Sub

    ''' <summary>
    ''' Builds a "|"-separated list of the first column that always starts with "|". Rows A and B
    ''' give "||A|B" when AddEmptyValue is True, an extra empty entry at the front, and "|A|B" when
    ''' it is False. With no rows the result is a single space.
    ''' </summary>
    Public Function FetchColumnValue(ByVal sql As String, Optional ByVal AddEmptyValue As Boolean = True) As String
        Dim rs As New ADODB.Recordset
        Dim ColValues As String
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            If AddEmptyValue = True Then ColValues = "|"
            Do Until rs.EOF
                ' ColValues can be unset here only before the first row when AddEmptyValue is
                ' False; both branches add the same "|" plus value.
                If ColValues = "" Then
                    ColValues = "|" & rs.Fields(0).Value
                Else
                    ColValues = ColValues & "|" & rs.Fields(0).Value
                End If
                rs.MoveNext()
            Loop
            FetchColumnValue = ColValues
        End If
        rs.Close()
        If Len(FetchColumnValue) = 0 Then FetchColumnValue = " "
    End Function

    ''' <summary>
    ''' Returns the first field of the first row as a Long, or 0 when the query returns no rows, so
    ''' a result of 0 cannot be told apart from a stored 0.
    ''' </summary>
    Public Function FetchID(ByVal str As String) As Long
        Dim rs As New ADODB.Recordset
        rs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            FetchID = rs.Fields(0).Value
        Else
            FetchID = 0
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Formats with the system's long date pattern.
    ''' </summary>
    Public Function FormatDate(ByVal dt As Date) As String
        Dim arr As Object
        arr = Split(dt, "/")
        FormatDate = FormatDateTime(dt, DateFormat.LongDate)
    End Function
    ''' <summary>
    ''' Long date and long time from the system's regional settings, joined by a space.
    ''' </summary>
    Public Function FormatDateAlongTime(ByVal dt As Date) As String
        Dim arr As Object
        arr = Split(dt, "/")
        FormatDateAlongTime = FormatDateTime(dt, DateFormat.LongDate) & " " & FormatDateTime(dt, DateFormat.LongTime)
    End Function

    ''' <summary>
    ''' Shows the PopUpNotes text of the matching row when it is not blank. The ID is compared as a
    ''' quoted text literal, TableName and ColName go into the SQL as given, and only the first
    ''' matching row is read.
    ''' </summary>
    Public Sub CheckPopUpNotesForCustomer(ByVal TableName As String, ByVal ID As Long, ByVal ColName As String)
        Dim rs As New ADODB.Recordset
        rs = Conn.Execute("Select PopUpNotes from " & TableName & " Where " & ColName & "='" & ID & "'")
        If Not rs.EOF Then
            If Trim(rs.Fields(0).Value) <> "" Then
                MsgBox("Message For Selected Customer" & vbCrLf & rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
            End If
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' As above for a text key, with its single quotes doubled by FixQuotes.
    ''' </summary>
    Public Sub CheckPopUpNotesForCustomerAcNo(ByVal TableName As String, ByVal ID As String, ByVal ColName As String)
        Dim rs As New ADODB.Recordset
        rs = Conn.Execute("Select PopUpNotes from " & TableName & " Where " & ColName & "='" & FixQuotes(ID) & "'")
        If Not rs.EOF Then
            If Trim(rs.Fields(0).Value) <> "" Then
                MsgBox("Message For Selected Customer" & vbCrLf & rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
            End If
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' General form of the two checks above: the Type word names the record kind in the message,
    ''' e.g. "Message For Selected Item".
    ''' </summary>
    Public Sub CheckPopUpNotes(ByVal TableName As String, ByVal code As String, ByVal ColName As String, ByVal Type As String)
        Dim rs As New ADODB.Recordset
        rs = Conn.Execute("Select PopUpNotes from " & TableName & " Where " & ColName & "='" & FixQuotes(code) & "'")
        If Not rs.EOF Then
            If Trim(rs.Fields(0).Value) <> "" Then
                MsgBox("Message For Selected " & Type & vbCrLf & rs.Fields(0).Value, MsgBoxStyle.Information, AppTitle)
            End If
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Returns False when exactly NoOfDigits characters follow the first "." and True otherwise,
    ''' including when there is no point. Example with the default 2: "12.34" gives False, while
    ''' "12.3" and "12.345" give True.
    ''' </summary>
    Public Function CheckLength(ByVal TextValue As String, Optional ByVal NoOfDigits As Integer = 2) As Boolean
        Dim blResult As Boolean = True
        Dim iStartPos As Integer = InStr(TextValue, ".", CompareMethod.Text)
        If iStartPos > 0 Then
            If Len(Mid(TextValue, iStartPos + 1, Len(TextValue))) = NoOfDigits Then
                blResult = False
            Else
            End If
        Else
        End If
        Return blResult
    End Function
    ''' <summary>
    ''' Doubles single quotes so a text value can sit inside a '...' SQL literal, e.g. O'Brien
    ''' becomes O''Brien.
    ''' </summary>
    Public Function FixQuotes(ByVal str As String) As String
        Return Replace(str, "'", "''")
    End Function
    ''' <summary>
    ''' Allocates an ID from the PrimaryKeyMax_IDS counter row of TableName. It reads the counter,
    ''' then increments it only if it still holds the value read, with Affected receiving the number
    ''' of rows updated. If another session moved the counter in between, Affected is 0 and the loop
    ''' reads again. The value read is returned, so with a stored 41 the caller gets 41 and the row
    ''' then holds 42. A table with no counter row returns 0 without creating one.
    ''' </summary>
    Public Function GetMaxID(ByVal TableName As String) As Long
        Dim rs As New ADODB.Recordset
        Dim Affected As Object = 0
        Do
            rs = FetchRs("Select UniqueColumnMaxValue from PrimaryKeyMax_IDS where UniqueTableName='" & FixQuotes(TableName) & "'")
            If Not rs.EOF Then
                GetMaxID = rs.Fields(0).Value
                Conn.Execute("Update PrimaryKeyMax_IDS set UniqueColumnMaxValue=UniqueColumnMaxValue+1 where UniqueTableName='" & FixQuotes(TableName) & "' and UniqueColumnMaxValue=" & GetMaxID, Affected)
            Else
                GetMaxID = 0
                Affected = 1
            End If
            rs.Close()
        Loop Until CLng(Affected) <> 0
    End Function

    ''' <summary>
    ''' Sets the grid's style palette: white normal rows, (174, 203, 232) alternate rows, (129, 173,
    ''' 220) fixed cells, and the form background for the focus cell and empty area, with black text
    ''' except white highlighted text.
    ''' </summary>
    Public Sub SetGridColors(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        grd.Styles.Normal.BackColor = Color.White
        grd.Styles.Alternate.BackColor = Color.FromArgb(174, 203, 232)
        grd.Styles.Fixed.BackColor = Color.FromArgb(129, 173, 220)
        grd.Styles.Focus.BackColor = Color.FromArgb(223, 239, 255)
        grd.Styles.EmptyArea.BackColor = Color.FromArgb(223, 239, 255)
        grd.Styles.Normal.ForeColor = Color.Black
        grd.Styles.Alternate.ForeColor = Color.Black
        grd.Styles.Fixed.ForeColor = Color.Black
        grd.Styles.Focus.ForeColor = Color.Black
        grd.Styles.Highlight.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Cuts the grid to two rows, the fixed row and one data row, and numbers row 1 as 1; rows past
    ''' row 1 are removed while row 1's other cells keep their contents.
    ''' </summary>
    Public Sub IntialiseGrid(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim n As Integer
        Try
            grd.Rows.Count = 2
            For n = 1 To grd.Rows.Count - 1
                grd.Item(n, 1) = n
            Next
        Catch
            MsgBox("Error in Intialising the Grid", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False, after a message, when the grid has only one row, or exactly two rows with an
    ''' empty ColNum cell in row 1; with more rows it returns True without looking at any cell. An
    ''' exception shows a message and leaves the result True.
    ''' </summary>
    Public Function Check_Null_Grid(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal ColNum As Integer, ByVal GridType As String) As Boolean
        Check_Null_Grid = True
        Try
            If grd.Rows.Count = 1 Then
                MsgBox("Atleast one " & GridType & " has to be defined", MsgBoxStyle.Information, AppTitle)
                Check_Null_Grid = False
                Exit Function
            End If
            If grd.Rows.Count = 2 Then
                If Len(grd.Item(1, ColNum)) = 0 Then
                    MsgBox("Atleast one " & GridType & " has to be defined", MsgBoxStyle.Information, AppTitle)
                    Check_Null_Grid = False
                    Exit Function
                End If
            End If

        Catch
            MsgBox("Error in Validating Null", MsgBoxStyle.Information, AppTitle)
        End Try
    End Function

    ''' <summary>
    ''' Adds a General_ReasonList row for the reason and table when none exists. The keyset,
    ''' optimistic recordset from FetchRs is what allows AddNew and Update on the query result.
    ''' Failures are swallowed here, but a failed query has already been shown by FetchRs before it
    ''' rethrew.
    ''' </summary>
    Public Sub CheckCustomerTypeDiscExists(ByVal TableLinked As String, ByVal ReasonValue As String)
        Try
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Select * from General_ReasonList where TableLinkedTo='" & FixQuotes(TableLinked) & "' and Reason='" & FixQuotes(ReasonValue) & "'")
            If rs.EOF Then
                rs.AddNew()
                rs.Fields("Reason").Value = ReasonValue
                rs.Fields("TableLinkedTo").Value = TableLinked
                rs.Update()
            End If
            rs.Close()
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True, after a message, when the query finds no rows, meaning the value checked is
    ''' not among the defined ones; a query with any row returns False.
    ''' </summary>
    Public Function GridComboEdited(ByVal Qry As String) As Boolean
        Dim AlreadyEdited As Boolean = False
        Dim rs As New ADODB.Recordset
        rs = FetchRs(Qry)
        If rs.EOF Then
            MsgBox("Plesae select the defined values", MsgBoxStyle.Information, AppTitle)
            AlreadyEdited = True
        End If
        rs.Close()
        Return AlreadyEdited
    End Function

    ''' <summary>
    ''' Copies the VAT rate of the first row with Standard = 1 into StandardVATPercentage and
    ''' returns True. With no such row it shows a message and leaves through Exit Function before
    ''' any Return, so the function yields its default of False.
    ''' </summary>
    Public Function GetVATPercentageDefined() As Boolean
        Dim bresult As Boolean = True
        Dim rs As New ADODB.Recordset
        rs = FetchRs("Select VAT_Percentage from VAT_MASTER Where Standard=1")
        If Not rs.EOF Then
            StandardVATPercentage = rs.Fields(0).Value
        Else
            MsgBox("Please define the VAT Percentage which is standard", MsgBoxStyle.Information, AppTitle)
            bresult = False
            rs.Close()
            Exit Function
        End If
        rs.Close()
        Return bresult
    End Function

    ''' <summary>
    ''' Same pattern as GetVATPercentageDefined for the first Br_Code of Branch_Information, stored
    ''' in gBranchCode.
    ''' </summary>
    Public Function GetBranchCodeDefined() As Boolean
        Dim bresult As Boolean = True
        Dim rs As New ADODB.Recordset
        rs = FetchRs("Select Br_Code from Branch_Information")
        If Not rs.EOF Then
            gBranchCode = rs.Fields(0).Value
        Else
            MsgBox("Please define the Branch Code Information", MsgBoxStyle.Information, AppTitle)
            bresult = False
            rs.Close()
            Exit Function
        End If
        rs.Close()
        Return bresult
    End Function

    ''' <summary>
    ''' Joins the first column of every row into a quoted, comma-separated list in the form a SQL IN
    ''' (...) clause takes, doubling single quotes in each value. Example: rows O'Neil and Smith
    ''' give 'O''Neil','Smith'. With no rows the result is Nothing.
    ''' </summary>
    Public Function GetList_OfValues(ByVal Query As String) As String
        Dim Values As String
        Dim ValueList As String
        Dim rs As New ADODB.Recordset
        rs = FetchRs(Query)
        If Not rs.EOF Then
            While Not rs.EOF
                If ValueList = "" Then
                    ValueList = "'" & FixQuotes("" & rs.Fields(0).Value) & "'"
                Else
                    ValueList = ValueList & ",'" & FixQuotes("" & rs.Fields(0).Value) & "'"
                End If
                rs.MoveNext()
            End While
        End If
        Values = ValueList
        rs.Close()
        Return Values
    End Function
End Module
