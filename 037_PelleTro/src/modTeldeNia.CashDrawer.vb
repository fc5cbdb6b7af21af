' Opens the till's cash drawer by picking a device branch from the configured brand name, and logs
' each open request to the database first. It also converts database values that may be empty,
' translates form captions from language rows, shows dialogs, plays sounds, loads stop data and
' looks up a printer's paper size. The drawer routine shares module state with its callers: it
' clears gPrintedReceipt and CashDrawerStatus1 on entry, and it sets gPrintedReceipt to True once
' a drawer branch has been handed off. The caption walkers call each other recursively through
' nested panels and group boxes, and they reach the grid walker for grid controls.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Security.Cryptography
Imports JalvaTro
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Data.SqlConnection
Imports System.Data.SqlClient

Partial Module modTeldeNia
     'set application properites to groformance in code generation section only in release version of compile

    'DataTable having details of all controls on all screns of application for language conversion purpose


#Region "Other Functions"
    ''' <summary>
    ''' Brand checks run in a fixed order, and the first match opens the drawer and exits. When
    ''' cashdrawerstatus is True and the first brand matches, the call only reads the drawer state
    ''' into CashDrawerStatus1 and returns without logging or opening anything. If no brand matches,
    ''' a non-empty CallingForm selects a per-screen till setting that decides whether a batch file
    ''' is run.
    ''' </summary>
    Public Sub OpenCashDrawerNew(Optional ByVal CallingForm As String = "", Optional ByVal screenType As String = "", Optional ByVal cashdrawerstatus As Boolean = False)
        gPrintedReceipt = False
        CashDrawerStatus1 = False
        ScreenType1 = screenType
        Try
            ' This is the status-only path. If the brand does not match, or the status call
            ' raises, control falls through and the drawer is opened as usual.
            If cashdrawerstatus = True Then
                If gCashDrawerBrandName = "Toshiba" Then
                    Dim strPort As String
                    ' Configured port numbers 1 and 2 are mapped to the port names that clsPOS
                    ' expects for this brand.
                    If gCashDrawerPort = 1 Then strPort = "DRWST"
                    If gCashDrawerPort = 2 Then strPort = "DRWEX"
                    Dim objop As New clsPOS
                    CashDrawerStatus1 = objop.CashDrawerStatus_Toshiba(strPort)
                    Exit Sub
                End If
            End If

        Catch ex As Exception

        End Try
        '12 sep 2012 added to track open cash drawer calls for receipt printing .....range...begin
        Try
            ' The log row is written before any brand dispatch, so every call that gets past the
            ' status path is recorded, even if no branch then opens a drawer. A failed insert
            ' shows a message but does not stop the open.
            ExcuteQry_SqlConn_Scalar("Insert into CashDrawer_Log(CashDrawerDateTime,OpenedBy,OpenedScreen,TillNo) values ('" & FormatDateAlongTime(Date.Now()) & "','" & gUserID & "','" & FixQuotes(ScreenType1) & "','" & FixQuotes(Appinfo(4)) & "')")
        Catch ex As Exception
            MsgBox("Error in recording Cash Drawer details," & Err.Description, MsgBoxStyle.Critical, AppTitle)
        End Try
        '12 sep 2012 added to track open cash drawer calls for receipt printing .....range..end

        If gCashDrawerBrandName = "Toshiba" Then
            Dim strPort As String
            If gCashDrawerPort = 1 Then strPort = "DRWST"
            If gCashDrawerPort = 2 Then strPort = "DRWEX"
            Dim objop As New clsPOS
            objop.OpenCashDrawer(clsPOS.CompanyType.Toshiba, strPort)
            ' Setting gPrintedReceipt after the hand-off tells callers that a drawer branch was
            ' taken; it does not confirm that the device responded.
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "Aures" Then
            Dim objop As New clsPOS
            ' This brand passes a fixed device name instead of the configured port.
            objop.OpenCashDrawer(clsPOS.CompanyType.Aures, "CashPT2100")
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "J2" Then
            Dim objop As New clsPOS
            objop.OpenCashDrawer(clsPOS.CompanyType.J2, gCashDrawerPort)
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "APG" Then
            Dim objop As New clsPOS
            objop.OpenCashDrawer(clsPOS.CompanyType.APG, gCashDrawerPort)
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "Posligne" Then
            Dim objop As New clsPOS
            objop.OpenCashDrawer(clsPOS.CompanyType.Posligne, gCashDrawerPort)
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "Epson" Then
            ' A special port value launches a helper executable from the startup folder with a
            ' hidden window. This branch neither sets gPrintedReceipt nor exits, so control
            ' continues to the CallingForm fallback below.
            If gCashDrawerPort = "SP630CashA" Then 'added for   ticket color otherwise same code for epson cash drawer
                Try
                    Dim attachStartInfo As New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\SP630CashA.exe")
                    attachStartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
                    Dim attachProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(attachStartInfo)
                Catch ex As Exception
                    MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
                End Try
            Else
                Dim objop As New clsPOS
                objop.OpenCashDrawer(clsPOS.CompanyType.Epson, gCashDrawerPort)
                gPrintedReceipt = True
                Exit Sub
            End If
        End If
        If gCashDrawerBrandName = "BatchFileBased" Then
            Dim objop As New clsPOS
            objop.OpenCashDrawer(clsPOS.CompanyType.Other, gCashDrawerPort)
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "Posiflex" Then
            Dim objop As New clsPOS
            ' This brand passes the same CompanyType member as the port-driven branch above, so
            ' the two differ only by the configured port.
            objop.OpenCashDrawer(clsPOS.CompanyType.Epson, gCashDrawerPort)
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "DigiPosD510" Then
            Dim objop As New clsPOS
            objop.OpenCashDrawer(clsPOS.CompanyType.DigiPos, gCashDrawerPort)
            gPrintedReceipt = True
            Exit Sub
        End If
        If gCashDrawerBrandName = "DigiPosA300" Then
            Dim objop As New clsPOS
            objop.OpenCashDrawer(clsPOS.CompanyType.DigiPosA300, gCashDrawerPort)
            gPrintedReceipt = True
            Exit Sub
        End If
        ' This fallback is reached only when no configured brand matched, or when the
        ' helper-executable branch ran.
        If CallingForm <> "" Then
            Try
                ' CallingForm is used as a column name, so each screen can hold its own drawer
                ' setting per till, keyed by Appinfo(4).
                Dim dttillcndf As DataTable = LoadDataTable("Select " & CallingForm & " from TillSettings where TillNo='" & FixQuotes(Appinfo(4)) & "'")
                If dttillcndf.Rows.Count > 0 Then
                    If getStringValue(dttillcndf.Rows(0)(0), True) = "" Then Exit Sub
                    ' Both sides are upper-cased and InStr returns 0 when there is no match. A
                    ' setting without the fixed keyword therefore exits without running the batch
                    ' file or setting gPrintedReceipt.
                    If InStr(UCase(dttillcndf.Rows(0)(0)), UCase("Star"), CompareMethod.Text) = 0 Then Exit Sub
                    Dim attachStartInfo As New System.Diagnostics.ProcessStartInfo(Application.StartupPath & "\cashdrawer.bat")
                    attachStartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
                    Dim attachProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(attachStartInfo)
                    gPrintedReceipt = True
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

#Region "Store Data Assinment"


    ''' <summary>
    ''' Nothing, DBNull and zero-length values all give an empty string, so callers can test against
    ''' "" alone. For example, "  ab " gives "ab" when trimval is True and stays unchanged when it
    ''' is False.
    ''' </summary>
    Public Function getStringValue(ByVal Val As Object, Optional ByVal trimval As Boolean = True) As String
        If Val Is Nothing Then Return ""
        If IsDBNull(Val) Then Return ""
        If Len(Val) = 0 Then Return ""
        If trimval = True Then
            Return Trim(Val)
        Else
            Return Val
        End If
    End Function
    ''' <summary>
    ''' Empty or null inputs give 0. Anything else goes through CType, so text such as "12.5" gives
    ''' 12.5, while non-numeric text raises to the caller.
    ''' </summary>
    Public Function getDecimalValue(ByVal Val As Object) As Decimal
        If Val Is Nothing Then Return 0.0
        If IsDBNull(Val) Then Return 0.0
        If Len(Val) = 0 Then Return 0.0
        Return CType(Val, Decimal)
    End Function
    ''' <summary>
    ''' Empty or null inputs give False. Other values are converted with CType, so an unconvertible
    ''' value raises to the caller.
    ''' </summary>
    Public Function GetBooleanValue(ByVal Val As Object) As Boolean
        If Val Is Nothing Then Return False
        If IsDBNull(Val) Then Return False
        If Len(Val) = 0 Then Return False
        Return CType(Val, Boolean)
    End Function

