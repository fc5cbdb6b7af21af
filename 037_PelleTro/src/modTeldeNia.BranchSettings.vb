' Shared till helpers. GetMaxID hands out record numbers from a counter table. Several routines
' set up, colour and validate C1FlexGrid grids. Others look up or insert reference rows through
' ADODB recordsets and close them before returning. The rest of the module is a set of branch
' setting properties, each wrapping one backing field with no logic. GetVATPercentageDefined is
' the routine that fills StandardVATPercentage from VAT_MASTER.
Imports ADODB
Partial Module modTeldeNia
    ''' <summary>
    ''' Hands out the next record number for a table from the counter row in PrimaryKeyMax_IDS. It
    ''' returns the stored value as it was before the increment, so the counter always holds the
    ''' number the next caller will get. The counter moves on only while it still holds the value
    ''' read, so two tills never get the same number; the one that loses reads again.
    ''' </summary>
    Public Function GetMaxID(ByVal TableName As String) As Long
        ' Stays False only when the guarded update changes nothing, which sends the loop back to
        ' read the counter again.
        Dim done As Boolean
        Do
        ' Reset on every pass, so a table with no counter row ends with 0 as the result.
        GetMaxID = 0
        Dim rs_sql As DataTable = LoadDataTable("Select UniqueColumnMaxValue from PrimaryKeyMax_IDS where UniqueTableName='" & FixQuotes(TableName) & "'")
        Dim intRandomno As Integer = 1
        ' Starts True so that, when no counter row exists, the loop ends after one pass and
        ' returns 0 without creating a row.
        done = True

        If rs_sql.Rows.Count > 0 Then
            ' The value read before the increment is the number handed out, and it is also the
            ' guard value in the update's WHERE clause.
            GetMaxID = rs_sql.Rows(0).Item(0)
            ' Only Sales_Mst, and only when GenerateSalesRandomNo is exactly "Yes", gets the extra
            ' step. Every other table advances by one.
            If TableName = "Sales_Mst" And GenerateSalesRandomNo = "Yes" Then

                Try
                    ' Takes the second digit of the current second. At second 37 this is "7",
                    ' giving 7. For seconds 0 to 9 the string has one character, so Substring
                    ' throws, the error is swallowed and the step stays 1.
                    intRandomno = Date.Now.Second.ToString.Substring(1, 1)
                Catch ex As Exception

                End Try

                ' Moves the counter by 1 plus the digit, so numbers are skipped. For example,
                ' reading 500 at second 37 returns 500 and leaves the counter at 508.
                done = ParamExecute("Update PrimaryKeyMax_IDS set UniqueColumnMaxValue=UniqueColumnMaxValue+1+@p2 where UniqueTableName=@p0 and UniqueColumnMaxValue=@p1", TableName, GetMaxID, intRandomno) > 0
            Else
                ' Reading 500 returns 500 and leaves 501. If another till already moved the
                ' counter off 500, no row matches, done becomes False and the read repeats.
                done = ParamExecute("Update PrimaryKeyMax_IDS set UniqueColumnMaxValue=UniqueColumnMaxValue+1 where UniqueTableName=@p0 and UniqueColumnMaxValue=@p1", TableName, GetMaxID) > 0
            End If
        End If
        ' Each pass loads a fresh DataTable, so the previous one is disposed before looping.
        rs_sql.Dispose()
        Loop Until done
    End Function
    ''' <summary>
    ''' Applies one fixed colour scheme to a grid's Normal, Alternate, Fixed, Focus and EmptyArea
    ''' styles. Alternate rows are shaded blue and highlighted text is white.
    ''' </summary>
    Public Sub SetGridColors(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        With grd
            .Styles.Normal.BackColor = Color.White
            .Styles.Alternate.BackColor = Color.FromArgb(174, 203, 232)
            .Styles.Fixed.BackColor = Color.FromArgb(129, 173, 220)
            .Styles.Focus.BackColor = Color.FromArgb(223, 239, 255)
            .Styles.EmptyArea.BackColor = Color.FromArgb(223, 239, 255)

            .Styles.Normal.ForeColor = Color.Black
            .Styles.Alternate.ForeColor = Color.Black
            .Styles.Fixed.ForeColor = Color.Black
            .Styles.Focus.ForeColor = Color.Black
            .Styles.Highlight.ForeColor = Color.White
        End With
    End Sub
    ''' <summary>
    ''' Shrinks the grid to two rows and writes serial number 1 into column 1 of row 1. Any errors
    ''' are reported by message box rather than raised.
    ''' </summary>
    Public Sub IntialiseGrid(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim intSrNo As Integer
        Try
            grd.Rows.Count = 2
            ' With Rows.Count fixed at 2 just above, this loop runs once, for row 1 only.
            For intSrNo = 1 To grd.Rows.Count - 1
                grd.Item(intSrNo, 1) = intSrNo
            Next
        Catch ex As Exception
            MsgBox("Error in Intialising the Grid", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False, after a message naming GridType, when the grid has only row 0 or has exactly
    ''' two rows with an empty cell in ColNum. Grids with three or more rows pass without any cell
    ''' check. If an exception occurs, it shows an error and returns True.
    ''' </summary>
    Public Function Check_Null_Grid(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal ColNum As Integer, ByVal GridType As String) As Boolean
        Check_Null_Grid = True
        Try
            If grd.Rows.Count = 1 Then
                MsgBox("Atleast one " & GridType & " has to be defined", MsgBoxStyle.Information, AppTitle)
                Check_Null_Grid = False
                Exit Try
            End If

            If grd.Rows.Count = 2 Then
                ' Len of an empty or Nothing cell value is 0, so both count as not filled.
                If Len(grd.Item(1, ColNum)) = 0 Then
                    MsgBox("Atleast one " & GridType & " has to be defined", MsgBoxStyle.Information, AppTitle)
                    Check_Null_Grid = False
                    Exit Try
                End If
            End If

        Catch ex As Exception
            MsgBox("Error in Validating Null", MsgBoxStyle.Information, AppTitle)
        End Try
    End Function
    ''' <summary>
    ''' Makes sure General_ReasonList has a row for this TableLinkedTo and Reason pair, inserting
    ''' one when the lookup finds none. Calling it again with the same pair adds nothing.
    ''' </summary>
    Public Sub CheckCustomerTypeDiscExists(ByVal TableLinked As String, ByVal ReasonValue As String)
        Dim rs As New ADODB.Recordset
        Try
            ' FixQuotes is applied to both values before they are placed inside the quoted SQL
            ' literals.
            rs = FetchRs("Select * from General_ReasonList where TableLinkedTo='" & FixQuotes(TableLinked) & "' and Reason='" & FixQuotes(ReasonValue) & "'")
            If rs.EOF Then
                ' Adding the row goes through the same recordset, so this relies on FetchRs
                ' returning one that accepts AddNew and Update.
                rs.AddNew()
                rs.Fields("Reason").Value = ReasonValue
                rs.Fields("TableLinkedTo").Value = TableLinked
                rs.Update()
            End If
            rs.Close()
            rs = Nothing
        Catch ex As Exception
            ' On any failure the recordset is closed through CloseRecordset before the message, so
            ' it is not left open.
            CloseRecordset(rs)
            MsgBox("Error in Checking the Reason", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the caller's query and returns True when it yields no rows. That is, True means the
    ''' entered value is not among the defined ones and has been rejected with a message; False
    ''' means it was found.
    ''' </summary>
    Public Function GridComboEdited(ByVal Qry As String) As Boolean
        GridComboEdited = False
        Dim rs As New ADODB.Recordset
        rs = FetchRs(Qry)
        If rs.EOF Then
            MsgBox("Plesae select the defined values", MsgBoxStyle.Information, AppTitle)
            GridComboEdited = True
        End If
        rs.Close()
        rs = Nothing
    End Function

    ''' <summary>
    ''' Loads the VAT percentage flagged Standard=1 into StandardVATPercentage and returns True. If
    ''' no such row exists, it shows a message and returns False, leaving StandardVATPercentage as
    ''' it was.
    ''' </summary>
    Public Function GetVATPercentageDefined() As Boolean
        GetVATPercentageDefined = True
        Dim rs As New ADODB.Recordset
        rs = FetchRs("Select VAT_Percentage from VAT_MASTER Where Standard=1")
        If rs.EOF = False Then
            ' If several rows are flagged standard, only the first row the recordset returns is
            ' used.
            StandardVATPercentage = rs.Fields(0).Value
        Else
            MsgBox("Please define the VAT Percentage which is standard", MsgBoxStyle.Information, AppTitle)
            GetVATPercentageDefined = False
            rs.Close()
            Exit Function
        End If
        rs.Close()
        rs = Nothing
    End Function
  
    ''' <summary>
    ''' This and every property below reads or writes its own backing field directly, with no
    ''' validation, defaults or side effects.
    ''' </summary>
    Public Property IsMultiCurrency() As Boolean
        Get
            Return _IsMultiCurrency
        End Get
        Set(ByVal value As Boolean)
            _IsMultiCurrency = value
        End Set
    End Property

    Property PrintBothReceipts() As Boolean
        Get
            Return _PrintBothReceipts
        End Get
        Set(ByVal Value As Boolean)
            _PrintBothReceipts = Value
        End Set
    End Property
    Property DefaultPrintType() As String
        Get
            Return _DefaultPrintType
        End Get
        Set(ByVal Value As String)
            _DefaultPrintType = Value
        End Set
    End Property

    Public Property PopUpMsgonScreen() As Boolean
        Get
            Return _PopUpMsgonScreen
        End Get
        Set(ByVal value As Boolean)
            _PopUpMsgonScreen = value
        End Set
    End Property

    ''' <summary>
    ''' Int16 limits the stored number of seconds to the range -32768 to 32767.
    ''' </summary>
    Public Property Secs_toDisplayPopUp() As Int16
        Get
            Return _Secs_toDisplayPopUp
        End Get
        Set(ByVal value As Int16)
            _Secs_toDisplayPopUp = value
        End Set
    End Property

    Public Property ScanfromPaymentConfirmation() As Boolean
        Get
            Return _ScanfromPaymentConfirmation
        End Get
        Set(ByVal value As Boolean)
            _ScanfromPaymentConfirmation = value
        End Set
    End Property

    Public Property ShowPayOutButton() As Boolean
        Get
            Return _ShowPayOutButton
        End Get
        Set(ByVal value As Boolean)
            _ShowPayOutButton = value
        End Set
    End Property
    Property ChipandPinActivated() As Boolean
        Get
            Return _ChipandPinActivated
        End Get
        Set(ByVal Value As Boolean)
            _ChipandPinActivated = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as Decimal and kept separately from the width and height values further down; setting
    ''' one does not change the others.
    ''' </summary>
    Public Property ScreenResolution() As Decimal
        Get
            Return _ScreenResolution
        End Get
        Set(ByVal value As Decimal)
            _ScreenResolution = value
        End Set
    End Property

    Property DoNotDisplayEOD() As Boolean
        Get
            Return _DoNotDisplayEOD
        End Get
        Set(ByVal Value As Boolean)
            _DoNotDisplayEOD = Value
        End Set
    End Property

    Property Paypoint() As Boolean
        Get
            Return _Paypoint
        End Get
        Set(ByVal Value As Boolean)
            _Paypoint = Value
        End Set
    End Property

    Property PayZone() As Boolean
        Get
            Return _PayZone
        End Get
        Set(ByVal Value As Boolean)
            _PayZone = Value
        End Set
    End Property

    Public Property DisplaysupplierNumberofitems() As Boolean
        Get
            Return _DisplaysupplierNumberofitems
        End Get
        Set(ByVal value As Boolean)
            _DisplaysupplierNumberofitems = value
        End Set
    End Property

    Public Property EnableDhs() As Boolean
        Get
            Return _EnableDhs
        End Get
        Set(ByVal value As Boolean)
            _EnableDhs = value
        End Set
    End Property

    Public Property DisableCashRegister() As Boolean
        Get
            Return _DisableCashRegister
        End Get
        Set(ByVal value As Boolean)
            _DisableCashRegister = value
        End Set
    End Property

    Public Property HotKeysByBrand() As Boolean
        Get
            Return _HotKeysByBrand
        End Get
        Set(ByVal value As Boolean)
            _HotKeysByBrand = value
        End Set
    End Property

    Public Property OpticalCustomer() As Boolean
        Get
            Return _OpticalCustomer
        End Get
        Set(ByVal value As Boolean)
            _OpticalCustomer = value
        End Set
    End Property

    Public Property ProductsButtonsize() As String
        Get
            Return _ProductsButtonsize
        End Get
        Set(ByVal value As String)
            _ProductsButtonsize = value
        End Set
    End Property

    Public Property AutoPickWt() As Boolean
        Get
            Return _AutoPickWt
        End Get
        Set(ByVal value As Boolean)
            _AutoPickWt = value
        End Set
    End Property

    Public Property ApplyNewSize() As Boolean
        Get
            Return _ApplyNewSize
        End Get
        Set(ByVal value As Boolean)
            _ApplyNewSize = value
        End Set
    End Property

    Public Property showStockOnSalesScreen() As Boolean
        Get
            Return _showStockonSalesScreen
        End Get
        Set(ByVal value As Boolean)
            _showStockonSalesScreen = value
        End Set
    End Property

    Public Property BrandsConcession() As Boolean
        Get
            Return _BrandsConcession
        End Get
        Set(ByVal value As Boolean)
            _BrandsConcession = value
        End Set
    End Property

    Public Property AddProductsFromRefundScreen() As Boolean
        Get
            Return _AddProductsFromRefundScreen
        End Get
        Set(ByVal value As Boolean)
            _AddProductsFromRefundScreen = value
        End Set
    End Property

    Public Property OpenCashDrawerForCashOnly() As Boolean
        Get
            Return _OpenCashDrawerForCashOnly
        End Get
        Set(ByVal value As Boolean)
            _OpenCashDrawerForCashOnly = value
        End Set
    End Property

    Public Property HasResilience() As Boolean
        Get
            Return _HasResilience
        End Get
        Set(ByVal value As Boolean)
            _HasResilience = value
        End Set
    End Property

    Public Property AddNewLineforSameItem() As Boolean
        Get
            Return _AddNewLineforSameItem
        End Get
        Set(ByVal value As Boolean)
            _AddNewLineforSameItem = value
        End Set
    End Property

    ''' <summary>
    ''' Typed String, so any text can be stored here; no check limits it to particular values.
    ''' </summary>
    Public Property PaymentGateway() As String
        Get
            Return _PaymentGateway
        End Get
        Set(ByVal value As String)
            _PaymentGateway = value
        End Set
    End Property

    Public Property TerminalIP() As String
        Get
            Return _TerminalIP
        End Get
        Set(ByVal value As String)
            _TerminalIP = value
        End Set
    End Property

    ''' <summary>
    ''' Typed String rather than Boolean, so it holds whatever text is assigned instead of a
    ''' True/False value.
    ''' </summary>
    Public Property ISVX510() As String
        Get
            Return _ISVX510
        End Get
        Set(ByVal value As String)
            _ISVX510 = value
        End Set
    End Property

    Public Property CommideaAccountID() As String
        Get
            Return _CommideaAccountID
        End Get
        Set(ByVal value As String)
            _CommideaAccountID = value
        End Set
    End Property

    ''' <summary>
    ''' Typed String like the nearby switches, so its content is free text rather than a True/False
    ''' value.
    ''' </summary>
    Public Property ASKCONFIRMATIONATCASH() As String
        Get
            Return _ASKCONFIRMATIONATCASH
        End Get
        Set(ByVal value As String)
            _ASKCONFIRMATIONATCASH = value
        End Set
    End Property

    Public Property HideWeightButtononSales() As String
        Get
            Return _HideWeightButtononSales
        End Get
        Set(ByVal value As String)
            _HideWeightButtononSales = value
        End Set
    End Property

    Public Property DonotcalculateweightforEmbeddedbarcodes() As String
        Get
            Return _DonotcalculateweightforEmbeddedbarcodes
        End Get
        Set(ByVal value As String)
            _DonotcalculateweightforEmbeddedbarcodes = value
        End Set
    End Property

    Public Property A4ReceiptWithCurrentOS() As String
        Get
            Return _A4ReceiptWithCurrentOS
        End Get
        Set(ByVal value As String)
            _A4ReceiptWithCurrentOS = value
        End Set
    End Property

    Public Property BarcodeasProductonQuickEntry() As String
        Get
            Return _BarcodeasProductonQuickEntry
        End Get
        Set(ByVal value As String)
            _BarcodeasProductonQuickEntry = value
        End Set
    End Property

    ''' <summary>
    ''' Width and height are stored as two independent Decimals; neither is derived from the other
    ''' or from ScreenResolution.
    ''' </summary>
    Public Property ScreenResolutionwidth() As Decimal
        Get
            Return _ScreenResolutionwidth
        End Get
        Set(ByVal value As Decimal)
            _ScreenResolutionwidth = value
        End Set
    End Property

    Public Property ScreenResolutionheight() As Decimal
        Get
            Return _ScreenResolutionheight
        End Get
        Set(ByVal value As Decimal)
            _ScreenResolutionheight = value
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer storage for the branch ID; nothing here checks that it matches an existing
    ''' branch.
    ''' </summary>
    Public Property gBranchID() As Integer
        Get
            Return _gBranchID
        End Get
        Set(ByVal value As Integer)
            _gBranchID = value
        End Set
    End Property
End Module
