Imports System.Globalization
Imports System.IO

''' <summary>
''' Makes a Booker promotions workbook (sheets Club and Premier), imports it through 018's ClsBookers.ReadData into
''' the SQL Server stand-in (database NorteZa on 127.0.0.1), lists the rows it wrote, then imports it again, which
''' says "Duplicate File". Run (stand-in started): mono examples/BookerPromotions/bin/Debug/BookerPromotionsExample.exe
''' </summary>
Module Program
    Sub Main()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        Dim period As Integer = CInt(Format(Now, "HHmmss"))
        Dim file As String = Path.Combine(Path.GetTempPath(), "BookerPromotions.xlsx")
        Workbook.Save(file, New List(Of KeyValuePair(Of String, Object()())) From {
            New KeyValuePair(Of String, Object()())("Club", PromotionSheet(period,
                New Object() {Nothing, Nothing, "Soft Drinks"},
                New Object() {101, "P1001", "Cola 330ml (24)", "C1", 5.5, "12/24", 1.2, 0.5, "V1", 20, "Volume A", "FMGP", 2, 1.0},
                New Object() {101, "P1002", "Lemonade 330ml", "C2", 5.5, "12/24", 1.2, 0.5, "V1", 20, "Volume A", "FMGP", 2, 1.0},
                New Object() {103, "P3001", "Biscuits (12)", "C3", 3.2, "12", 0.8, 0.3, "V2", 10, "Volume B", "BOGOF", 1, 0.99})),
            New KeyValuePair(Of String, Object()())("Premier", PromotionSheet(period,
                New Object() {Nothing, Nothing, "Crisps"},
                New Object() {201, "P2001", "Ready Salted 25g (32)", "C4", 6.4, "32", 1.5, 0.6, "V3", 15, "Volume C", "DOP", 3, 1.5}))})

        Dim bookers As New BookerPromotions.ClsBookers
        bookers.SSQl = "server=127.0.0.1;database=NorteZa;Uid=TeldeNia;Pwd="
        Console.WriteLine("Import: " & If(bookers.ReadData(file), "done"))
        Using cn As New SqlClient.SqlConnection(bookers.SSQl)
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand("Select m.PSht, m.Promotion_Name, m.PGroup, d.Buying_CentralProductCode, d.Buying_Qty, d.PkgAmt From BK_DwdMst m inner join BK_DwdDtl d on d.Promotion_MasterID = m.Promotion_Id Where m.Period = @p Order By m.Promotion_Id", cn)
            cmd.Parameters.AddWithValue("@p", period)
            Using r As SqlClient.SqlDataReader = cmd.ExecuteReader()
                While r.Read()
                    Console.WriteLine("  {0}: {1} ({2}) {3} x{4} {5}", r(0), r(1), r(2), r(3), r(4), r(5))
                End While
            End Using
        End Using
        Console.WriteLine("Import again: " & bookers.ReadData(file))
    End Sub
End Module
