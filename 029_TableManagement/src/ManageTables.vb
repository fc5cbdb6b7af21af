' Lays out a grid of toggle buttons on Panel1 for one of three pickers: tables from TableDetails,
' numbered tabs whose count comes from CodeList, or messages from ApplicationMessages. Each Load
' method opens conn if it is closed and builds a roughly square grid of buttons in a 600-unit
' area. It then hands off to a matching resize routine, which reruns the query and rebuilds the
' grid with taller buttons when the first pass left vertical space. Booked tables and tabs are
' then painted AlreadyBookedColor. Clicks toggle button colours and write the selection into
' public fields and SelectedTablesList; picking a tab rechecks it and closes the parent.
Imports ADODB

Public Class ManageTables
    Public SelectedTables As String
    ''' <summary>
    ''' SQL set by the caller before LoadAllTables; each row whose TableNumber equals a button's Tag
    ''' marks that table as booked.
    ''' </summary>
    Public BookingString As String
    ''' <summary>
    ''' Holds the SQL text LoadBookedTabs last ran, not a list of tab numbers.
    ''' </summary>
    Public BookedTabs As String
    Public NoOfSeatsrequired As Int16
    Public conn As Connection = New ADODB.Connection
    ''' <summary>
    ''' The three state colours are only assigned in LoadColors, which must run before any Load
    ''' method; until then all three are the default Color, and the ToString comparisons in the
    ''' click handlers cannot tell the states apart.
    ''' </summary>
    Dim AlreadyBookedColor As Color
    Dim SelectedTablesColor As Color
    Dim AvailableTableColor As Color
    ''' <summary>
    ''' Set by LoadTabNumbers to the row count times the first-pass button height, plus 22.
    ''' </summary>
    Public HeightOfButtons As Integer
    ''' <summary>
    ''' Used by OpenConnection whenever a Load method finds conn closed, so it must be set before
    ''' the first Load call.
    ''' </summary>
    Public Connstr As String
    ''' <summary>
    ''' Tab number chosen through ClickButton1; 0 means none, and BClose_Click only rechecks the tab
    ''' and closes the parent when it is positive.
    ''' </summary>
    Public SelectedTab As Integer
    Public SelectedMeassages, SelectedMeassages1 As String

    Public Sub LoadMessages()
        If conn.State = ADODB.ObjectStateEnum.adStateClosed Then
            OpenConnection()
        End If

        Dim rs As ADODB.Recordset
        Dim i, Cols, Rows As Integer
        Dim wc, hc As Decimal
        Dim LeftPos, TopPos As Integer
        Dim NumberOfRecords As Integer

        rs = New ADODB.Recordset
        rs.Open("Select Message from ApplicationMessages Order By Message", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' A keyset cursor gives a usable RecordCount; with no rows, the panel is left as it was
        ' and nothing else runs.
        If rs.EOF = False Then NumberOfRecords = rs.RecordCount() Else rs.Close() : NumberOfRecords = 0 : Exit Sub

        ' Cols is the square root assigned to an Integer, so it is rounded; Rows adds one when the
        ' division leaves a remainder. Example: 10 messages give Cols 3, 10 Mod 3 = 1, CInt(3.33)
        ' = 3 is not above 3, so Rows = 4.33 rounded to 4, wc = 200 and hc = 150.
        Cols = Math.Sqrt(NumberOfRecords)
        Rows = IIf(NumberOfRecords Mod Cols > 0, IIf(CInt(NumberOfRecords / Cols) > Cols, NumberOfRecords / Cols, NumberOfRecords / Cols + 1), NumberOfRecords / Cols)
        wc = 600 / Cols
        hc = 600 / Rows

        Panel1.Controls.Clear()
        For i = 1 To NumberOfRecords
            ' Wrapping depends on Panel1.Width, not Cols, so the number of buttons per line
            ' follows the panel's real width.
            If LeftPos >= Panel1.Width Then
                LeftPos = 0
                TopPos = TopPos + hc
            End If
            Dim bt As New Button
            bt.Left = LeftPos
            LeftPos = LeftPos + wc
            bt.Width = wc
            bt.Height = hc
            ' The message text is both the Tag and the caption; ClickButton2 builds the selection
            ' lists from the Tag.
            bt.Tag = rs.Fields("Message").Value
            bt.BackColor = AvailableTableColor
            bt.Text = rs.Fields("Message").Value
            bt.Top = TopPos
            bt.FlatStyle = FlatStyle.Popup
            AddHandler bt.Click, AddressOf ClickButton2
            bt.Name = "bt" + i.ToString
            Panel1.Controls.Add(bt)
            rs.MoveNext()
        Next
        rs.Close()
        ' The resize pass reruns the same query because it clears Panel1 and rebuilds every button
        ' from the recordset.
        ResizeButtons_sql(NumberOfRecords, Cols, Rows, wc, hc, "Select Message from ApplicationMessages Order By Message")
    End Sub
    ''' <summary>
    ''' Toggles a message button, then rebuilds both selection strings from scratch in panel order:
    ''' SelectedMeassages as A,B and SelectedMeassages1 as 'A','B'. Only the plain list is shown in
    ''' SelectedTablesList.
    ''' </summary>
    Private Sub ClickButton2(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button
        btn = CType(sender, Button)
        ' Colours are compared by their ToString names; a button in any other colour matches
        ' neither case and is left unchanged.
        Select Case btn.BackColor.ToString
            Case SelectedTablesColor.ToString : btn.BackColor = AvailableTableColor
            Case AvailableTableColor.ToString : btn.BackColor = SelectedTablesColor
        End Select
        SelectedMeassages = ""
        SelectedMeassages1 = ""
        For Each b As Button In Panel1.Controls
            If b.BackColor.ToString = SelectedTablesColor.ToString Then
                If SelectedMeassages = "" Then SelectedMeassages = b.Tag : SelectedMeassages1 = "'" & b.Tag & "'" Else SelectedMeassages = SelectedMeassages + "," & b.Tag : SelectedMeassages1 = SelectedMeassages1 + ",'" & b.Tag & "'"
            End If
        Next
        Me.SelectedTablesList.Text = SelectedMeassages
    End Sub
    ''' <summary>
    ''' Builds one button per tab number from 1 to N, where N is the CodeValue for NoOfTabs, or 50
    ''' when that value is null.
    ''' </summary>
    Public Sub LoadTabNumbers()
        If conn.State = ADODB.ObjectStateEnum.adStateClosed Then
            OpenConnection()
        End If

        Dim bt As Button
        Dim rs As ADODB.Recordset
        Dim i, Cols, Rows As Integer
        Dim wc, hc As Decimal
        Dim LeftPos, TopPos As Integer
        Dim NumberOfRecords As Integer

        rs = New ADODB.Recordset
        rs.Open("Select isNull(CodeValue,50) as NoOfTabs from CodeList where CodeType='CompanyDetail' and CodeSubType='NoOfTabs'", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' No CodeList row means no buttons at all.
        If rs.EOF = False Then NumberOfRecords = rs.Fields("NoOfTabs").Value() Else rs.Close() : NumberOfRecords = 0 : Exit Sub

        Cols = Math.Sqrt(NumberOfRecords)
        Rows = IIf(NumberOfRecords Mod Cols > 0, IIf(CInt(NumberOfRecords / Cols) > Cols, NumberOfRecords / Cols, NumberOfRecords / Cols + 1), NumberOfRecords / Cols)
        wc = 600 / Cols
        hc = 600 / Rows

        Panel1.Controls.Clear()
        For i = 1 To NumberOfRecords
            If LeftPos >= Panel1.Width Then
                LeftPos = 0
                TopPos = TopPos + hc
            End If
            bt = New Button
            bt.Left = LeftPos
            LeftPos = LeftPos + wc
            bt.Width = wc
            bt.Height = hc
            bt.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            ' Tag is the tab number; LoadBookedTabs matches it against OrderNumber, and a click
            ' copies it to SelectedTab.
            bt.Tag = i
            bt.BackColor = AvailableTableColor
            bt.Text = "Tab " & i
            bt.Top = TopPos
            bt.FlatStyle = FlatStyle.Popup
            AddHandler bt.Click, AddressOf ClickButton1
            bt.Name = "bt" + i.ToString
            Panel1.Controls.Add(bt)
        Next
        rs.Close()
        ResizeButtons1(NumberOfRecords, Cols, Rows, wc, hc)
        ' Booked tabs are marked after the resize pass, because that pass clears every button and
        ' recreates it in the available colour.
        LoadBookedTabs()
        ' bt still refers to the last button from the first pass, so this uses hc rather than any
        ' height the resize pass chose.
        HeightOfButtons = Rows * bt.Height + 22
    End Sub
    ''' <summary>
    ''' Colours a tab button AlreadyBookedColor when its number equals the OrderNumber of an open or
    ''' on-hold tab order dated after today's date and before tomorrow's. Both dates are formatted
    ''' by modTeldeNia.FormatDate.
    ''' </summary>
    Private Sub LoadBookedTabs()
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset

        BookedTabs = "Select OrderNumber from TempOrders where TabOrder=1 and OrderStatus in ('OrderOpen','OrderOnHold') and OrderDate>'" & modTeldeNia.FormatDate(Today.Date) & "' and OrderDate<'" & modTeldeNia.FormatDate(DateAdd(DateInterval.Day, 1, Today.Date)) & "'"
        If BookedTabs <> "" Then
            rs.Open(BookedTabs, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.EOF = False Then
                Do Until rs.EOF = True
                    For Each btn As Button In Panel1.Controls
                        ' Exit For stops at the first matching button; Tags are 1 to N, so at most
                        ' one button matches.
                        If btn.Tag = rs.Fields("OrderNumber").Value() Then btn.BackColor = AlreadyBookedColor : Exit For
                    Next
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        End If
    End Sub
    ''' <summary>
    ''' Second layout pass for tabs. h sums the height of every Cols-th control, one per line if
    ''' lines hold Cols buttons. If that total is under 600, the grid is rebuilt with height 600
    ''' divided by the number of lines counted. Example: 5 tabs give Cols 2, Rows 4 and hc 150;
    ''' controls 0, 2 and 4 are counted, h is 450, and the new height is 600/(450/150) = 200.
    ''' </summary>
    Private Sub ResizeButtons1(ByVal Number As Integer, ByVal Cols As Integer, ByVal Rows As Integer, ByVal ColCountwidth As Integer, ByVal ColCountheight As Integer)
        Dim c As Control, h As Integer, j As Integer, rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.Open("Select isNull(CodeValue,50) as NoOfTabs from CodeList where CodeType='CompanyDetail' and CodeSubType='NoOfTabs'", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' Number is overwritten from CodeList, so the count passed in is not used; no row means no
        ' rebuild.
        If rs.EOF = False Then Number = rs.Fields("NoOfTabs").Value() Else rs.Close() : Number = 0 : Exit Sub
        For Each c In Panel1.Controls
            If j Mod Cols = 0 Then h = c.Height + h
            j = j + 1
        Next
        If h < 600 Then
            ' Only the height is stretched; the width is kept, and when h is 600 or more the
            ' first-pass buttons stay.
            ColCountheight = 600 / (h / ColCountheight)
            Dim i As Integer, LeftPos As Integer, TopPos As Integer
            Panel1.Controls.Clear()
            For i = 1 To Number
                If LeftPos >= Panel1.Width Then
                    LeftPos = 0
                    TopPos = TopPos + ColCountheight
                End If
                Dim bt As New Button
                bt.Left = LeftPos
                LeftPos = LeftPos + ColCountwidth
                bt.Width = ColCountwidth
                bt.Height = ColCountheight
                bt.Tag = i
                bt.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                bt.BackColor = AvailableTableColor
                bt.Text = "Tab " & i
                bt.Top = TopPos
                bt.FlatStyle = FlatStyle.Popup
                AddHandler bt.Click, AddressOf ClickButton1
                bt.Name = "bt" + i.ToString
                Panel1.Controls.Add(bt)
            Next
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Builds one button per TableDetails row, ordered by location and then number, with location,
    ''' number and seats in the caption, then marks booked tables from BookingString.
    ''' </summary>
    Public Sub LoadAllTables()
        If conn.State = ADODB.ObjectStateEnum.adStateClosed Then
            OpenConnection()
        End If
        Dim rs As ADODB.Recordset
        Dim bt As Button
        Dim i, Cols, Rows As Integer
        Dim wc, hc As Decimal
        Dim LeftPos, TopPos As Integer
        Dim NumberOfRecords As Integer

        rs = New ADODB.Recordset
        rs.Open("Select TableLocation,TableNumber,MaxSeats from TableDetails Order By TableLocation,TableNumber", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF = False Then NumberOfRecords = rs.RecordCount() Else rs.Close() : NumberOfRecords = 0 : Exit Sub

        Cols = Math.Sqrt(NumberOfRecords)
        Rows = IIf(NumberOfRecords Mod Cols > 0, IIf(CInt(NumberOfRecords / Cols) > Cols, NumberOfRecords / Cols, NumberOfRecords / Cols + 1), NumberOfRecords / Cols)
        wc = 600 / Cols
        hc = 600 / Rows

        Panel1.Controls.Clear()
        For i = 1 To NumberOfRecords
            If LeftPos >= Panel1.Width Then
                LeftPos = 0
                TopPos = TopPos + hc
            End If
            bt = New Button
            bt.Left = LeftPos
            LeftPos = LeftPos + wc
            bt.Width = wc
            bt.Height = hc
            ' Tag holds only TableNumber, so bookings match by number alone, and the first button
            ' with that number is the one marked.
            bt.Tag = rs.Fields("TableNumber").Value
            bt.BackColor = AvailableTableColor
            bt.Text = rs.Fields("TableLocation").Value & vbCrLf & "No:" & rs.Fields("TableNumber").Value & vbCrLf & "Seats:" & rs.Fields("MaxSeats").Value
            bt.Top = TopPos
            bt.FlatStyle = FlatStyle.Popup
            AddHandler bt.Click, AddressOf ClickButton
            bt.Name = "bt" + i.ToString
            Panel1.Controls.Add(bt)
            rs.MoveNext()
        Next
        rs.Close()
        ResizeButtons(NumberOfRecords, Cols, Rows, wc, hc)

        ' BookingString must be set and return a TableNumber column; it runs after ResizeButtons
        ' so the colouring survives the rebuild.
        rs.Open(BookingString, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF = False Then
            Do Until rs.EOF = True
                For Each btn As Button In Panel1.Controls
                    If btn.Tag = rs.Fields("TableNumber").Value() Then btn.BackColor = AlreadyBookedColor : Exit For
                Next
                rs.MoveNext()
            Loop
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Same height-stretching pass as ResizeButtons1, but for table buttons. It rereads
    ''' TableDetails so each rebuilt button gets its caption and Tag from the matching row.
    ''' </summary>
    Private Sub ResizeButtons(ByVal Number As Integer, ByVal Cols As Integer, ByVal Rows As Integer, ByVal ColCountwidth As Integer, ByVal ColCountheight As Integer)
        Dim c As Control, h As Integer, j As Integer, rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.Open("Select TableLocation,TableNumber,MaxSeats from TableDetails Order By TableLocation,TableNumber", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF = False Then Number = rs.RecordCount() Else rs.Close() : Number = 0 : Exit Sub
        For Each c In Panel1.Controls
            If j Mod Cols = 0 Then h = c.Height + h
            j = j + 1
        Next
        If h < 600 Then
            ColCountheight = 600 / (h / ColCountheight)
            Dim i As Integer, LeftPos As Integer, TopPos As Integer
            Panel1.Controls.Clear()
            For i = 1 To Number
                If LeftPos >= Panel1.Width Then
                    LeftPos = 0
                    TopPos = TopPos + ColCountheight
                End If
                Dim bt As New Button
                bt.Left = LeftPos
                LeftPos = LeftPos + ColCountwidth
                bt.Width = ColCountwidth
                bt.Height = ColCountheight
                bt.Tag = rs.Fields("TableNumber").Value
                bt.BackColor = AvailableTableColor
                bt.Text = rs.Fields("TableLocation").Value & vbCrLf & "No:" & rs.Fields("TableNumber").Value & vbCrLf & "Seats:" & rs.Fields("MaxSeats").Value
                bt.Top = TopPos
                bt.FlatStyle = FlatStyle.Popup
                AddHandler bt.Click, AddressOf ClickButton
                bt.Name = "bt" + i.ToString
                Panel1.Controls.Add(bt)
                rs.MoveNext()
            Next
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Message version of the resize pass; the caller's query must return a column named message,
    ''' read in the same order as the first pass.
    ''' </summary>
    Private Sub ResizeButtons_sql(ByVal Number As Integer, ByVal Cols As Integer, ByVal Rows As Integer, ByVal ColCountwidth As Integer, ByVal ColCountheight As Integer, ByVal sql As String)
        Dim c As Control, h As Integer, j As Integer, rs As ADODB.Recordset
        rs = New ADODB.Recordset
        rs.Open(sql, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF = False Then Number = rs.RecordCount() Else rs.Close() : Number = 0 : Exit Sub
        For Each c In Panel1.Controls
            If j Mod Cols = 0 Then h = c.Height + h
            j = j + 1
        Next
        If h < 600 Then
            ColCountheight = 600 / (h / ColCountheight)
            Dim i As Integer, LeftPos As Integer, TopPos As Integer
            Panel1.Controls.Clear()
            For i = 1 To Number
                If LeftPos >= Panel1.Width Then
                    LeftPos = 0
                    TopPos = TopPos + ColCountheight
                End If
                Dim bt As New Button
                bt.Left = LeftPos
                LeftPos = LeftPos + ColCountwidth
                bt.Width = ColCountwidth
                bt.Height = ColCountheight
                bt.Tag = rs.Fields("message").Value
                bt.BackColor = AvailableTableColor
                bt.Text = rs.Fields("message").Value
                bt.Top = TopPos
                bt.FlatStyle = FlatStyle.Popup
                AddHandler bt.Click, AddressOf ClickButton2
                bt.Name = "bt" + i.ToString
                Panel1.Controls.Add(bt)
                rs.MoveNext()
            Next
        End If
        rs.Close()
    End Sub
    Private Sub OpenConnection()
        conn.Open(Connstr)
    End Sub
    Public Sub LoadColors()
        AlreadyBookedColor = Color.Red
        SelectedTablesColor = Color.Green
        AvailableTableColor = Color.White
    End Sub
    ''' <summary>
    ''' Tab click: a booked tab is ignored; otherwise the button toggles, its number becomes
    ''' SelectedTab and BClose_Click runs at once, so one click both picks and confirms.
    ''' </summary>
    Sub ClickButton1(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button
        btn = CType(sender, Button)
        If StrComp(btn.BackColor.ToString, AlreadyBookedColor.ToString, CompareMethod.Text) = 0 Then
            Exit Sub
        End If
        Select Case btn.BackColor.ToString
            Case SelectedTablesColor.ToString : btn.BackColor = AvailableTableColor
            Case AvailableTableColor.ToString : btn.BackColor = SelectedTablesColor
        End Select
        ' Tag is read even when the toggle has just deselected the button, so SelectedTab is
        ' always the tab that was clicked.
        SelectedTab = btn.Tag
        BClose_Click(Me, e)
    End Sub
    ''' <summary>
    ''' Table click toggles the button and rebuilds SelectedTables from all selected buttons; booked
    ''' tables keep their colour because neither case matches them.
    ''' </summary>
    Public Sub ClickButton(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button
        btn = CType(sender, Button)
        Select Case btn.BackColor.ToString
            Case SelectedTablesColor.ToString : btn.BackColor = AvailableTableColor
            Case AvailableTableColor.ToString : btn.BackColor = SelectedTablesColor
        End Select
        LoadTableNumbers()
    End Sub
    ''' <summary>
    ''' Joins the Tags of selected buttons in panel order with single spaces, so tables 3 and 7 give
    ''' "3 7"; with nothing selected the result is an empty string.
    ''' </summary>
    Private Sub LoadTableNumbers()
        SelectedTables = ""
        For Each b As Button In Panel1.Controls
            Dim c As Color
            c = b.BackColor
            If c.ToString = SelectedTablesColor.ToString Then
                If SelectedTables = "" Then SelectedTables = b.Tag Else SelectedTables = SelectedTables + " " & b.Tag
            End If
        Next
        Me.SelectedTablesList.Text = SelectedTables
    End Sub
    ''' <summary>
    ''' When a tab was picked, rechecks the database for a same-day open tab order with that number.
    ''' If one exists, the user is told, booked colours are refreshed, SelectedTab resets to 0 and
    ''' the connection stays open. Otherwise the parent is disposed, but only in the tab case. Then
    ''' conn is closed and released, and SelectedTables is cleared.
    ''' </summary>
    Public Sub BClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BClose.Click
        If SelectedTab > 0 Then
            Dim rs As ADODB.Recordset
            rs = New ADODB.Recordset
            rs.Open("Select OrderNumber from TempOrders where TabOrder=1 and OrderStatus in ('OrderOpen','OrderOnHold') and OrderDate>'" & modTeldeNia.FormatDate(Today.Date) & "' and OrderDate<'" & modTeldeNia.FormatDate(DateAdd(DateInterval.Day, 1, Today.Date)) & "' and OrderNumber=" & SelectedTab, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.EOF = False Then
                MsgBox("Sorry this Tab is already Selected", MsgBoxStyle.Information, "Hospitality")
                LoadBookedTabs()
                SelectedTab = 0
                rs.Close()
                Exit Sub
            Else
                rs.Close()
            End If

            ' SelectedTab is not reset on this path, so it still holds the chosen tab after the
            ' parent is disposed.
            Me.Parent.Dispose()
        End If
        If conn IsNot Nothing AndAlso conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
        ' After this, conn is Nothing, so the Load methods, which read conn.State, need a new
        ' Connection assigned before they run again.
        conn = Nothing
        SelectedTables = ""
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
