''' <summary>
''' What the returns screen (frmSalesReturns_EV, a per-program copy of the till's) reads from the till's module and the
''' back office's module does not hold: the branch id the receipt's reference starts with, the order limits, the
''' setting that hides customers' addresses, the head office database of a resilient till, and the till's message box.
''' In the back office the limits are off (0), addresses show, and resilience is off unless HasResilience is set.
''' </summary>
Module modSalesReturnsSettings

    Public MaxPriceVal As Integer
    Public MaxQtyVal As Integer
    Public HIDE_Customeraddrdtls_sales As String = ""
    Public HODBSETTINGS As String = ""
    Public conn_otherdb As ADODB.Connection
    Private _gBranchID As Integer = -1

    ''' <summary>
    ''' Branch_Information's Br_Id (read once): a sale's receipt reference starts with it.
    ''' </summary>
    Public Property gBranchID() As Integer
        Get
            If _gBranchID < 0 Then
                Dim dt As DataTable = LoadDataTable("Select Br_Id from Branch_Information")
                _gBranchID = If(dt.Rows.Count > 0, CInt(getDecimalValue(dt.Rows(0)(0))), 0)
            End If
            Return _gBranchID
        End Get
        Set(ByVal value As Integer)
            _gBranchID = value
        End Set
    End Property

    Public Sub DialogScreen(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Information, AppTitle)
    End Sub

    Public Function FetchRs_otherdb(ByVal str As String, ByVal connstr As String) As ADODB.Recordset
        Try
            FetchRs_otherdb = New ADODB.Recordset
            connstr = "Driver={SQL Server};" & connstr
            ' The connection is opened once and reused.
            If conn_otherdb Is Nothing Then
                conn_otherdb = New ADODB.Connection
                conn_otherdb.Open(connstr)
            Else
                If conn_otherdb.State <> ADODB.ObjectStateEnum.adStateOpen Then conn_otherdb.Open(connstr)
            End If
            FetchRs_otherdb.Open(str, conn_otherdb, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function

End Module
