' Holds a large set of till and screen settings as module-wide properties, mostly text flags, a
' few of them wrapping module-level fields so those values are reachable under these names.
' Alongside them sit small shared helpers: one turns a digit count into its largest number, one
' resizes a control's font, three append to a database log table or text files, and others trim
' leading lines, build a timestamp, or join query results into a quoted list. The cash-drawer
' check calls OpenCashDrawerNew, then reads CashDrawerStatus1, so that flag's value after the call
' decides the result.
Imports System.Data.SqlClient
Imports ADODB
Imports JalvaTro
Imports System.IO
Imports System.Drawing.Printing
Imports System.Management
Imports System.Math
Imports Microsoft.Win32
Imports PelleTro.NewApp
Imports System.ServiceModel

Partial Module modTeldeNia


#Region "Obsatia Beauty"

    ''' <summary>
    ''' Most settings below are stored as text rather than Boolean, so callers compare strings; the
    ''' only test shown is CHECKTOSHIBA_CASHDRAWERSTATUS against "Yes" in CashDrawerStatusCall.
    ''' </summary>
    Public Property GIFTCARDWEBSERVICE As String
    Public Property GIFTCARDSWEBSERVICE_TILL As String
    Public Property HASVOUCHERS As String
    Public Property HASGIFTCARDS As String
    Public Property CustomerOwnVouchers As String
    Public Property CUSTOMERDOESNOT_HASGIFTCARDS As String
    Public Property HasQuickMenus As String
    Public Property TAXTerminology As String
    Public Property PriceType As String
    Public Property showonlyMiscDesc As String
    Public Property DisableCheque As String
    Public Property DisableAccount As String
    Public Property DisableCreditNote As String
    Public Property DisableBankTransfer As String

    ''' <summary>
    ''' Reads and writes the field _2EODRECEIPTS directly, so setting either name changes the same
    ''' value.
    ''' </summary>
    Public Property TWOEODRECEIPTS As String
        Get
            Return _2EODRECEIPTS
        End Get
        Set(ByVal value As String)
            _2EODRECEIPTS = value
        End Set
    End Property

    Public Property WeightInputinGms As String

    ''' <summary>
    ''' Builds a string of len nines and converts it, e.g. len 3 gives "999" and returns 999. With
    ''' len 0 or less the string stays empty, CInt fails, and the swallowed exception leaves the
    ''' Integer default 0. From 10 digits up the value overflows Integer, which is also caught and
    ''' returns 0.
    ''' </summary>
    Public Function CalculateMaxValue(ByVal len As Int16) As Integer
        Dim len1, j As Integer
        Dim str As String
        Try
            len1 = len
            j = 1
            Do While j <= len1
                If str = "" Then
                    str = "9"
                Else
                    str = str & "9"
                End If
                j = j + 1
            Loop
            Return CInt(str)
        Catch
        End Try
    End Function

    Public Property Price_MaxLength As String
    Public Property Qty_MaxLength As String
    Public Property ColorSchemeID As String
    Public Property ArrowsBackGround As String
    Public Property GiftReceiptbyIndividualItem As String
    Public Property PriceCheckonLogin As String

    Public Property TrainingMode As String
    Public Property PriceOverrideafteraddingline As String

    Public Property HideMiscVAT As String
    Public Property GenerateSalesRandomNo As String
    Public Property SalesV1 As String
    Public Property ResetXReadingbyDay As String
    Public Property HasUsersonSalesScreen As String
    Public Property ShowProductBreakdown_SalesSummary As String
    Public Property HasMultiCurrency_CashPayment As String
    Public Property DisplayNewSalesReceipt As String
    Public Property HAS_WHOLESALERECEIPTS As String
    Public Property HASVATRELIEFRECEIPT As String
    Public Property IntialiseReportsFirst As String
    Public Property SecondMonitorPromoDelay As Integer

    Public Property LinkBarcodefromTill As String
    Public Property Reprint_EndofDay As String
    Public Property SECONDCUSTOMERDISPLAY As String
    Public Property SECONDCUSTOMERDISPLAY_PORTNO As String
    Public Property SECONDCUSTOMERDISPLAY_BAUDRATE As String
    Public Property CHECKTOSHIBA_CASHDRAWERSTATUS As String
    Public Property CAPTURELOG_AGERESTRICTION As String
    Public Property FireExactValue_OnCash As String

    Public Property DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY As String

    Public Property Calldelaybetweenreceipts As String

    Public Property ExcludeCategories_SalesSummary As String
    Public Property VATRELIEFOPTION As String
    Public Property ShowTillOption_SalesSummary As String
    Public Property HasLoyalty As String
    Public Property DisplayCurrencyin2decimals_Sales As String
    Public Property SHOWMULTILANGUAGECTRLS_LANG As String
    Public Property SHOWMULTILANGUAGECTRLS As String
    Public Property HideNonMiscVAT As String
    Public Property HIDE_Customeraddrdtls_sales As String
    Public Property USE_STANDARDVAT_PRODUCTVAT As String
    Public Property HASEXPORTCUSTOMER As String

    ''' <summary>
    ''' Held as Decimal, unlike most settings here, so VAT arithmetic can use it without parsing
    ''' text.
    ''' </summary>
    Public Property StandardVATPerc As Decimal
        Get
            Return _StandardVATPERENTAGE
        End Get
        Set(ByVal value As Decimal)
            _StandardVATPERENTAGE = value
        End Set
    End Property

    Public Property HasPaymentOptionOnSalesScreen As String
    Public Property HasSalesSummaryExcel As String
    Public Property HasBiometricOnTill As Boolean
    Public Property ManageExpiryDates As String
    Public Property HOTKEYSFONTSIZE As String
    Public Property TimeRead As Integer
    Public Property DisplayIDonXreport As String
    Public Property HasBaseSalesPriceonProduct As String
    Public Property HasGiftCardModule As String
    Public Property AskForDeliveryCharges As String
    ''' <summary>
    ''' With Hasbold1 left at True the new font is plain Bold, replacing the old style entirely, so
    ''' italic or underline is lost. With False only the size changes and the existing style is
    ''' kept. The Integer size becomes the point size of the new Font.
    ''' </summary>
    Public Sub ChangeControlfont(ByVal ctrl As Control, ByVal size As Integer, Optional ByVal Hasbold1 As Boolean = True)
        If Hasbold1 = True Then
            ctrl.Font = New Font(ctrl.Font.FontFamily, size, FontStyle.Bold)
        Else
            ctrl.Font = New Font(ctrl.Font.FontFamily, size, ctrl.Font.Style)
        End If

    End Sub

    Public Property AfricanCurrency As String
    Public Property ProcessPaymentonPaymentTypeClick As String

    ''' <summary>
    ''' The gcmdpound5, 10, 20 and 50 properties each read and write their own _cmdpound field and
    ''' add no logic.
    ''' </summary>
    Public Property gcmdpound50 As String
        Get
            Return _cmdpound50
        End Get
        Set(ByVal value As String)
            _cmdpound50 = value
        End Set
    End Property

    Public Property gcmdpound5 As String
        Get
            Return _cmdpound5
        End Get
        Set(ByVal value As String)
            _cmdpound5 = value
        End Set
    End Property

    Public Property gcmdpound10 As String
        Get
            Return _cmdpound10
        End Get
        Set(ByVal value As String)
            _cmdpound10 = value
        End Set
    End Property

    Public Property gcmdpound20 As String
        Get
            Return _cmdpound20
        End Get
        Set(ByVal value As String)
            _cmdpound20 = value
        End Set
    End Property

    Public Property Morethen1_TillInstance() As String
    Public Property ExcludePayOut_SalesSummary As String
    Public Property sqlstr As String
    Public Property DonotDisplaySwipeButtononHasBiometric As String
    Public Property HasBiometric As String


    ''' <summary>
    ''' Values are passed through FixQuotes before being placed in the SQL text. Any failure in the
    ''' insert is swallowed, so logging a failure can never raise a second error in the caller.
    ''' </summary>
    Public Sub CaptureFailedLog(ByVal err1 As String, ByVal errmethod As String)
        Try
            ExcuteQry_SqlConn_Scalar("Insert into FailedLog(FailureDesc,FailureMethodScreen) values ('" & FixQuotes(err1) & "','" & FixQuotes(errmethod) & "')")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the file in append mode, which creates it if absent. Each call adds one line beginning
    ''' with the current date and time and a dash. Errors such as a bad path are silently ignored.
    ''' </summary>
    Public Sub WriteTextLog(ByVal path As String, ByVal content As String)
        Try
            Dim fs As New StreamWriter(path, True)
            fs.WriteLine(Date.Now.ToString & "-" & content)
            fs.Close()
            fs = Nothing
        Catch ex As Exception

        End Try


    End Sub

    Public Property WritetotextfileDisplay As String

    Public Property CAPTUREITEMFAULTY As String
    ''' <summary>
    ''' Always writes to drateliolog.txt in the application's startup folder, ignoring any path. The
    ''' timestamp goes at the end of the line, after val1 and proc, unlike WriteTextLog. IO errors
    ''' are swallowed.
    ''' </summary>
    Public Sub Write_ChipandPin_Log(ByVal val1 As String, ByVal proc As String)
        Dim successLog As StreamWriter
        Dim filePath As String
        Try
            If Not File.Exists(Application.StartupPath + "\drateliolog.txt") Then
                File.Create(Application.StartupPath + "\drateliolog.txt").Close()
            End If
            successLog = New StreamWriter(Application.StartupPath + "\drateliolog.txt", True)
            successLog.WriteLine(val1 & " -- " & proc & " -- " & Date.Now.ToString)
            successLog.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Property combaudrate As Integer
    Public Property SubTaxLevels As String
    Public Property NUMBEROFDIGITSFOREMBEDDEDBARCODE As String
    Public Property HASDUPLICATEREFUNDRECEIPTS As String
    Public Property DisplayVATBreakDownOnReceipt As String
    Public Property EXCHANGEONSALESSCREEN As String
    Public Property CashingUpfromBO As String
    Public Property HODBSETTINGS As String
    Public Property HASMANUALCASHBACK As String

    Public Property weighingBarcodesHasZerosforprice As String
    Public Property WeightCharacters As String
    Public Property CustomerDisplayClosingMessage As String

    Public Property UpperCustomerDisplayLen As String
    Public Property LowerCustomerDisplayLen As String

    Public Property currencySymbol As String
        Get
            Return _CurrencySymbol
        End Get
        Set(ByVal value As String)
            _CurrencySymbol = value
        End Set
    End Property

    Public Property CashDrawerStatus1 As Boolean
    Public Property OnlyTill As Boolean
    Public Property EnableMiscCommission As Boolean

    ''' <summary>
    ''' Split with a limit of splitfrom returns at most splitfrom parts, the last holding all
    ''' remaining text, and the loop leaves str3 at that last part. For "A\nB\nC\nD" with splitfrom
    ''' 2 the parts are "A" and "B\nC\nD", so the first splitfrom-1 lines are dropped. With
    ''' splitfrom 1 the whole string comes back.
    ''' </summary>
    Public Function RemoveAddressLines(ByVal str As String, ByVal splitfrom As Int16) As String
        Dim str1 As Object
        Dim j As Integer
        Dim str3 As String
        str1 = Split(str, vbLf, splitfrom)
        For j = 0 To str1.GetUpperBound(0)
            str3 = str1(j)
        Next
        Return str3
    End Function
    ''' <summary>
    ''' Produces day, month, four-digit year, hour, minute and second run together (ddMMyyyyHHmmss,
    ''' 14 digits). It changes only once a second, so two calls within the same second return the
    ''' same text.
    ''' </summary>
    Public Function getUniqueDateTime() As String
        Dim dtNow As DateTime = Now
        Return dtNow.Day.ToString("00") & dtNow.Month.ToString("00") & dtNow.Year.ToString("0000") & dtNow.Hour.ToString("00") & dtNow.Minute.ToString("00") & dtNow.Second.ToString("00")
    End Function

    ''' <summary>
    ''' Takes the first column of every row, quotes and escapes each value, and joins them with
    ''' commas, e.g. rows A and B give 'A','B', ready for an SQL IN list. A Null field becomes ''
    ''' through the &amp; "" concatenation. When the query returns no rows, list1 is never assigned
    ''' and Nothing is returned.
    ''' </summary>
    Public Function GetList_OfValues(ByVal Query As String) As String
        Dim rs As New ADODB.Recordset
        Dim list1 As String
        rs = FetchRs(Query)

        If rs.EOF = False Then
            While rs.EOF = False

                If list1 = "" Then
                    list1 = "'" & FixQuotes(rs.Fields(0).Value & "") & "'"
                Else
                    list1 = list1 & ",'" & FixQuotes(rs.Fields(0).Value & "") & "'"
                End If
                rs.MoveNext()
            End While
        End If

        GetList_OfValues = list1
        rs.Close()
        rs = Nothing
    End Function


    ''' <summary>
    ''' Returns True only when the setting is "Yes" and CashDrawerStatus1 is True after
    ''' OpenCashDrawerNew runs, in which case the "Cash Drawer Open" dialog is shown first. If the
    ''' status is False, control reaches End Function and the Boolean default False is returned.
    ''' </summary>
    Public Function CashDrawerStatusCall() As Boolean

        If CHECKTOSHIBA_CASHDRAWERSTATUS = "Yes" Then
            OpenCashDrawerNew("Sales", "Sales", True)


            If CashDrawerStatus1 = True Then
                DialogScreen("Cash Drawer Open")

                Return CashDrawerStatus1
            Else

            End If
        Else
            Return False
        End If

    End Function

#End Region

End Module
