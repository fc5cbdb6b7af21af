using System;
using System.Data;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace SqlServerStandIn.Tests
{
    // Starts a private stand-in (free port, temporary data folder, the repository's database/schema) for these tests.
    public class StandInFixture : IDisposable
    {
        public readonly string ConnString;
        readonly Process process;
        readonly string data;

        public StandInFixture()
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(dir, "Enterprise.sln"))) dir = Path.GetDirectoryName(dir);
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int port = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            data = Path.Combine(Path.GetTempPath(), "standintest-" + Guid.NewGuid().ToString("N"));
            process = Process.Start(new ProcessStartInfo("mono", string.Format("\"{0}\" --port {1} --data \"{2}\" --schema \"{3}\" --browser-port 0",
                Path.Combine(dir, "stubs/SqlServerStandIn/bin/Debug/SqlServerStandIn.exe"), port, data, Path.Combine(dir, "database/schema")))
                { UseShellExecute = false });
            for (int i = 0; i < 100; i++)
            {
                try { using (new TcpClient("127.0.0.1", port)) break; }
                catch (SocketException) { Thread.Sleep(100); }
            }
            ConnString = "server=127.0.0.1," + port + ";database=StandInTest;Uid=sa;Pwd=x";
        }

        public void Dispose()
        {
            SqlConnection.ClearAllPools();
            try { process.Kill(); process.WaitForExit(5000); } catch (InvalidOperationException) { }
            try { Directory.Delete(data, true); } catch (IOException) { }
        }
    }

    public class StandInTests : IClassFixture<StandInFixture>
    {
        readonly StandInFixture fx;
        public StandInTests(StandInFixture fx) { this.fx = fx; }

        SqlConnection Open(string table)
        {
            var cn = new SqlConnection(fx.ConnString);
            cn.Open();
            Exec(cn, "DROP TABLE IF EXISTS " + table);
            Exec(cn, "CREATE TABLE " + table + " (Id int, Name nvarchar(50), Price decimal(18,2), Sold datetime)");
            Exec(cn, "INSERT INTO " + table + " VALUES (1, 'Tea', 1.50, '01 December 2026')");
            Exec(cn, "INSERT INTO " + table + " VALUES (2, NULL, 0.90, '14 December 2026')");
            Exec(cn, "INSERT INTO " + table + " VALUES (3, 'Bread', 1.20, '20 December 2026')");
            return cn;
        }

        static int Exec(SqlConnection cn, string sql) { return new SqlCommand(sql, cn).ExecuteNonQuery(); }

        [Fact]
        public void SelectWithIsNullAndTopGivesTheFirstRows()
        {
            using (var cn = Open("TopTest"))
            {
                var dt = new DataTable();
                new SqlDataAdapter("Select Top 2 Id, isNull(Name,'') + '!' as Name, Price from TopTest where Sold >= '01 December 2026' order by Id desc", cn).Fill(dt);
                Assert.Equal(2, dt.Rows.Count);
                Assert.Equal(3, dt.Rows[0]["Id"]);
                Assert.Equal("!", dt.Rows[1]["Name"]);
                Assert.Equal(0.90m, dt.Rows[1]["Price"]);
            }
        }

        [Fact]
        public void SubqueryPlusConvertToVarcharIsConcatenation()
        {
            using (var cn = Open("PlusTest"))
            {
                var dt = new DataTable();
                new SqlDataAdapter("select (select Name from PlusTest where Id = 1) +convert(varchar, max (Id)+1) , (max (Id)+1) as lastid from PlusTest", cn).Fill(dt);
                Assert.Equal("Tea4", dt.Rows[0][0]);
                Assert.Equal(4, dt.Rows[0]["lastid"]);
            }
        }

        [Fact]
        public void InsertAndUpdateReportTheirRowCounts()
        {
            using (var cn = Open("CountTest"))
            {
                Assert.Equal(1, Exec(cn, "Insert into CountTest (Id, Name) values (4, 'Jam')"));
                Assert.Equal(2, Exec(cn, "Update CountTest set Price = Price + 1 where Sold < '15 December 2026'"));
            }
        }

        [Fact]
        public void ParametersReachTheStatement()
        {
            using (var cn = Open("ParamTest"))
            {
                var cmd = new SqlCommand("Select Name from ParamTest where Id = @id and Sold < @before", cn);
                cmd.Parameters.AddWithValue("@id", 3);
                cmd.Parameters.AddWithValue("@before", new DateTime(2026, 12, 21));
                Assert.Equal("Bread", cmd.ExecuteScalar());
            }
        }

        [Fact]
        public void BadStatementIsSqlException()
        {
            using (var cn = new SqlConnection(fx.ConnString))
            {
                cn.Open();
                var e = Assert.Throws<SqlException>(() => Exec(cn, "Select * from NoSuchTable"));
                Assert.Contains("NoSuchTable", e.Errors[0].Message);
            }
        }

        [Fact]
        public void ProcedureRunsByBareNameAndAsStoredProcedure()
        {
            using (var cn = Open("ProcTest"))
            {
                Exec(cn, "CREATE PROCEDURE Sp_ProcTestRename @Id int, @Name nvarchar(50) AS\nUpdate ProcTest set Name = @Name where Id = @Id;\nSelect Name from ProcTest where Id = @Id");
                Assert.Equal("Milk", new SqlCommand("Sp_ProcTestRename 2, 'Milk'", cn).ExecuteScalar());
                var cmd = new SqlCommand("Sp_ProcTestRename", cn) { CommandType = CommandType.StoredProcedure };
                cmd.Parameters.AddWithValue("@Name", "Tea2");
                cmd.Parameters.AddWithValue("@Id", 1);
                Assert.Equal("Tea2", cmd.ExecuteScalar());
            }
        }

        [Fact]
        public void OutputParametersComeBackFromTheProcedure()
        {
            using (var cn = Open("OutTest"))
            {
                Exec(cn, "CREATE PROCEDURE Sp_OutTestPrice @Id int, @Qty int, @Total money OUTPUT, @Name varchar(50) OUTPUT, @Found int OUTPUT AS\n" +
                    "set @Name = 'none';\nselect @Total = @Qty * Price, @Name = Name, @Found = Id from OutTest where Id = @Id");
                var cmd = new SqlCommand("Sp_OutTestPrice", cn) { CommandType = CommandType.StoredProcedure };
                cmd.Parameters.AddWithValue("@Id", 1);
                cmd.Parameters.AddWithValue("@Qty", 3);
                cmd.Parameters.Add("@Total", SqlDbType.Money).Direction = ParameterDirection.Output;
                cmd.Parameters.Add("@Name", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output;
                cmd.Parameters.Add("@Found", SqlDbType.Int).Direction = ParameterDirection.Output;
                cmd.ExecuteNonQuery();
                Assert.Equal(4.50m, (decimal)cmd.Parameters["@Total"].Value);
                Assert.Equal("Tea", cmd.Parameters["@Name"].Value);
                Assert.Equal(1, cmd.Parameters["@Found"].Value);
                cmd.Parameters["@Id"].Value = 9;   // no row: the SELECT leaves the values as they were
                cmd.ExecuteNonQuery();
                Assert.Equal("none", cmd.Parameters["@Name"].Value);
                Assert.Equal(DBNull.Value, cmd.Parameters["@Total"].Value);
            }
        }

        [Fact]
        public void ScalarFunctionReadingATableRunsInsideASelect()
        {
            using (var cn = Open("FnTest"))
            {
                Exec(cn, "CREATE FUNCTION dbo.FnTestLastSold(@Name nvarchar(50)) RETURNS datetime AS\nBEGIN\nRETURN (select Top 1 Sold from FnTest where Name = @Name order by Sold desc)\nEND");
                var cmd = new SqlCommand("Select dbo.FnTestLastSold(x.N) as LastSold from (select 'Bread' as N union select 'Jam') x order by x.N", cn);
                var dt = new DataTable();
                new SqlDataAdapter(cmd).Fill(dt);
                Assert.Equal(new DateTime(2026, 12, 20), dt.Rows[0]["LastSold"]);
                Assert.Equal(DBNull.Value, dt.Rows[1]["LastSold"]);
            }
        }

        [Fact]
        public void NumberWrittenStraightBeforeAKeywordEndsThere()
        {
            using (var cn = Open("NumKeyTest"))
            {
                var dt = new DataTable();
                new SqlDataAdapter("Select Name from NumKeyTest where Id = 3order by Id asc", cn).Fill(dt);
                Assert.Equal("Bread", dt.Rows[0]["Name"]);
            }
        }

        [Fact]
        public void RolledBackTransactionLeavesNoChange()
        {
            using (var cn = Open("TranTest"))
            {
                var tr = cn.BeginTransaction();
                Assert.Equal(3, new SqlCommand("Delete from TranTest", cn, tr).ExecuteNonQuery());
                tr.Rollback();
                Assert.Equal(3, new SqlCommand("Select count(*) from TranTest", cn).ExecuteScalar());
            }
        }

        [Fact]
        public void SeededUserLogsInWithItsFullName()
        {
            using (var cn = new SqlConnection(fx.ConnString))
            {
                cn.Open();
                var name = new SqlCommand("Select Usr_Title + ' ' + Usr_FName + ' ' + CASE WHEN Usr_MName <> '' THEN Usr_MName + ' ' ELSE '' END + Usr_LName AS EmpName " +
                    "from User_Logins where usr_code='1001' and Usr_Password='1234' and Is_Deleted='N'", cn).ExecuteScalar();
                Assert.Equal("Mr System Administrator", name);
                Assert.Equal(0, new SqlCommand("Select count(*) from syskeys", cn).ExecuteScalar());
            }
        }
    }
}
