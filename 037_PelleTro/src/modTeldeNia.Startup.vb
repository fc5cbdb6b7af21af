' Holds the shared start-up, settings, database and input-checking routines that forms call. Main
' builds the main form and shows it modally, so the program runs while that form stays open.
' OpenConnection first calls GetAppInfo, which fills the shared Appinfo array and the db
' properties from the app settings, and then opens Conn from those entries. FetchRs and the Fill
' routines read through Conn, so OpenConnection must run first; GetDataSet and LoadDataTable use
' conn_sql, opened by Open_SqlConnection1. The validators check text or single key presses, show a
' message box on bad input, and return or set a value that tells the caller whether to accept it.
Option Strict Off
Option Explicit On
Imports ECRUtilATLLib.ECRUtilWL
Imports ECRUtilATLLib.ECRUtilPWR
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO
Partial Module modTeldeNia




    ''' <summary>
    ''' Pads or cuts a line so a price marked by Chr(156) sits right-aligned in 20 columns. For
    ''' "Cola" &amp; Chr(156) &amp; "1.50" (9 characters), the marker is at 5 and Chrw_len is 5, so
    ''' the result is "Cola" + 11 spaces + the 5-character price. That is 20 wide, and the marker
    ''' becomes a space at the end. A longer name is cut to 20 - Chrw_len characters. Text without
    ''' the marker is returned unchanged apart from the line-break replacement.
    ''' </summary>
    Public Function GetLineDisplayText(ByVal str As String) As String
        Try
            ' Line breaks become spaces so that the text stays on one display line.
            str = Replace(str, Chr(10), " ")
            str = Replace(str, Chr(13), " ")
            str = Replace(str, Chr(13) & Chr(10), " ")
            Dim price_start_pos As Integer = InStr(str, Chr(156))
            Dim Chrw_len As Integer
            If price_start_pos > 0 Then
                Chrw_len = Len(Mid(str, price_start_pos, Len(str)))
                Dim str1 As String = Mid(str, 1, price_start_pos - 1)
                Dim line_width As Integer = 20
                If Len(str) > 20 Then
                    ' The name keeps only as many characters as the price leaves free, so name
                    ' plus price fills exactly 20 columns.
                    GetLineDisplayText = Mid(str1, 1, 20 - Chrw_len) & Mid(str, price_start_pos, Len(str))
                Else
                    GetLineDisplayText = Mid(str1, 1, 20 - Chrw_len) & Space(20 - Len(str)) & Mid(str, price_start_pos, Len(str))
                End If
                If Len(str) > line_width Then
                    GetLineDisplayText = Mid(str1, 1, line_width - Chrw_len) & Mid(str, price_start_pos, Len(str))

                Else
                    GetLineDisplayText = Mid(str1, 1, line_width - Chrw_len) & Space(20 - Len(str)) & Mid(str, price_start_pos, Len(str))
                End If
            Else
                'added case when price symbol not appended to show price right aligned.
                GetLineDisplayText = str
            End If
            ' The marker was only a position mark, so it is turned into a space after the layout
            ' is done.
            GetLineDisplayText = Replace(GetLineDisplayText, Chr(156), " ")
        Catch ex As Exception
            ' If anything fails, for example a price part longer than 20 so that Mid gets a
            ' negative length, the message is shown and the function returns Nothing.
            MsgBox(Err.Description, vbInformation, AppTitle)
        End Try
    End Function

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for dialogs, the clipboard
    ''' and COM controls such as the ADO objects used here.
    ''' </summary>
    <STAThread()>
    Public Sub Main()
        Try
            ' A main form created earlier is reused rather than replaced.
            If NewMainScreen Is Nothing Then
                NewMainScreen = New frmMain
            End If
            NewMainScreen.Left = 0
            NewMainScreen.Top = 0
            ' This shared query selects each customer's details and three outstanding totals:
            ' unpaid sales, unpaid appointments not yet tied to a sale, and unpaid refunds. Each
            ' total is wrapped in isNull so it reads 0 when there are no rows. It ends after "from
            ' Customers " with a trailing space, so any clause added later joins on cleanly.
            gCustomer_DetailsQuery = "Select Customers.CompanyName,Customers.Customer_Title,Customer_FirstName,Customer_LastName,Customer_Address,Customer_AddressLine2,Customer_Town,Customer_PostCode,Credit_Limit,(Select isNull(Sum(TotalBillAmount-ActuallyPaidExcludingCredit),0) from Sales_Mst where  Cust_Id=Customer_AcNo) as SalesDueAmount,(Select isNull(Sum(TotalAmount-ActuallyPaidExcludingCredit),0) from Appointments_Master where  CustomerAccNo=Customer_AcNo  and (SalesID is Null or SalesID=0)) as ServicesDueAmount,(Select isNull(Sum(RefundAmount-RefundActuallyPaidExcludingCredit),0) from Refund_Mst where  CustomerID=Customer_AcNo) as RefundAmt,DoNotDisplayOnReceipt,(Select Flat_Discount from Customer_Types where Customer_TypeId=Customers.Customer_Type) as FlatDiscountPercentage from Customers "
            ' ShowDialog blocks until the main form closes, and Main then returns.
            NewMainScreen.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a request to a fixed public web address gets a response. Any
    ''' exception, including a timeout, a DNS failure or an HTTP error status raised by GetResponse,
    ''' gives False.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim objResp As System.Net.WebResponse
        Dim objWebReq As System.Net.WebRequest
        Try
            Dim objUrl As New System.Uri("http://www.google.com/")
            objWebReq = System.Net.WebRequest.Create(objUrl)
            objResp = objWebReq.GetResponse()
            ' Closing the response frees the underlying network connection.
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            objWebReq = Nothing
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The four db properties are copies of Appinfo entries 2, 3, 15 and 16, set at the end of
    ''' GetAppInfo.
    ''' </summary>
    Public Property dbUserName() As String

    Public Property dbPwd() As String


    Public Property dbserverName() As String


    Public Property dbDatabase() As String

    ''' <summary>
    ''' Runs GetAppInfo on every call, so the connection string always reflects the current app
    ''' settings.
    ''' </summary>
    Public Sub OpenConnection()
        GetAppInfo()
        ' Conn must already hold an ADODB.Connection; this line only opens it. Appinfo(16) is the
        ' database name GetAppInfo fills in.
        Conn.Open("Driver={SQL Server};Server=" & Appinfo(15) & ";Database=" & Appinfo(16) & ";Uid=" & Appinfo(2) & ";Pwd=" & Appinfo(3))
        ' ADO counts CommandTimeout in seconds: a command may run for a minute.
        Conn.CommandTimeout = 60
    End Sub

    ''' <summary>
    ''' Works only by side effect on shared state: it fills Appinfo, AppTitle, the cash-drawer
    ''' globals and the db and MSRNAME properties, and sets no return value.
    ''' </summary>
    Public Function GetAppInfo() As String
        Dim appSettings As System.Collections.Specialized.NameValueCollection
        appSettings = System.Configuration.ConfigurationSettings.AppSettings
        ' Splitting a run of backticks gives an array of empty strings, one more than the
        ' backticks. Fixed indices such as 15, 16 and 17 can then be assigned without resizing.
        Appinfo = Split("```````````````````````````````````````````````````````````", "`")
        AppTitle = appSettings.Get("ApplicationTitle")
        Appinfo(15) = appSettings.Get("ServerName")
        Appinfo(16) = appSettings.Get("DBName")
        ' The login pair is chosen by a case-sensitive check of the application title for a fixed
        ' marker. A missing title makes InStr return 0, so that case takes the Else login.
        If InStr(AppTitle, "WOWPOS", CompareMethod.Binary) > 0 Then
            Appinfo(2) = "WOWPOS"
            Appinfo(3) = "<WOWPOS_DB_PASSWORD>"
        Else
            Appinfo(2) = "TeldeNia"
            Appinfo(3) = "<DB_PASSWORD>"
        End If
        Appinfo(4) = appSettings.Get("TillNo")
        ' An OPOS line display: its brand (Toshiba, Epson or IBM) and device name.
        Appinfo(5) = appSettings.Get("DisplayBrand")
        Appinfo(6) = appSettings.Get("DisplayDeviceName")
        Appinfo(9) = appSettings.Get("DisplayPort")
        Appinfo(10) = appSettings.Get("DisplayText")
        ' Entries 10 and 11 both receive the same DisplayText setting.
        Appinfo(11) = appSettings.Get("DisplayText")
        Appinfo(17) = appSettings.Get("DisplayStatus")
        gCashDrawerPort = appSettings.Get("CashDrawerPort")
        gCashDrawerBrandName = appSettings.Get("CashDrawerBrand")
        ' These copies must come after the Appinfo entries above are filled, or the properties
        ' would hold empty strings.
        dbUserName = Appinfo(2)
        dbserverName = Appinfo(15)
        dbPwd = Appinfo(3)
        dbDatabase = Appinfo(16)
        ' A setting missing from the config leaves the matching entry or property as Nothing.
        MSRNAME = appSettings.Get("SwipeCardDeviceName")
    End Function


    Public Property MSRNAME() As String


    ''' <summary>
    ''' Closes a recordset left open by a failed save, first dropping an edit it still holds.
    ''' </summary>
    Public Sub CloseRecordset(ByVal rs As ADODB.Recordset)
        If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            ' Any pending edit is discarded first, so the close does not save or stumble over a
            ' half-made change.
            If rs.EditMode <> ADODB.EditModeEnum.adEditNone Then rs.CancelUpdate()
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the query on the shared Conn with a dynamic cursor and optimistic locking, so callers
    ''' can edit and update rows through the result. Conn must already be open.
    ''' </summary>
    Public Function FetchRs(ByVal str As String) As ADODB.Recordset
        Try
            FetchRs = New ADODB.Recordset
            If FetchRs.State = ADODB.ObjectStateEnum.adStateOpen Then FetchRs = Nothing
            ' If Open fails, the message is shown and the error is raised again to the caller,
            ' instead of handing back a recordset that was never opened.
            FetchRs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            ' Rethrowing keeps the original error for the caller after the user has seen it.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Runs a query on a second shared connection, conn_otherdb. Only the Driver part is added
    ''' here, so connstr must supply the server, database and login.
    ''' </summary>
    Public Function FetchRs_otherdb(ByVal str As String, ByVal connstr As String) As ADODB.Recordset
        Try
            FetchRs_otherdb = New ADODB.Recordset
            If FetchRs_otherdb.State = ADODB.ObjectStateEnum.adStateOpen Then FetchRs_otherdb = Nothing
            connstr = "Driver={SQL Server};" & connstr
            ' The connection is opened only once. Later calls reuse it while it stays open and
            ' ignore a different connstr, so reaching another database requires closing
            ' conn_otherdb first.
            If conn_otherdb Is Nothing Then
                conn_otherdb = New ADODB.Connection
                conn_otherdb.Open(connstr)
            Else
                If conn_otherdb.State <> ADODB.ObjectStateEnum.adStateOpen Then conn_otherdb.Open(connstr)
            End If

            FetchRs_otherdb.Open(str, conn_otherdb, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            ' Errors are shown and not rethrown. The caller then gets the recordset made above,
            ' never opened, so it should check State before reading.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function


    ''' <summary>
    ''' Decides whether a key press may enter an amount box: True lets the key through, False
    ''' refuses it. MaxLength caps the whole-number digits and Dcml caps the decimals.
    ''' </summary>
    Public Function AmountKeyPress(ByVal Textbox As TextBox, ByVal KeyChar As String, ByVal MaxLength As Integer, ByVal Dcml As Integer) As Boolean

        ' Backspace is always accepted, whatever the text.
        If KeyChar = Chr(8) Then
            AmountKeyPress = True
            Exit Function
        End If

        If Char.IsDigit(KeyChar) Or KeyChar = "." Then
            If Textbox.SelectedText <> "" Then
                ' Any selection is cleared before the checks below, even when the key is then
                ' refused.
                Textbox.SelectedText = ""
            End If
            ' In an empty box a leading "." is refused, and a digit is accepted.
            If Textbox.Text = "" Then
                If KeyChar = "." Then
                    Return False
                End If
            Else
                Select Case KeyChar
                    Case "."
                        ' Once the box has text, a digit is accepted unless the text is a single
                        ' zero. A second "." is refused.
                        If Textbox.Text.IndexOf(".") >= 0 Then
                            Return False
                        End If
                End Select
                If Textbox.Text = "0" Then
                    If KeyChar <> "." Then
                        Return False
                    End If
                End If
            End If
            ' A digit may take the part before the dot up to MaxLength digits, the part after
            ' it up to Dcml, by the side of the caret.
            If Char.IsDigit(KeyChar) Then
                Dim DotPos As Integer = Textbox.Text.IndexOf(".")
                If DotPos >= 0 AndAlso Textbox.SelectionStart > DotPos Then
                    If Textbox.Text.Length - DotPos - 1 >= Dcml Then Return False
                ElseIf If(DotPos >= 0, DotPos, Textbox.Text.Length) >= MaxLength Then
                    Return False
                End If
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks a finished amount by its length and shows the first rule broken, then focuses the
    ''' box. For example, "0", "05", "0.", "0.0" and "0.00" are refused and "0.5" passes. An empty
    ''' box skips every branch and returns True.
    ''' </summary>
    Public Function Vldn_CheckAmount(ByVal TextBox As Windows.Forms.TextBox, ByVal Name As String) As Boolean
        Dim strcheckamount As String
        strcheckamount = TextBox.Text
        If strcheckamount.Length = 1 Then
            If strcheckamount = "0" Or strcheckamount = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
                "First Character can't be  '0'  or  '.'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
        ElseIf strcheckamount.Length = 2 Then
            If strcheckamount.Substring(0, 1) = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
                "First Character can't be   '.'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If strcheckamount.Substring(0, 1) = "0" And strcheckamount.Substring(1, 1) = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
                "Enter Number after  '.'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If strcheckamount.Substring(0, 1) = "0" And strcheckamount.Substring(1, 1) <> "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
                "First Character can't be   '0'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
        ElseIf strcheckamount.Length = 3 Then
            If strcheckamount.Substring(0, 1) = "0" And strcheckamount.Substring(1, 1) <> "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
    "First Character can't be   '0'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If strcheckamount.Substring(0, 1) = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
                "First Character can't be   '.'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
            ' With three characters and a leading "0", only a dot can sit in the middle, so this
            ' catches "0.0".
            If strcheckamount.Substring(0, 1) = "0" And strcheckamount.Substring(2, 1) = "0" Then
                MsgBox(Name & " - Please enter numeric value." & vbCrLf & _
                "Enter any number other then  '0'  after  '.'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
        ElseIf strcheckamount.Length > 3 Then
            If strcheckamount.Substring(0, 1) = "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
                "First Character can't be   '.'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If strcheckamount.Substring(0, 1) = "0" And strcheckamount.Substring(1, 1) <> "." Then
                MsgBox(Name & " - Please enter correct numeric value." & vbCrLf & _
                "First Character can't be   '0'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
            If strcheckamount.Substring(0, 1) = "0" And strcheckamount.Substring(2, 1) = "0" And strcheckamount.Substring(3, 1) = "0" Then
                MsgBox(Name & " - Please enter numeric value." & vbCrLf & _
                "Last Character can't be   '0'  in this case.", vbInformation, AppTitle)
                TextBox.Focus()
                Return False
            End If
            ' The two-decimal limit is checked only at this length: "1.234" is refused, while a
            ' three-character text can hold at most one decimal anyway.
            If strcheckamount.IndexOf(".") >= 0 Then
                If strcheckamount.Substring(strcheckamount.IndexOf(".") + 1).Length > 2 Then
                    MsgBox(Name & " - " & "Only two numbers are allowed after decimal point.", vbInformation, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
            End If
        End If
        Dim i As Integer
        ' Last, every character must be a digit or a dot. Char.IsNumber also accepts other Unicode
        ' number characters.
        For i = 1 To strcheckamount.Length
            If strcheckamount.Substring(i - 1, 1) = "." Then
            Else
                If Not Char.IsNumber(strcheckamount.Substring(i - 1, 1)) Then
                    MsgBox(Name & " - Please enter numeric value.", vbInformation, AppTitle)
                    TextBox.Focus()
                    Return False
                End If
            End If
        Next i
        Return True
    End Function

    ''' <summary>
    ''' Returns True when the given character is a decimal digit.
    ''' </summary>
    Public Function ValidateForNumbers(ByVal ascii As String) As Boolean
        Dim bValidate As Boolean
        bValidate = True
        If Not (Char.IsDigit(ascii)) Then
            bValidate = False
        End If
        Return bValidate
    End Function

    ''' <summary>
    ''' Same as ValidateForNumbers, but it uses the wider Char.IsNumber test and also accepts ".".
    ''' </summary>
    Public Function ValidateForFloatNumbers(ByVal ascii As String) As Boolean
        Dim bValidate As Boolean
        bValidate = True
        If Not Char.IsNumber(ascii) And ascii <> "." Then
            bValidate = False
        End If
        Return bValidate
    End Function

    Public Function ValidateForEMail(ByVal StrTxt As String) As Boolean

        Dim i, IntCount As Integer
        Dim IntPos As Integer
        IntPos = 1
        ValidateForEMail = True

        If Len(StrTxt) > 0 Then

            ' Each pass finds the next "@" after the previous one. The loop runs once per
            ' character, so it counts every "@" in the text.
            For i = 1 To Len(StrTxt)
                If InStr(IntPos, StrTxt, "@") <> 0 Then
                    IntPos = InStr(IntPos, StrTxt, "@") + 1
                    IntCount = IntCount + 1
                End If
            Next
            If InStr(1, StrTxt, "@") = 0 Or InStr(1, StrTxt, "@") = 1 Or InStr(1, StrTxt, "@") = Len(StrTxt) Then

                ValidateForEMail = False


            ElseIf IntCount > 1 Then

                ValidateForEMail = False

            ElseIf InStr(1, StrTxt, ".") = 0 Or InStr(1, StrTxt, ".") = 1 Or InStr(1, StrTxt, ".") = Len(StrTxt) Then

                ValidateForEMail = False
            Else
            End If
        Else
        End If
    End Function

    ''' <summary>
    ''' Filters a key press by setting e.Handled, where True discards the key. Digits, backspace, a
    ''' leading minus sign and, if AllowDot is set, a single dot pass, and everything else is
    ''' discarded.
    ''' </summary>
    Public Sub onlyNumbers(ByVal txtbox As TextBox, ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal allowNegative As Boolean, ByVal AllowDot As Boolean)

        With txtbox
            Dim curAsciiVal As Integer
            curAsciiVal = Asc(e.KeyChar)
            If curAsciiVal < 48 Or curAsciiVal > 57 Then  ' we are actually testing for 0 to 9 here
                If curAsciiVal = 8 Then
                    e.Handled = False   'backspace is to be ignored
                    Exit Sub
                ElseIf curAsciiVal = 45 And allowNegative And .Text = "" Then
                    e.Handled = False
                    Exit Sub     'negative sign is allowed only in beginning
                ElseIf curAsciiVal = 46 And Not AllowDot Then ' we test for a dot or '.'
                    e.Handled = True
                    Exit Sub
                ElseIf curAsciiVal = 46 Then
                    If InStr(.Text, ".") > 0 Then
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If
                Else
                    e.Handled = True ' since we won't allow anything else
                End If
            Else
                ' A digit typed with any selection removes the selection first.
                If .SelectionLength > 0 Then .SelectedText = ""
                If InStr(.Text, ".") > 0 Then
                    ' With two decimals, as in "12.34" (5 - 3 = 2), a further digit is refused
                    ' when the caret is after the dot.
                    If (.Text.Length - InStr(.Text, ".")) > 1 And .SelectionStart >= InStr(.Text, ".") Then
                        e.Handled = True
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Refuses text holding any listed character, with a message. "Name" also moves focus back to
    ''' the control, "Rmks" does not, and any other Type returns True without checking.
    ''' </summary>
    Public Function Vldn_JnkData(ByVal Type As String, ByVal ControlName As String, ByVal Text As String, ByVal TextBoxName As Windows.Forms.Control) As Boolean
        Dim InvalidChars As String = "`,¬,!,%,^,:,;,~,#,|,"""
        ' The list is split on commas, so each entry is one forbidden character and the comma
        ' itself stays allowed.
        Dim InvalidCharsA As Array = InvalidChars.Split(",")
        Dim InvalidCharsAddress As String = "`,¬,!,%,^,:,;,~,#,|,"""
        Dim InvalidCharsAAddress As Array = InvalidCharsAddress.Split(",")
        Dim i, j As Integer
        If Type = "Name" Then
            For j = 0 To UBound(InvalidCharsA)
                If Text.IndexOf(InvalidCharsA(j)) >= 0 Then
                    MsgBox(ControlName & " - Character (" & InvalidCharsA(j) & ") is not allowed.", MsgBoxStyle.Information, AppTitle)
                    TextBoxName.Focus()
                    Return False
                End If
            Next
        ElseIf Type = "Rmks" Then
            For j = 0 To UBound(InvalidCharsAAddress)
                If Text.IndexOf(InvalidCharsAAddress(j)) >= 0 Then
                    MsgBox(ControlName & " - Character (" & InvalidCharsAAddress(j) & ") is not allowed.", MsgBoxStyle.Information, AppTitle)
                    Return False
                End If
            Next
        Else
        End If
        Return True
    End Function

    ''' <summary>
    ''' Refuses text that is blank after trimming or that starts with a space. Trim already leaves
    ''' non-blank text here, so Substring(0, 1) always has a character to read.
    ''' </summary>
    Public Function Vldn_CheckNotNull(ByVal ctrl As Windows.Forms.Control, ByVal Name As String) As Boolean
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
    ''' Sets KeyAscii to 0 to cancel any key other than a digit, backspace, tab, line feed, carriage
    ''' return or escape. Any error makes it exit with the key unchanged.
    ''' </summary>
    Public Sub ValidateForNumber(ByRef KeyAscii As Integer)
        On Error GoTo L0
        If InStr(1, "1234567890" + Chr(8) + Chr(9) + Chr(10) + Chr(13) + Chr(27), Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If

        Exit Sub
L0:
        Exit Sub
    End Sub

    ''' <summary>
    ''' Refills the combo from the first column of the query through Conn. A blank first item is
    ''' always added, so the combo holds it even when the query returns no rows and the function
    ''' returns False.
    ''' </summary>
    Public Function FillCombo(ByVal ComboBox As ComboBox, ByVal sql As String) As Boolean
        Dim RsRecord As New ADODB.Recordset

        ComboBox.Items.Clear()
        ComboBox.Items.Add("")
        If RsRecord.State = ADODB.ObjectStateEnum.adStateOpen Then RsRecord.Close()
        ' A static read-only cursor is enough, because the rows are only read forward once.
        RsRecord.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RsRecord.EOF Then
            RsRecord.Close()
            RsRecord = Nothing
            Return False
        Else
            While Not (RsRecord.EOF)
                ' Values are added as ADO returns them, so a NULL column adds a DBNull item.
                ComboBox.Items.Add(RsRecord.Fields(0).Value)
                RsRecord.MoveNext()
            End While
        End If
        RsRecord.Close()
        RsRecord = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Same as FillCombo for a list box, but without the blank first item.
    ''' </summary>
    Public Function FillList(ByVal ComboBox As System.Windows.Forms.ListBox, ByVal sql As String) As Boolean
        Dim RsRecord As New ADODB.Recordset

        ComboBox.Items.Clear()
        If RsRecord.State = ADODB.ObjectStateEnum.adStateOpen Then RsRecord.Close()
        RsRecord.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RsRecord.EOF Then
            RsRecord.Close()
            RsRecord = Nothing
            Return False
        Else
            While Not (RsRecord.EOF)
                ComboBox.Items.Add(RsRecord.Fields(0).Value)
                RsRecord.MoveNext()
            End While
        End If
        RsRecord.Close()
        RsRecord = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Unlike FillList, this does not clear the list, so it appends to the items already there.
    ''' </summary>
    Public Function FillList1(ByVal ComboBox As System.Windows.Forms.ListBox, ByVal sql As String) As Boolean
        Dim RsRecord As New ADODB.Recordset

        If RsRecord.State = ADODB.ObjectStateEnum.adStateOpen Then RsRecord.Close()
        RsRecord.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RsRecord.EOF Then
            RsRecord.Close()
            RsRecord = Nothing
            Return False
        Else
            While Not (RsRecord.EOF)
                ComboBox.Items.Add(RsRecord.Fields(0).Value)
                RsRecord.MoveNext()
            End While
        End If
        RsRecord.Close()
        RsRecord = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Fills a DataSet through conn_sql and closes it again. On failure it shows the message,
    ''' closes and returns Nothing.
    ''' </summary>
    Public Function GetDataSet(ByVal qry As String) As DataSet
        Try

            Call Open_SqlConnection1()
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter(qry, conn_sql)
            ' SqlCommand counts CommandTimeout in seconds, so this allows 60000 seconds.
            da.SelectCommand.CommandTimeout = 60000
            da.Fill(ds)
            Close_SqlConnection1()
            Return ds
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            Close_SqlConnection1()
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Has no error handler, so query errors reach the caller. Tables(0) throws if the query
    ''' returns no result set.
    ''' </summary>
    Public Function LoadDataTable(ByVal qry As String) As DataTable
        Call Open_SqlConnection1()
        Dim da As New SqlDataAdapter(qry, conn_sql)
        da.SelectCommand.CommandTimeout = 60000
        Dim ds As New DataSet
        da.Fill(ds)
        da.Dispose()
        Return ds.Tables(0)
    End Function

End Module