#End Region
#Region "Other Functions"
''' <summary>
''' Sorting is done through table.DefaultView, which leaves the source table's default view sorted
''' as a side effect. The copy's columns are added by name only, so they get the default string
''' type, and each value is copied by column ordinal. An empty view gives a zero-length row array
''' and an empty copy with the same column names.
''' </summary>
Public Function SortData(ByVal table As DataTable, ByVal sort As String) As DataTable
    Dim dt As New DataTable()

    Dim dv As DataView = table.DefaultView()
    ' " asc" is always appended, so sort should name only the columns. For example, "Name" becomes
    ' "Name asc".
    dv.Sort = sort & " asc"
    Dim rows(dv.Count - 1) As DataRowView
    dv.CopyTo(rows, 0)

    For Each col As DataColumn In dv.Table.Columns
        dt.Columns.Add(col.ColumnName)
    Next

    For Each row As DataRowView In rows
        Dim dr As DataRow = row.Row
        Dim tr As DataRow = dt.NewRow()

        For Each col As DataColumn In dv.Table.Columns
            tr(col.Ordinal) = dr(col.Ordinal)
        Next

        dt.Rows.Add(tr)

    Next
    Return dt
End Function
''' <summary>
''' These are the delimiter and line-break characters stripped from a card-swipe string. For
''' example, "%ABC?" followed by a line break becomes "ABC".
''' </summary>
Public Function RemoveSwipeCardSpecialCharacters(ByVal str As String) As String
        str = Replace(str, "%", "")
        str = Replace(str, "?", "")
        str = Replace(str, "+", "")
        str = Replace(str, ";", "")
        str = Replace(str, vbCrLf, "")
        str = Replace(str, vbCr, "")
        str = Replace(str, vbLf, "")
        Return (str)
    End Function

    Public Property TransId() As String
        Get
            Return _TransId
        End Get
        Set(ByVal value As String)
            _TransId = value
        End Set
    End Property

    Public Property PrintReceiptTo() As String
        Get
            Return _PrintReceiptTo
        End Get
        Set(ByVal value As String)
            _PrintReceiptTo = value
        End Set
    End Property
