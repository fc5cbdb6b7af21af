Imports System.Globalization
Imports System.IO
Imports Xunit

''' <summary>
''' ClsBookers.ReadData importing a workbook (made with the example's Workbook module, read through the Excel
''' stand-in) into the SQL Server stand-in, database BookerPromotionsTest.
''' </summary>
Public Class ImportTests
    Implements IDisposable

    Private ReadOnly server As IDisposable = SqlStandIn()
    Private ReadOnly file As String = Path.Combine(Path.GetTempPath(), "bookers-" & Guid.NewGuid().ToString("N") & ".xlsx")
    Private ReadOnly period As Integer = New Random().Next(100000, 999999)
    Private ReadOnly bookers As New BookerPromotions.ClsBookers With {.SSQl = "server=127.0.0.1;database=BookerPromotionsTest;Uid=x;Pwd=x"}

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
    End Sub

    Private Sub Save(ByVal club As Object()(), ByVal premier As Object()())
        Workbook.Save(file, New List(Of KeyValuePair(Of String, Object()())) From {
            New KeyValuePair(Of String, Object()())("Club", PromotionSheet(period, club)),
            New KeyValuePair(Of String, Object()())("Premier", PromotionSheet(period, premier))})
    End Sub

    ''' <summary>"sheet product type quantity amount" for each detail row of this test's period.</summary>
    Private Function Imported() As List(Of String)
        ' ReadData leaves its connection open: closed here, the pool hands the same one to this read (the stand-in
        ' keeps a second login waiting while the first connection is open).
        CType(GetType(BookerPromotions.ClsBookers).GetField("sqlConn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(bookers), SqlClient.SqlConnection).Close()
        Dim rows As New List(Of String)
        Using cn As New SqlClient.SqlConnection(bookers.SSQl)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand("Select m.PSht, d.Buying_CentralProductCode, m.PType, d.Buying_Qty, d.PkgAmt From BK_DwdMst m inner join BK_DwdDtl d on d.Promotion_MasterID = m.Promotion_Id Where m.Period = @p Order By m.Promotion_Id, d.Buying_CentralProductCode", cn)
            cmd.Parameters.AddWithValue("@p", period)
            Using r As SqlClient.SqlDataReader = cmd.ExecuteReader()
                While r.Read()
                    rows.Add(String.Format(CultureInfo.InvariantCulture, "{0} {1} {2} {3:0} {4:0.00}", r(0), r(1), r(2), r(3), r(4)))
                End While
            End Using
        End Using
        Return rows
    End Function

    <Fact>
    Public Sub ImportWritesBothSheetsAndTheSamePeriodAgainIsDuplicate()
        Save({New Object() {Nothing, Nothing, "Soft Drinks"},
              New Object() {101, "P1001", "Cola (24)", "C1", 5.5, "12/24", 1.2, 0.5, "V1", 20, "Vol A", "FMGP", 2, 1.0},
              New Object() {101, "P1002", "Lemonade", "C2", 5.5, "12/24", 1.2, 0.5, "V1", 20, "Vol A", "FMGP", 2, 1.0}},
             {New Object() {201, "P2001", "Crisps (32)", "C4", 6.4, "32", 1.5, 0.6, "V3", 15, "Vol C", "BOGOF", 1, 0.5}})
        Assert.Null(bookers.ReadData(file))
        Dim rows As List(Of String) = Imported()
        Assert.Equal({"Club P1001 FMGP 2 1.00", "Club P1002 FMGP 2 1.00", "Premier P2001 BOGOF 1 0.50"}, rows.ToArray())

        Assert.Equal("Duplicate File", bookers.ReadData(file))
        Assert.Equal(rows, Imported())
    End Sub

    <Fact>
    Public Sub RowsOfAnUnknownPromotionTypeAreNotImported()
        Save({New Object() {101, "P1001", "Cola", "C1", 5.5, "12", 1.2, 0.5, "V1", 20, "Vol A", "MULTI", 2, 1.0},
              New Object() {102, "P1003", "Water", "C5", 2.5, "12", 0.6, 0.2, "V1", 20, "Vol A", "DOP", 3, 1.2}},
             {New Object() {Nothing, Nothing, "Empty"}})
        bookers.ReadData(file)
        Assert.Equal({"Club P1003 DOP 3 1.20"}, Imported().ToArray())
    End Sub

    <Fact>
    Public Sub AFirstSheetAlreadyImportedIsStillReportedWhenTheNextIsNot()
        Save({New Object() {102, "P1003", "Water", "C5", 2.5, "12", 0.6, 0.2, "V1", 20, "Vol A", "DOP", 3, 1.2}},
             {New Object() {Nothing, Nothing, "Empty"}})
        Assert.Null(bookers.ReadData(file))
        Assert.Equal("Duplicate File", bookers.ReadData(file))
    End Sub

    <Fact>
    Public Sub SellingOutDatesAreReadDayFirstOnAMonthFirstMachine()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Save({New Object() {102, "P1003", "Water", "C5", 2.5, "12", 0.6, 0.2, "V1", 20, "Vol A", "DOP", 3, 1.2}},
             {New Object() {Nothing, Nothing, "Empty"}})
        bookers.ReadData(file)
        Assert.Equal({"Club P1003 DOP 3 1.20"}, Imported().ToArray())
        Using cn As New SqlClient.SqlConnection(bookers.SSQl)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand("Select Promotion_From, Promotion_To From BK_DwdMst Where Period = @p", cn)
            cmd.Parameters.AddWithValue("@p", period)
            Using r As SqlClient.SqlDataReader = cmd.ExecuteReader()
                Assert.True(r.Read())
                Assert.Equal({New Date(2026, 12, 5), New Date(2026, 12, 11)}, {CDate(r(0)), CDate(r(1))})
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(file)
        server.Dispose()
    End Sub
End Class
