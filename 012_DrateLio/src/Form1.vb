Imports System.IO
Imports ADODB

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each of the _g folder and file fields is set again by every method that uses it before it is
    ''' read, so between calls it only records the last exchange file touched.
    ''' </summary>
    Public outputDir_g As String
    Public inputDir_g, CashBackAmounts, outputFile_g, inputFile_g As String
    Dim receiptDir_g As String
    Dim Country As String
    ''' <summary>
    ''' TargetRef is shared by ProcessCard and btn_Start_Click. It holds the last reference number
    ''' allocated, as text. When the counter query finds no row, it keeps whatever value an earlier
    ''' call left in it.
    ''' </summary>
    Public CNP, CVV, TargetRef, REfNumber1, authCode1, TransType1, TransType As String
    Public ExpiryDate1, AmountsReturn, Amounts, Transid, Transid1, Transid2, Transype, PGTRNum As String
    Public ExpiryDate, StartDate, IssueNumber, TableNumber As String
    Public CardNumber, Address1, Address2, PostCode As String
    Public TargetRef4 As String
    ''' <summary>
    ''' The g fields carry the database settings into ModConn. A caller may set them before showing
    ''' the form; if gServerName is still empty, SetDbConnections loads all four from the program's
    ''' settings instead.
    ''' </summary>
    Public gDbName, gDbUser, gDbPassword, gServerName As String

    ''' <summary>
    ''' Settings flow in both directions. Stored settings fill the empty g fields, and the g fields
    ''' are then copied back into ModConn. Every caller runs this just before GetConnection, so
    ''' ModConn already holds the values by the time the connection is opened.
    ''' </summary>
    Private Sub SetDbConnections()
        ' Run on its own, no caller has set the g fields: they come from the program's settings.
        If gServerName = "" Then
            GetParameters()
            gDbName = ModConn.Till_DetailsDatabase
            gServerName = ModConn.Till_DetailsIP
            gDbUser = ModConn.Till_DetailsUserID
            gDbPassword = ModConn.Till_DetailsPassword
        End If
        ' This copy runs even when the fields were set by a caller. That lets values supplied from
        ' outside replace whatever ModConn held before.
        ModConn.Till_DetailsDatabase = gDbName
        ModConn.Till_DetailsIP = gServerName
        ModConn.Till_DetailsUserID = gDbUser
        ModConn.Till_DetailsPassword = gDbPassword
        ModConn.TimeMilliSec = 5000

    End Sub
    ''' <summary>
    ''' On load the form opens the connection and shows every pending transaction that is not
    ''' soft-deleted. The fill runs once here; later refreshes come from RefreshGrid.
    ''' </summary>
    Public Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSQL As String
        Call SetDbConnections()
        Call GetConnection()
        Call IntializeGrids()
        ' TransactionId is selected twice, so the grid columns are TransactionId, TransactionId,
        ' TargetRef, Amount, Type, DateTime, Table, Status and TillStatus. The double-click
        ' handler relies on this order when it reads columns 0, 2 and 7.
        strSQL = "Select TransactionId,TransactionId,TargetRef,TransactionAmount,TransactionType,TransactionDateTime,TableNumber,Status, TillStatus from CCTransactionDetails where Status = 'Pending' and IsDeleted = 'N' Order By TransactionId"
        Call FillGridNoIndex(strSQL, grdTransactionlists)
    End Sub

    ''' <summary>
    ''' Writes a request file carrying the reference, then soft-deletes the matching row by setting
    ''' IsDeleted to 'Y'. It uses Conn as an earlier call such as Form1_Load or ProcessCard left it,
    ''' and opens no connection of its own. It returns True once the update has run; an exception
    ''' from the file or the database reaches the caller instead.
    ''' </summary>
    Public Function DeleteOrder(ByVal TargetRef As Integer, ByVal OrderRef As String) As Boolean
        Dim TransType As String
        Dim sw As IO.StreamWriter
        Dim deletingSQL As String
        DeleteOrder = False
        ' The local TransType is a String, so the number becomes the text "41" that is written on
        ' the "2=" line.
        TransType = 41
        inputDir_g = "C:\YESEFT"
        inputFile_g = "input.txt"
        Country = "826"
        ' File.CreateText overwrites any existing file. The fixed name input.txt here differs from
        ' the numbered inputNNN.txt files that ProcessCard and btn_Start_Click write.
        sw = IO.File.CreateText(inputDir_g & "\" & inputFile_g)
        sw.Write("97=" & TargetRef & Chr(10) & "2=" & TransType & Chr(10) & "99=0" & Chr(10))
        sw.Close()
        ' OrderRef has its single quotes doubled for the SQL literal. TargetRef is an Integer, so
        ' its text holds only digits and an optional sign.
        deletingSQL = "UPDATE CCTransactionDetails Set IsDeleted = 'Y' WHERE TransactionId = '" & Replace(OrderRef, "'", "''") & "' and TargetRef = '" & TargetRef & "'"
        Conn.Execute(deletingSQL)
        DeleteOrder = True
    End Function
    ''' <summary>
    ''' Allocates the next reference number and records a new CCTransactionDetails row. It then
    ''' writes a key=value request file for the chosen transaction type and returns the reference.
    ''' The response later arrives as output&lt;ref&gt;.txt, which loadpayments finds and
    ''' OutputDetails applies. If the field or amount checks fail, the form closes and the function
    ''' ends without Return, so the caller receives 0.
    ''' </summary>
    Public Function ProcessCard(ByVal TransID As String, ByVal TransactionType As String, ByVal TransactionAmt As Decimal, Optional ByVal TableNumber As String = "", Optional ByVal cashBackAmt As Decimal = 0.0, Optional ByVal PGTR As String = "", Optional ByVal CardNumber As String = "", Optional ByVal StartDate As String = "", Optional ByVal EndDate As String = "", Optional ByVal CV2 As String = "", Optional ByVal IssueNumber As String = "", Optional ByVal Address1 As String = "", Optional ByVal Address2 As String = "", Optional ByVal PostCode As String = "") As Integer
        Dim strSQL, updatesql, strSQL1, ReqTypeAuth As String
        Dim rstMax, rs As recordset
        Dim sw As IO.StreamWriter
        Dim inputTxnType As String
        Dim inputAddress As String
        Call SetDbConnections()
        Call GetConnection()
        rstMax = New ADODB.Recordset
        ' The next reference is one more than the stored maximum. For example, a stored value of
        ' 1041 gives TargetRef "1042", the files input1042.txt and output1042.txt, and a counter
        ' written back as 1042.
        strSQL = "select * from PrimaryKeyMax_IDS where UniqueTableName = 'TargetRef'"
        rstMax = Conn.Execute(strSQL)
        If Not rstMax.EOF Then
            TargetRef = rstMax.Fields("UniqueColumnMaxValue").Value + 1
        End If
        rstMax.Close()
        rs = New ADODB.Recordset
        ' Inside this method, names such as TableNumber, CardNumber, StartDate, IssueNumber,
        ' Address1, Address2 and PostCode refer to the parameters, which hide the same-named
        ' fields. The request lines below therefore use the values passed in. Amounts and
        ' CashBackAmounts do receive the Decimal values, converted to text.
        Transid1 = TransID
        TransID = TransID
        Transype = TransactionType
        Amounts = TransactionAmt
        CashBackAmounts = cashBackAmt
        CardNumber = CardNumber
        ExpiryDate = EndDate
        StartDate = StartDate
        IssueNumber = IssueNumber
        CVV = CV2
        PGTRNum = PGTR
        TargetRef = TargetRef
        TableNumber = TableNumber
        Address1 = Address1
        Address2 = Address2
        PostCode = PostCode
        ' Amounts holds the text of a Decimal, so the empty checks chiefly guard TransID and
        ' TargetRef. A failure closes the form and falls through to the end of the function.
        If TransID = "" Or TargetRef = "" Or Amounts = "" Then
            MsgBox("Not All Field Values have been passed")
            Me.Close()
        Else
            ' CDbl parses the amount text using the current culture, so an amount of 0 or below
            ' stops here before any row is inserted.
            If CDbl(Amounts) <= 0.0 Then
                MsgBox("Amount should be greater than 0.00")
                Me.Close()
            Else
                If Len(TargetRef) > 0 Then
                    ' The row is inserted before the request file is written. Status and IsDeleted
                    ' are not listed, so this row only appears in the pending list if the table
                    ' defaults them to 'Pending' and 'N'.
                    strSQL = "insert into CCTransactionDetails (TransactionId,TargetRef,TransactionAmount,TransactionType,TableNumber) values ('" & FixQuotes(TransID) & "','" & FixQuotes(TargetRef) & "'," & _
                            FixQuotes(Amounts) & ",'" & FixQuotes(Transype) & "','" & FixQuotes(TableNumber) & "')"
                    Conn.Execute(strSQL)
                    ' The counter is advanced only after the insert. Two callers that read the
                    ' counter before either updates it would get the same reference.
                    strSQL1 = "UPDATE PrimaryKeyMax_IDS SET UniqueColumnMaxValue = " & TargetRef & " WHERE UniqueTableName = 'TargetRef'"
                    Conn.Execute(strSQL1)
                    outputDir_g = "C:\YESEFT"
                    outputFile_g = "output" & TargetRef & ".txt"
                    ' A leftover response file carrying this reference is removed first. Otherwise
                    ' loadpayments could match it to the new pending row and apply an old result
                    ' to it.
                    If File.Exists(outputDir_g & "\" & outputFile_g) Then
                        Kill(outputDir_g & "\" & outputFile_g)
                    End If
                    inputDir_g = "C:\YESEFT"
                    ' The request file name carries the reference, so each transaction gets its
                    ' own input file alongside its own output file.
                    inputFile_g = "input" & TargetRef & ".txt"
                    Country = "826"

                    ' Each supported type writes one request file; Sales and CNPS use code 0,
                    ' Refund and CNPR use 20, Cash Back uses 9, and Cancel uses 3. A type matching
                    ' none of these strings writes no file, yet the row is still inserted and the
                    ' reference is still returned.
                    If Transype = "Sales" Then
                        If CDbl(Amounts) < 0 Then
                            MsgBox("Amount is less than zero. Transaction failed")
                        Else
                            inputTxnType = 0
                            sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                            ' Each field is written as "key=value" and ended by a line feed alone,
                            ' Chr(10), and every request ends with "99=0". Only the Sales request
                            ' carries the "27=" country line.
                            sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "3=" & Amounts & Chr(10) & "97=" & TargetRef & Chr(10) & "27=" & Country & Chr(10) & "99=0" & Chr(10))
                            sw.Close()
                        End If
                    End If
                    If Transype = "Refund" Then
                        inputTxnType = 20
                        sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                        sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "3=" & Amounts & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                        sw.Close()
                    End If
                    If Transype = "Cash Back" Then
                        ' This shows a message without closing the form or removing the inserted
                        ' row. The method still returns the reference even though no request file
                        ' was written.
                        If CashBackAmounts = "" Or CDbl(Amounts) < 0 Then
                            MsgBox("Enter CashBack Amount")
                        Else
                            inputTxnType = 9
                            sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                            sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "3=" & Amounts & Chr(10) & "4=" & CashBackAmounts & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                            sw.Close()
                        End If
                    End If
                    If Transype = "CNPS" Then
                        If CDbl(Amounts) < 0 Or ExpiryDate = "" Or CardNumber = "" Then
                            MsgBox("Not all relevant information is passed")
                        Else
                            ' The address line joins Address1, Address2 and PostCode with single
                            ' spaces. PostCode also goes out separately on the "9=" line.
                            inputAddress = Address1 & " " & Address2 & " " & PostCode
                            inputTxnType = 0
                            CNP = 1
                            sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                            ' When a CVV is given, the request adds the "7=" CVV, "8=" address and
                            ' "9=" postcode lines. Without a CVV, all three are left out. The two
                            ' branches test opposite conditions, so exactly one of them writes.
                            If CVV <> "" Then
                                sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "7=" & CVV & Chr(10) & "8=" & inputAddress & Chr(10) & "9=" & PostCode & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                            End If
                            If CVV = "" Then
                                sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                            End If
                            sw.Close()
                        End If
                    End If
                    If Transype = "CNPR" Then
                        If CDbl(Amounts) < 0 Or ExpiryDate = "" Or CardNumber = "" Then
                            MsgBox("Not all relevant information is passed")
                        Else
                            inputAddress = Address1 & " " & Address2 & " " & PostCode
                            inputTxnType = 20
                            CNP = 1
                            sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                            If CVV <> "" Then
                                sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "7=" & CVV & Chr(10) & "8=" & inputAddress & Chr(10) & "9=" & PostCode & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                            End If
                            If CVV = "" Then
                                sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                            End If
                            sw.Close()
                        End If
                    End If
                    If Transype = "Cancel" Then
                        ' A cancel request needs the PGTR number, card number and expiry date, and
                        ' carries no amount line. Its "13=" key is the same key that OutputDetails
                        ' reads back into PGTRNum.
                        If PGTRNum = "" Or ExpiryDate = "" Or CardNumber = "" Or TransID = "" Then
                            MsgBox("Not all relevant information is passed")
                        Else
                            inputTxnType = 3
                            sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                            sw.Write("1=" & TransID & Chr(10) & "2=" & inputTxnType & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "13=" & PGTRNum & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                            sw.Close()
                        End If
                    End If
                    ' CInt parses the text reference. This is the only Return in the function.
                    Return CInt(TargetRef)
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Builds a transaction from the form's text boxes and follows the same request-file steps as
    ''' ProcessCard. It takes the counter from MaxIDTable rather than PrimaryKeyMax_IDS, so the two
    ''' entry points number their references from different counters.
    ''' </summary>
    Public Sub btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Start.Click
        Dim strSQL, updatesql, strSQL1, ReqTypeAuth As String
        Call SetDbConnections()
        Call GetConnection()
        Dim rstMax As New ADODB.Recordset
        Dim rs, rs2, findrstTransactionRefNum As recordset
        Dim sw As IO.StreamWriter
        strSQL = "select * from MaxIDTable where Name = 'TargetRef'"
        rstMax = Conn.Execute(strSQL)
        If Not rstMax.EOF Then
            ' If MaxIDTable has no 'TargetRef' row, TargetRef keeps its previous value. The
            ' duplicate check below then decides whether anything is written.
            TargetRef = rstMax.Fields("MaxId").Value + 1
        End If
        rs = New ADODB.Recordset
        rs2 = New ADODB.Recordset
        findrstTransactionRefNum = New ADODB.Recordset
        Transid1 = txtTransId.Text
        Transid = txtTransId.Text
        Transype = txtSalesType.Text
        Amounts = txtAmount.Text
        CashBackAmounts = txtcashbackamt.Text
        CardNumber = txtCardNumber.Text
        ExpiryDate = txtEndDate.Text
        StartDate = txtStartDate.Text
        IssueNumber = txtIssueNumber.Text
        CVV = txtcv2.Text
        PGTRNum = txtpgtr.Text
        TargetRef = TargetRef
        TableNumber = txttablenumber.Text
        Address1 = txtAddress1.Text
        Address2 = txtAddress2.Text
        PostCode = txtPostCode.Text

        If Len(TargetRef) > 0 Then
            ' A reference already present in CCTransactionDetails is refused with a message, so
            ' the same number is not inserted twice.
            strSQL = "select TargetRef from CCTransactionDetails where TargetRef ='" & TargetRef & "'"
            rs = Conn.Execute(strSQL)
            If rs.EOF Then

                ' Here the row is inserted and the counter advanced before the empty-field and
                ' amount checks below run. A row whose checks then fail therefore stays in the
                ' table.
                strSQL = "insert into CCTransactionDetails (TransactionId,TargetRef,TransactionAmount,TransactionType,TableNumber) values ('" & FixQuotes(Transid) & "','" & FixQuotes(TargetRef) & "'," & _
                        FixQuotes(Amounts) & ",'" & FixQuotes(Transype) & "','" & FixQuotes(TableNumber) & "')"
                Conn.Execute(strSQL)
                strSQL1 = "UPDATE MaxIDTable SET MaxId = " & TargetRef & " WHERE Name = 'TargetRef'"
                Conn.Execute(strSQL1)
                ' A failure in these checks closes the form, while failures inside the type
                ' branches only show a message.
                If Transid = "" Or TargetRef = "" Or Amounts = "" Then
                    MsgBox("Not All Field Values have been passed")
                    Me.Close()
                Else
                    If CDbl(Amounts) <= 0.0 Then
                        MsgBox("Amount should be greater than 0.00")
                        Me.Close()
                    Else
                        outputDir_g = "C:\YESEFT"
                        outputFile_g = "output" & TargetRef & ".txt"
                        If File.Exists(outputDir_g & "\" & outputFile_g) Then
                            Kill(outputDir_g & "\" & outputFile_g)
                        End If
                        inputDir_g = "C:\YESEFT"
                        inputFile_g = "input" & TargetRef & ".txt"
                        Country = "826"

                        ' The request formats and type codes below match ProcessCard line for
                        ' line. ReqTypeAuth is a String, so the codes are written as text.
                        If Transype = "Sales" Then
                            If CDbl(Amounts) < 0 Then
                                MsgBox("Amount is less than zero. Transaction failed")
                            Else
                                ReqTypeAuth = 0
                                sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                                sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "3=" & Amounts & Chr(10) & "97=" & TargetRef & Chr(10) & "27=" & Country & Chr(10) & "99=0" & Chr(10))
                                sw.Close()
                            End If
                        End If
                        If Transype = "Refund" Then
                            ReqTypeAuth = 20
                            sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                            sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "3=" & Amounts & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                            sw.Close()
                        End If
                        If Transype = "Cash Back" Then
                            If CashBackAmounts = "" Or CDbl(Amounts) < 0 Then
                                MsgBox("Enter CashBack Amount")
                            Else
                                ReqTypeAuth = 9
                                sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                                sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "3=" & Amounts & Chr(10) & "4=" & CashBackAmounts & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                                sw.Close()
                            End If
                        End If
                        If Transype = "CNPS" Then
                            If CDbl(Amounts) < 0 Or ExpiryDate = "" Or CardNumber = "" Then
                                MsgBox("Not all relevant information is passed")
                            Else
                                Dim Addr As String
                                Addr = Address1 & " " & Address2 & " " & PostCode
                                ReqTypeAuth = 0
                                CNP = 1
                                sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                                If CVV <> "" Then
                                    sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "7=" & CVV & Chr(10) & "8=" & Addr & Chr(10) & "9=" & PostCode & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                                End If
                                If CVV = "" Then
                                    sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                                End If
                                sw.Close()
                            End If
                        End If
                        If Transype = "CNPR" Then
                            If CDbl(Amounts) < 0 Or ExpiryDate = "" Or CardNumber = "" Then
                                MsgBox("Not all relevant information is passed")
                            Else
                                Dim Addr As String
                                Addr = Address1 & " " & Address2 & " " & PostCode
                                ReqTypeAuth = 20
                                CNP = 1
                                sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                                If CVV <> "" Then
                                    sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "7=" & CVV & Chr(10) & "8=" & Addr & Chr(10) & "9=" & PostCode & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                                End If
                                If CVV = "" Then
                                    sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "3=" & Amounts & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "10=" & StartDate & Chr(10) & "11=" & IssueNumber & Chr(10) & "12=" & CNP & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                                End If
                                sw.Close()
                            End If
                        End If
                        If Transype = "Cancel" Then
                            If PGTRNum = "" Or ExpiryDate = "" Or CardNumber = "" Or Transid = "" Then
                                MsgBox("Not all relevant information is passed")
                            Else
                                ReqTypeAuth = 3
                                sw = File.CreateText(inputDir_g & "\" & inputFile_g)
                                sw.Write("1=" & Transid & Chr(10) & "2=" & ReqTypeAuth & Chr(10) & "5=" & CardNumber & Chr(10) & "6=" & ExpiryDate & Chr(10) & "13=" & PGTRNum & Chr(10) & "97=" & TargetRef & Chr(10) & "99=0" & Chr(10))
                                sw.Close()
                            End If
                        End If

                    End If
                End If
            Else
                ' The message text has no space before "Already", so the reference runs straight
                ' into that word.
                MsgBox("Target Reference Number " & TargetRef & "Already Exists")
            End If
        End If

    End Sub


    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Lists completed, non-deleted transactions, meaning every Status other than 'Pending'. This
    ''' handler calls GetParameters directly instead of SetDbConnections, so any g fields set by a
    ''' caller are not copied into ModConn here.
    ''' </summary>
    Private Sub Btn_TransactionLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_TransactionLists.Click
        Dim strSQL As String
        GetParameters()
        GetConnection()
        Call IntializeGrids()
        ' If either date box is empty, only a lower bound of today's date is applied. Otherwise
        ' the two boxes give an inclusive range. FormatDateTime converts the box text to a date,
        ' so text that is not a date raises an exception.
        If Len(TxtFromDate.Text) = 0 Or Len(txtToDate.Text) = 0 Then
            strSQL = "Select TransactionId,TransactionId,TargetRef,TransactionAmount,TransactionType,TransactionDateTime,TableNumber,Status, TillStatus from CCTransactionDetails where Status <> 'Pending' and IsDeleted = 'N' and TransactionDateTime >= '" + FormatDateTime(Now, DateFormat.LongDate) + "' Order By TransactionId"
        Else
            strSQL = "Select TransactionId,TransactionId,TargetRef,TransactionAmount,TransactionType,TransactionDateTime,TableNumber,Status, TillStatus from CCTransactionDetails where Status <> 'Pending' and IsDeleted = 'N' and TransactionDateTime >= '" + FormatDateTime(TxtFromDate.Text, DateFormat.LongDate) + "' and TransactionDateTime <= '" + FormatDateTime(txtToDate.Text, DateFormat.LongDate) + "' Order By TransactionId"
        End If
        Call FillGridNoIndex(strSQL, grdTransactionlists)
    End Sub
    ''' <summary>
    ''' Setting the row count to 1 discards every row after the first. Growing it back to 2 leaves
    ''' one empty row ready for FillGridNoIndex.
    ''' </summary>
    Private Sub IntializeGrids()
        grdTransactionlists.Rows.Count = 1
        grdTransactionlists.Rows.Count = 2
    End Sub

    ''' <summary>
    ''' Reads the response file output&lt;ref&gt;.txt for one reference and turns its key=value
    ''' lines into readable texts. It then deletes the file and updates the matching row. A missing
    ''' file does nothing. The row is matched on the transaction id taken from the "98=" line
    ''' together with the reference passed in.
    ''' </summary>
    Public Sub OutputDetails(ByVal TargetRef4 As String)
        Dim AID1 As String
        Dim authCode, CardNumber, ExpiryDate1, ExpiryDatevalue, BonusMultiplierCard, GroupNum, StoreNUmber, ErrorText, ErrorMessage, CNP As String
        Dim AmountCashBack, TransType, TransTypeText, ErrorNumber, REfNumber, EstaB, EstabNumber As String
        Dim rs As Recordset
        rs = New ADODB.Recordset
        outputDir_g = "C:\YESEFT"
        outputFile_g = "output" & TargetRef4 & ".txt"
        Dim strSQL, updatesql As String
        Dim Transype, SaleType As String
        Dim StartDate, PGTRNum, CashbackenabledINT, CardVerificatioMethod As String
        Dim z As String
        ' Dir returns an empty string when no file matches, so the whole method is skipped in that
        ' case.
        If Dir(outputDir_g & "\" & outputFile_g) = "" Then
        Else
            Dim sr As IO.StreamReader = File.OpenText(outputDir_g & "\" & outputFile_g)
            Dim s As String = sr.ReadToEnd
            Dim lines As String()
            Dim line As Integer
            Dim values, value As Object
            ' Lines are split on line feed only, so a carriage return, if present, stays at the
            ' end of each value. The comparisons such as z = "2=0" would then not match.
            lines = Split(s, Chr(10))
            For line = 0 To lines.GetUpperBound(0)
                ' Split breaks on every "=", so values(1) holds only the text up to the next "=".
                ' A blank line yields a single empty element and matches no key.
                values = Split(lines(line), "=")

                If values(0) = "98" Then
                    Transid2 = values(1)
                End If
                ' The "2=" codes mirror the request type codes: 0 Sales, 9 Cash Back, 20 Refund
                ' and 3 Cancel. SaleType is set here but not used later in this method.
                If values(0) = "2" Then
                    z = lines(line)
                    If z = "2=0" Then
                        SaleType = "Sales"
                    End If
                    If z = "2=9" Then
                        SaleType = "Cash Back"
                    End If
                    If z = "2=20" Then
                        SaleType = "Refund"
                    End If
                    If z = "2=3" Then
                        SaleType = "Cancel"
                    End If
                End If
                ' The whole "3=" line is compared and replaced by its description. A code missing
                ' from this list leaves Transype as the raw line, for example "3=99", which later
                ' falls through to a TillStatus of Pending.
                If values(0) = "3" Then
                    Transype = lines(line)
                    If Len(AID1) > 0 Then
                    End If
                    If Transype = "3=1" Then
                        Transype = "Approved Online"
                    End If
                    If Transype = "3=2" Then
                        Transype = "Approved Offline"
                    End If
                    If Transype = "3=3" Then
                        Transype = "Approved Manual (Referral)"
                    End If
                    If Transype = "3=4" Then
                        Transype = "Declined Online"
                    End If
                    If Transype = "3=5" Then
                        Transype = "Declined Offline"
                    End If
                    If Transype = "3=9" Then
                        Transype = "Cancelled"
                    End If
                    If Transype = "3=16" Then
                        Transype = "Capture Card, declined online"
                    End If
                    If Transype = "3=19" Then
                        Transype = "Transaction Aborted"
                    End If
                    If Transype = "3=20" Then
                        Transype = "Pre sales completed"
                    End If
                    If Transype = "3=21" Then
                        Transype = "Pre sales rejected"
                    End If
                    If Transype = "3=22" Then
                        Transype = "Card number not matched"
                    End If
                    If Transype = "3=23" Then
                        Transype = "Expiry date not matched"
                    End If
                    If Transype = "3=24" Then
                        Transype = "Invalid transaction state"
                    End If
                    If Transype = "3=25" Then
                        Transype = "Transaction not valid for requested operation"
                    End If
                    If Transype = "3=26" Then
                        Transype = "Invalid PGTR"
                    End If
                    If Transype = "3=42" Then
                        Transype = "Status Busy"
                    End If
                    If Transype = "3=43" Then
                        Transype = "Status Not Busy"
                    End If
                    If Transype = "3=46" Then
                        Transype = "Deleted"
                    End If
                    If Transype = "3=47" Then
                        Transype = "Transaction not found"
                    End If
                    If Transype = "3=48" Then
                        Transype = "Transaction in Progress"
                    End If
                    If Transype = "3=49" Then
                        Transype = "Transaction completed"
                    End If
                End If
                ' The "4=" value becomes authCode1, which is stored in CCAuthCode. The "29="
                ' value, by contrast, goes to the AID column.
                If values(0) = "4" Then
                    AID1 = lines(line)
                    authCode1 = values(1)
                End If
                If values(0) = "5" Then
                    CardNumber = values(1)
                End If
                If values(0) = "12" Then
                    CNP = values(1)
                End If
                If values(0) = "13" Then
                    PGTRNum = values(1)
                End If
                ' The "28=" value is what gets saved as PGTRNumber. The "13=" value is read into
                ' PGTRNum but is not used in the update.
                If values(0) = "28" Then
                    REfNumber = lines(line)
                    REfNumber1 = values(1)
                End If
                ' In a response, key 1 is mapped to how the card was entered. In the request, key
                ' 1 carried the transaction id, and the response's id is taken from key 98
                ' instead.
                If values(0) = "1" Then
                    TransType = lines(line)
                    If TransType = "1=1" Then
                        TransType = "Keyed"
                    End If
                    If TransType = "1=2" Then
                        TransType = "Stripe"
                    End If
                    If TransType = "1=5" Then
                        TransType = "Chip"
                    End If
                    If TransType = "1=81" Then
                        TransType = "Customer not Present"
                    End If
                End If
                If values(0) = "36" Then
                    TransTypeText = lines(line)
                    ErrorNumber = values(1)
                End If
                If values(0) = "37" Then
                    ErrorText = lines(line)
                    ErrorMessage = values(1)
                End If
                If values(0) = "6" Then
                    ExpiryDate1 = lines(line)
                    ExpiryDatevalue = values(1)
                End If
                If values(0) = "33" Then
                    EstaB = lines(line)
                    EstabNumber = values(1)
                End If
                If values(0) = "34" Then
                    GroupNum = lines(line)
                    StoreNUmber = values(1)
                End If
                If values(0) = "29" Then
                    authCode = values(1)
                End If
                If values(0) = "21" Then
                    AmountCashBack = values(1)
                End If
                If values(0) = "15" Then
                    StartDate = values(1)
                End If
                If values(0) = "38" Then
                    CashbackenabledINT = values(1)
                End If
                If values(0) = "39" Then
                    BonusMultiplierCard = values(1)
                End If
                ' Verification codes without a description, any code other than 1, 2, 7, 8 or 10,
                ' are stored as the raw number.
                If values(0) = "14" Then
                    CardVerificatioMethod = values(1)
                    If CardVerificatioMethod = "1" Then
                        CardVerificatioMethod = "Signature verified"
                    End If
                    If CardVerificatioMethod = "2" Then
                        CardVerificatioMethod = "Pin verified"
                    End If
                    If CardVerificatioMethod = "7" Then
                        CardVerificatioMethod = "Cardholder not present"
                    End If
                    If CardVerificatioMethod = "8" Then
                        CardVerificatioMethod = "No CVM"
                    End If
                    If CardVerificatioMethod = "10" Then
                        CardVerificatioMethod = "Signature and Pin verified"
                    End If
                End If
                ' These run on every line, so after the loop they hold Amounts as it was and the
                ' status text from the last "3=" line read.
                AmountsReturn = Amounts
                TransType1 = Transype
            Next

            ' UPDATE STATUS OF CC TRANSACTION DETAILS IN DB
            Dim StatusOfTrans As String
            ' TillStatus groups the status text. For example, "3=4" becomes "Declined Online" and
            ' then "Declined", while "3=9" becomes "Cancelled" and then "Void". Any other text
            ' gives "Pending".
            If Transype = "Approved Online" Or Transype = "Approved Offline" Or Transype = "Approved Manual (Referral)" Then
                StatusOfTrans = "Authorised"
            ElseIf Transype = "Declined Online" Or Transype = "Declined Offline" Or Transype = "Capture Card, declined online" Then
                StatusOfTrans = "Declined"
            ElseIf Transype = "Transaction Aborted" Or Transype = "Cancelled" Then
                StatusOfTrans = "Void"
            Else
                StatusOfTrans = "Pending"
            End If
            sr.Close()
            ' The file is deleted before the row is looked up. A response whose "98=" id matches
            ' no row is therefore consumed and its data dropped.
            Kill(outputDir_g & "\" & outputFile_g)
            strSQL = "select TransactionId from CCTransactionDetails where  TransactionId = '" & Replace(Transid2, "'", "''") & "' and TargetRef = '" & Replace(TargetRef4, "'", "''") & "'"
            rs = Conn.Execute(strSQL)
            If Not rs.EOF Then
                ' For these three statuses a message is shown and the row is left unchanged, but
                ' the file is already gone.
                If Transype = "Transaction not found" Then
                    MsgBox("Transaction Not Found")
                    Exit Sub
                End If
                If Transype = "Transaction in Progress" Then
                    MsgBox("Transaction is in Progress")
                    Exit Sub
                End If
                If Transype = "Transaction completed" Then
                    MsgBox("Transaction already completed")
                    Exit Sub
                End If
                ' A "Deleted" response soft-deletes the row instead of recording a status, and the
                ' grid is reloaded.
                If Transype = "Deleted" Then
                    updatesql = "UPDATE CCTransactionDetails Set IsDeleted = 'Y' WHERE TransactionId = '" & Replace(Transid2, "'", "''") & "' and TargetRef = '" & Replace(TargetRef4, "'", "''") & "'"
                    Conn.Execute(updatesql)
                    Call RefreshGrid()
                Else
                    ' Status receives the description text, for example "Approved Online", so the
                    ' row no longer matches Status = 'Pending' and drops out of the polling and
                    ' the pending grid. Only a code missing from the list keeps it there, as the
                    ' raw "3=" text. VerifyAmount is written without quotes, so it must be numeric
                    ' text. An absent "38=" line leaves it empty.
                    updatesql = "UPDATE CCTransactionDetails Set Status = '" & FixQuotes(Transype) & "',CCAuthCode = '" & FixQuotes(authCode1) & "',PGTRNumber = '" & FixQuotes(REfNumber1) & "' ,CardVerificationMethod = '" & FixQuotes(CardVerificatioMethod) & "' ,VerifyAmount = " & FixQuotes(CashbackenabledINT) & ",TransactionEndDAteTime = '" & FormatDateTime(Now, DateFormat.GeneralDate) & "',AID = '" & Replace(authCode, "'", "''") & "',TillStatus = '" & StatusOfTrans & "' WHERE TransactionId = '" & Replace(Transid2, "'", "''") & "' and TargetRef = '" & Replace(TargetRef4, "'", "''") & "' "
                    Conn.Execute(updatesql)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the pending, non-deleted transactions into the grid using the same query as
    ''' Form1_Load. Like Btn_TransactionLists_Click, it calls GetParameters rather than
    ''' SetDbConnections.
    ''' </summary>
    Public Sub RefreshGrid()
        Dim strSQL As String
        GetParameters()
        GetConnection()
        IntializeGrids()
        strSQL = "Select TransactionId,TransactionId,TargetRef,TransactionAmount,TransactionType,TransactionDateTime,TableNumber,Status,TillStatus from CCTransactionDetails where Status = 'Pending' and IsDeleted = 'N' Order By TransactionId"
        Call FillGridNoIndex(strSQL, grdTransactionlists)
    End Sub
    Public Sub GotoInitialState()

    End Sub


    ''' <summary>
    ''' Each timer tick scans once for responses that have arrived.
    ''' </summary>
    Public Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        Call loadpayments()
    End Sub
    ''' <summary>
    ''' Looks at every row whose Status is still 'Pending' and processes any output&lt;ref&gt;.txt
    ''' file found for it. A processed row receives a new Status unless its code is unlisted, and
    ''' the file is always deleted, so the next tick does not handle the same response again.
    ''' IsDeleted is not checked here.
    ''' </summary>
    Public Sub loadpayments()
        Dim rs As recordset
        Dim outputFileNumber As String
        Dim strSql As String
        Call SetDbConnections()
        Call GetConnection()
        outputDir_g = "C:\YESEFT"
        receiptDir_g = "C:\YESEFT"
        strSql = "select TargetRef from CCTransactionDetails where Status = 'Pending'"
        rs = Conn.Execute(strSql)
        If Not rs.EOF Then
            While Not rs.EOF
                outputFileNumber = rs.Fields("TargetRef").Value
                outputFile_g = "output" & outputFileNumber & ".txt"
                ' The grid is reloaded after each processed file, not once at the end of the loop.
                If File.Exists(outputDir_g & "\" & outputFile_g) Then
                    Call OutputDetails(outputFileNumber)
                    Call RefreshGrid()
                End If
                rs.MoveNext()
            End While
        End If
    End Sub

    Private Sub btn_ReFresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReFresh.Click
        Call RefreshGrid()
    End Sub

    ''' <summary>
    ''' A double-click soft-deletes the selected row after asking for confirmation. Only rows whose
    ''' Status column shows Pending can be deleted, and no request file is written, unlike in
    ''' DeleteOrder.
    ''' </summary>
    Private Sub grdTransactionlists_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdTransactionlists.DoubleClick
        Dim updatesql As String
        ' An empty first column marks a blank row, such as the spare row left by IntializeGrids,
        ' so nothing happens for it.
        If Not (Len(grdTransactionlists(grdTransactionlists.Row, 0)) > 0) Then
            Exit Sub
        Else
            If Not (grdTransactionlists(grdTransactionlists.Row, 7) = "Pending") Then
                MsgBox("Cannot delete the selected transaction")
            Else
                If MsgBox("Do you want to Delete the selected Transaction " & grdTransactionlists(grdTransactionlists.Row, 0) & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ' Appending "" turns an empty grid cell into an empty string before Replace
                    ' doubles any quotes. The row is matched on TransactionId together with
                    ' TargetRef, so the pair must be the same one shown.
                    updatesql = "UPDATE CCTransactionDetails Set IsDeleted = 'Y' WHERE TransactionId = '" & Replace(grdTransactionlists(grdTransactionlists.Row, 0) & "", "'", "''") & "' and TargetRef = '" & Replace(grdTransactionlists(grdTransactionlists.Row, 2) & "", "'", "''") & "'"
                    Conn.Execute(updatesql)
                    RefreshGrid()
                End If
            End If
        End If
    End Sub

    Private Sub grdTransactionlists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdTransactionlists.Click

    End Sub
    ''' <summary>
    ''' The shared connection is closed when the form closes. Any later use of Conn by DeleteOrder
    ''' or ProcessCard depends on opening it again.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        CloseConnection()
    End Sub
End Class