#End Region
#Region "Show Dialog Screen"
    ''' <summary>
    ''' Returns the first line when firstline is True, otherwise the whole file. Any failure, such
    ''' as a missing file, is swallowed and the function returns Nothing. The first-line form of an
    ''' empty file also returns Nothing.
    ''' </summary>
    Public Function GetFileContents(ByVal file_name As String, Optional ByVal firstline As Boolean = False) As String
        Try
            Dim str As New StreamReader(file_name)
            Dim file_contents As String
            If firstline = True Then
                file_contents = str.ReadLine
            Else
                file_contents = str.ReadToEnd
            End If
            str.Close()
            str.Dispose()
            str = Nothing
            Return file_contents

        Catch
        End Try

    End Function

    ''' <summary>
    ''' Only KnownColor members whose enum value is greater than Transparent are kept. Because str
    ''' starts as Nothing, the result begins with a separator, for example
    ''' "|AliceBlue|AntiqueWhite…", and it is Nothing if no member qualifies.
    ''' </summary>
    Public Function LoadKnownColorsString() As String

        Dim Colors() As String = [Enum].GetNames(GetType(KnownColor))
        Dim str As String
        For Each c As String In Colors
            Dim color As KnownColor = CType([Enum].Parse(GetType(KnownColor), c), KnownColor)
            If color > KnownColor.Transparent Then
                str = str & "|" & c
            End If
        Next c
        Return str
    End Function
    ''' <summary>
    ''' Uses the same filter as LoadKnownColorsString, but adds each name to the combo box in enum
    ''' order instead of joining them.
    ''' </summary>
    Public Sub LoadKnownColors(ByVal cmb As ComboBox)

        Dim Colors() As String = [Enum].GetNames(GetType(KnownColor))
        For Each c As String In Colors
            Dim color As KnownColor = CType([Enum].Parse(GetType(KnownColor), c), KnownColor)
            If color > KnownColor.Transparent Then
                cmb.Items.Add(c)
            End If
        Next c
    End Sub
    Public Sub PlaySound1()
        Try
            Dim SoundFile As String
            SoundFile = Application.StartupPath() & "\ding.wav"

            ' SND_SYNC makes the call wait until the sound ends, so the caller is held for the
            ' clip's length. Errors are swallowed, so a missing wav file passes silently.
            Call PlaySound(SoundFile, 0&, SND_SYNC)
        Catch
        End Try
    End Sub
    Public Sub PlaySound_Error()
        Try
            Dim SoundFile As String
            SoundFile = Application.StartupPath() & "\error.wav"

            ' Plays the error clip with the same synchronous, error-swallowing behaviour as
            ' PlaySound1.
            Call PlaySound(SoundFile, 0&, SND_SYNC)
        Catch
        End Try
    End Sub
    Public Sub SetButtonColor(ByVal bt As Button, ByVal bkclr As System.Drawing.Color, ByVal foreclr As System.Drawing.Color)
        bt.BackColor = bkclr
        bt.ForeColor = foreclr

    End Sub
    ''' <summary>
    ''' When multi-language display is "Yes", the translated text is looked up by screen name and
    ''' English text. The message is escaped for the Select filter, and the original text is shown
    ''' when no row matches.
    ''' </summary>
    Public Sub DialogScreen(ByVal msg As String)
        Dim frm As New frmPopUpMsg
        If SHOWMULTILANGUAGECTRLS = "Yes" Then
            Dim dr() As DataRow = DTMULTLANGCTRLS.Select("ScreenName='Dialog Screen' and InEng='" & FixQuotes(msg) & "'")
            If dr.Length > 0 Then
                frm.lblMsg.Text = getStringValue(dr(0)("LangauageConversion"), True)
            Else
                frm.lblMsg.Text = msg
            End If
        Else
            frm.lblMsg.Text = msg
        End If
        frm.ShowDialog()
    End Sub
#End Region
#Region "Stop supply"
    Public Property HasStop() As Boolean
        Get
            Return _HasStop
        End Get
        Set(ByVal value As Boolean)
            _HasStop = value
        End Set
    End Property


    Public Property StopType() As String
        Get
            Return _StopType
        End Get
        Set(ByVal value As String)
            _StopType = value
        End Set
    End Property


    Public Property StopDate() As Date
        Get
            Return _StopDate
        End Get
        Set(ByVal value As Date)
            _StopDate = value
        End Set
    End Property


    Public Property StopNotes() As String
        Get
            Return _StopNotes
        End Get
        Set(ByVal value As String)
            _StopNotes = value
        End Set
    End Property


    Public Property StopBalance() As Decimal
        Get
            Return _StopBalance
        End Get
        Set(ByVal value As Decimal)
            _StopBalance = value
        End Set
    End Property


    ''' <summary>
    ''' StopType is reset to "I" before the queries, so it keeps that value when no flagged row
    ''' exists. HasStop comes from the first Branch_Information row. The first flagged row then
    ''' fills the notes, date, type and balance in that order. Any exception is swallowed, leaving
    ''' whatever was assigned before it.
    ''' </summary>
    Public Sub CheckStopData()
        Try
            StopType = "I"
            Dim dt As DataTable
            dt = LoadDataTable("Select HasBio from Branch_Information")
            If dt.Rows.Count > 0 Then
                HasStop = CType(dt.Rows(0)(0), Boolean)
            End If
            dt.Dispose()

            dt = LoadDataTable("Select * from [Obsatiaads] where isnull(i,0)=1")

            If dt.Rows.Count > 0 Then
                StopNotes = getStringValue(dt.Rows(0)("AdvNotes"))
                ' A DBNull here cannot be converted to Date. It raises into the catch, so StopType
                ' and StopBalance keep their earlier values.
                StopDate = CType(dt.Rows(0)("AdvConfirmedAt"), Date)
                StopType = getStringValue(dt.Rows(0)("AdvLink"))
                StopBalance = getDecimalValue(dt.Rows(0)("Bal"))
            End If
            dt.Dispose()
        Catch ex As Exception
        End Try
    End Sub


#End Region

    Public Sub CallWarningScreen()
        Dim objfrm As New frmWarningScreen
        objfrm.ShowDialog()
    End Sub


    ''' <summary>
    ''' For each language row, walks the form's top-level controls. Panels, group boxes and grids
    ''' are passed to their own walkers with the full row array. Buttons and labels take the
    ''' translation when their Name matches ControlName and the translation is not empty. Errors
    ''' stop the walk silently.
    ''' </summary>
    Public Sub AddMultiLang_Form(ByVal frm As Form, ByVal dr() As DataRow)
        Try
            Dim i As Integer
            For i = 0 To dr.GetUpperBound(0)
                For Each c As Control In frm.Controls
                    If TypeOf c Is Panel Then
                        AddMultiLang_Pnl(c, dr)
                    ElseIf TypeOf c Is GroupBox Then
                        AddMultiLang_Grp(c, dr)
                    ElseIf TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then
                        AddMultiLang_grd(c, dr)
                    ElseIf (TypeOf c Is Button Or TypeOf c Is Label) And (c.Name = dr(i)("ControlName") And getStringValue(dr(i)("LangauageConversion"), True) <> "") Then
                        c.Text = getStringValue(dr(i)("LangauageConversion"), True)
                    End If
                Next

            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as AddMultiLang_Form for a panel's children, and recurses through nested
    ''' panels and group boxes.
    ''' </summary>
    Public Sub AddMultiLang_Pnl(ByVal pnl As Panel, ByVal dr() As DataRow)
        Dim i As Integer
        Try
            For i = 0 To dr.GetUpperBound(0)
                For Each c As Control In pnl.Controls
                    If TypeOf c Is Panel Then
                        AddMultiLang_Pnl(c, dr)
                    ElseIf TypeOf c Is GroupBox Then
                        AddMultiLang_Grp(c, dr)
                    ElseIf TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then
                        AddMultiLang_grd(c, dr)
                    ElseIf (TypeOf c Is Button Or TypeOf c Is Label) And (c.Name = dr(i)("ControlName") And getStringValue(dr(i)("LangauageConversion"), True) <> "") Then
                        c.Text = getStringValue(dr(i)("LangauageConversion"), True)
                    End If
                Next

            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does the same for a group box's children, calling back into the panel and grid walkers for
    ''' nested containers.
    ''' </summary>
    Public Sub AddMultiLang_Grp(ByVal grp As GroupBox, ByVal dr() As DataRow)
        Dim i As Integer
        Try
            For i = 0 To dr.GetUpperBound(0)
                For Each c As Control In grp.Controls
                    If TypeOf c Is Panel Then
                        AddMultiLang_Pnl(c, dr)
                    ElseIf TypeOf c Is GroupBox Then
                        AddMultiLang_Grp(c, dr)
                    ElseIf TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then
                        AddMultiLang_grd(c, dr)
                    ElseIf (TypeOf c Is Button Or TypeOf c Is Label) And (c.Name = dr(i)("ControlName") And getStringValue(dr(i)("LangauageConversion"), True) <> "") Then
                        c.Text = getStringValue(dr(i)("LangauageConversion"), True)
                    End If
                Next

            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A row is applied only when its ControlName equals this grid's name. Each column whose
    ''' caption equals the English text takes the non-empty translation. This routine has no Try, so
    ''' errors rise to the calling walker's catch.
    ''' </summary>
    Public Sub AddMultiLang_grd(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal dr() As DataRow)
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

    Public Property SOFTWAREVERSION() As String
        Get
            Return _SOFTWAREVERSION
        End Get
        Set(ByVal value As String)
            _SOFTWAREVERSION = value
        End Set
    End Property

    Public Property CurrentlyUnderUse_LoyaltyPoints() As Integer
        Get
            Return _CurrentlyUnderUse_LoyaltyPoints
        End Get
        Set(ByVal value As Integer)
            _CurrentlyUnderUse_LoyaltyPoints = value
        End Set
    End Property

    ''' <summary>
    ''' This is the same as DialogScreenCall except that it sets setButtonColors before showing. The
    ''' return value is whatever the dialog left in ReturnedString.
    ''' </summary>
    Public Function DialogwithOptions(ByVal msg As String, ByVal displayyes As Boolean, ByVal YesCaption As String, ByVal DisplayNo As Boolean, ByVal NoCaption As String, Optional ByVal displayCancel As Boolean = False) As String
        Dim objerror As New frmdialogForm()
        objerror.DIALOGINPUTS(msg, displayyes, YesCaption, DisplayNo, NoCaption, displayCancel)
        objerror.setButtonColors = True
        objerror.ShowDialog()
        Return objerror.ReturnedString
    End Function
    Public Sub setcontrol_VisibleStatus(ByVal ctrl As Control, ByVal status As Boolean)
        ctrl.Visible = status
    End Sub

    Public Property HASINVOICEEMAIL() As String
        Get
            Return _HASINVOICEEMAIL
        End Get
        Set(ByVal value As String)
            _HASINVOICEEMAIL = value
        End Set
    End Property

    Public Property InvEmailaddr() As String
        Get
            Return _InvEmailaddr
        End Get
        Set(ByVal value As String)
            _InvEmailaddr = value
        End Set
    End Property
    ''' <summary>
    ''' Shows the modal dialog with the requested buttons and returns ReturnedString after it
    ''' closes.
    ''' </summary>
    Public Function DialogScreenCall(ByVal ldisplayText As String, ByVal ldisplayYesButton As Boolean, ByVal lDisplayYesText As String, ByVal ldisplaynoButton As Boolean, ByVal lDisplayNoText As String, Optional ByVal ldisplayCancelButton As Boolean = False) As String
        Dim objfrm As New frmdialogForm
        objfrm.DIALOGINPUTS(ldisplayText, ldisplayYesButton, lDisplayYesText, ldisplaynoButton, lDisplayNoText, ldisplayCancelButton)
        objfrm.ShowDialog()
        Return objfrm.ReturnedString
    End Function

    ''' <summary>
    ''' Finds the first installed printer whose name contains the trimmed input, ignoring case, and
    ''' returns its default paper size RawKind as text. For example, "pos" matches a printer named
    ''' "POS-80 Receipt". An empty name matches nothing and returns "", and an exception returns
    ''' Nothing.
    ''' </summary>
    Public Function getDimensions(ByVal printerName As String) As String
        Try
            Dim Paper As String = ""
            Dim myprint As New System.Drawing.Printing.PrintDocument()
            Dim thePrinterName As String = printerName.Trim()
            For Each strPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If strPrinter.ToUpper().Contains(thePrinterName.ToUpper()) And thePrinterName.Length > 0 Then
                    Dim printset As New System.Drawing.Printing.PrinterSettings()
                    printset.PrinterName = strPrinter
                    Paper = printset.DefaultPageSettings.PaperSize.RawKind
                    Exit For
                End If
            Next
            Return Paper
        Catch : End Try
    End Function
End Module
