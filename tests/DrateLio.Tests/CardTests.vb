Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports DrateLio
Imports Xunit

''' <summary>
''' 012's card transactions against the YesPay terminal stand-in (stubs/YesPayTerminal, one answering pass at a
''' time, in the test's working folder where C:\YESEFT lands) and the SQL Server stand-in, database DrateLioTest.
''' The YESEFT collection runs one test at a time: each sets the process's working folder.
''' Amount rules of the stand-in: pence .05 declined, .09 cancelled on the PIN pad, else approved.
''' </summary>
<Collection("YESEFT")>
Public Class CardTests
    Implements IDisposable

    Private ReadOnly server As IDisposable = SqlStandIn()
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "dratelio-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly before As String = Environment.CurrentDirectory
    Private ReadOnly terminal As YesPayTerminal.Terminal
    Private ReadOnly f As New Form1

    Public Sub New()
        ' A new working folder for each test; a UK shop's dates (the program writes LongDate text into its SQL).
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        terminal = New YesPayTerminal.Terminal(folder)
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        f.Show()
    End Sub

    ''' <summary>The form's control name (a Friend member).</summary>
    Private Function Field(ByVal name As String) As Control
        Return CType(GetType(Form1).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Control)
    End Function

    Private Function Grid() As C1.Win.C1FlexGrid.C1FlexGrid
        Return CType(Field("grdTransactionlists"), C1.Win.C1FlexGrid.C1FlexGrid)
    End Function

    Private Function Start(ByVal id As String, ByVal amount As String) As String
        Field("txtTransId").Text = id
        Field("txtSalesType").Text = "Sales"
        Field("txtAmount").Text = amount
        f.btn_Start_Click(Nothing, Nothing)
        Return f.TargetRef
    End Function

    ''' <summary>The transaction's row, read through the program's own connection (ModConn.Conn).</summary>
    Private Function Row(ByVal ref As String) As ADODB.Fields
        Dim cn As ADODB.Connection = GetType(Form1).Assembly.GetType("DrateLio.ModConn").GetField("Conn").GetValue(Nothing)
        Return cn.Execute("Select Status, TillStatus, isNull(CCAuthCode,'') as CCAuthCode, IsDeleted from CCTransactionDetails where TargetRef = '" & ref & "'").Fields
    End Function

    <Fact>
    Public Sub SaleApprovedAndDeclinedAreListedForToday()
        Dim approved As String = Start("SALE1", "12.34")
        Dim declined As String = Start("SALE2", "12.05")
        terminal.AnswerRequests()
        f.loadpayments()
        Assert.Equal("Approved Online", Row(approved)("Status").Value)
        Assert.Equal("Authorised", Row(approved)("TillStatus").Value)
        Assert.Equal(6, CStr(Row(approved)("CCAuthCode").Value).Length)
        Assert.Equal("Declined", Row(declined)("TillStatus").Value)

        CType(Field("Btn_TransactionLists"), Button).PerformClick()
        Dim listed As New List(Of String)
        For r As Integer = 1 To Grid().Rows.Count - 1
            listed.Add(Grid()(r, 2) & " " & Grid()(r, 7))
        Next
        Assert.Contains(approved & " Approved Online", listed)
        Assert.Contains(declined & " Declined Online", listed)
    End Sub

    <Fact>
    Public Sub CancelledOnThePadIsVoidAndUnansweredStaysPendingUntilDeleted()
        Dim cancelled As String = Start("SALE3", "12.09")
        terminal.AnswerRequests()
        Dim unanswered As String = Start("SALE4", "12.50")
        f.loadpayments()
        Assert.Equal("Cancelled", Row(cancelled)("Status").Value)
        Assert.Equal("Void", Row(cancelled)("TillStatus").Value)
        Assert.Equal("Pending", Row(unanswered)("Status").Value)

        ' Double-click on the pending row; the question box is closed (not answered No): the row is deleted.
        f.RefreshGrid()
        For r As Integer = 1 To Grid().Rows.Count - 1
            If Grid()(r, 2) & "" = unanswered Then Grid().Row = r
        Next
        Dim seen As List(Of String) = Answering(Sub() GetType(Form1).GetMethod("grdTransactionlists_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {Nothing, EventArgs.Empty}))
        Assert.Single(seen)
        Assert.Equal("Y", Row(unanswered)("IsDeleted").Value)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        server.Dispose()
        Environment.CurrentDirectory = before
        Try
            Directory.Delete(folder, True)
        Catch ex As IOException
            ' Under MONO_IOMAP the one-name folders ("C:\YESEFT") cannot be removed this way: left in the temp folder.
        End Try
    End Sub
End Class
