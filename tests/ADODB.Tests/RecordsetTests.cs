using System;
using System.Diagnostics;
using System.IO;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace ADODB.Tests
{
    // Runs against the SQL Server stand-in on 127.0.0.1:1433 (started here when nothing listens there),
    // in the database AdodbTest, through the connection string form the suite's OpenConnection builds.
    public class RecordsetTests
    {
        const string ConnString = "Driver={SQL Server};Server=127.0.0.1;Database=AdodbTest;Uid=sa;Pwd=x";
        static readonly object Gate = new object();
        static Process standIn;

        static Connection Open(string table)
        {
            lock (Gate) EnsureStandIn();
            var conn = new Connection();
            conn.Open(ConnString);
            conn.Execute("DROP TABLE IF EXISTS " + table);
            conn.Execute("CREATE TABLE " + table + " (Id int, Name nvarchar(50), Price decimal(18,2))");
            conn.Execute("INSERT INTO " + table + " (Id, Name, Price) VALUES (1, 'Tea', 1.50)");
            conn.Execute("INSERT INTO " + table + " (Id, Name, Price) VALUES (2, 'Milk', 0.90)");
            conn.Execute("INSERT INTO " + table + " (Id, Name, Price) VALUES (3, 'Bread', 1.20)");
            return conn;
        }

        static void EnsureStandIn()
        {
            if (Listening() || standIn != null) return;
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(dir, "Enterprise.sln"))) dir = Path.GetDirectoryName(dir);
            string data = Path.Combine(Path.GetTempPath(), "adodbtest-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(data);
            standIn = Process.Start(new ProcessStartInfo("mono", "\"" + Path.Combine(dir, "stubs/SqlServerStandIn/bin/Debug/SqlServerStandIn.exe") + "\" --data \"" + data + "\"") { UseShellExecute = false });
            EventHandler stop = (s, e) => { try { standIn.Kill(); standIn.WaitForExit(); Directory.Delete(data, true); } catch { } };
            AppDomain.CurrentDomain.ProcessExit += stop;
            AppDomain.CurrentDomain.DomainUnload += stop;
            for (int i = 0; i < 100 && !Listening(); i++) Thread.Sleep(100);
        }

        static bool Listening()
        {
            try { using (new TcpClient("127.0.0.1", 1433)) return true; }
            catch (SocketException) { return false; }
        }

        [Fact]
        public void OpenWalksEveryRowWithTrueRecordCount()
        {
            var conn = Open("AdoWalk");
            var rs = new Recordset();
            rs.Open("Select * from AdoWalk order by Id", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic);
            Assert.Equal(3, rs.RecordCount);
            var names = "";
            while (!rs.EOF)
            {
                names += rs.Fields["Name"].Value + ",";
                rs.MoveNext();
            }
            Assert.Equal("Tea,Milk,Bread,", names);
            conn.Close();
        }

        [Fact]
        public void ChangedFieldIsWrittenByUpdate()
        {
            var conn = Open("AdoChange");
            var rs = new Recordset();
            rs.Open("Select Id, Price from AdoChange where Id=2", conn, (CursorTypeEnum)2, (LockTypeEnum)3);
            rs.Fields["Price"].Value = "2.75";
            rs.Update();
            var check = conn.Execute("Select Id, Price from AdoChange order by Id");
            Assert.Equal(1.50m, Convert.ToDecimal(check.Fields[1].Value));
            check.MoveNext();
            Assert.Equal(2.75m, Convert.ToDecimal(check.Fields[1].Value));
            conn.Close();
        }

        [Fact]
        public void AddNewOnSelectStarInsertsRow()
        {
            var conn = Open("AdoAdd");
            var rs = new Recordset();
            rs.Open("Select * from AdoAdd", conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic);
            rs.AddNew();
            rs.Fields["Id"].Value = 4;
            rs.Fields["Name"].Value = "Jam";
            rs.Update();
            rs.Close();
            var check = conn.Execute("Select Name, Price from AdoAdd where Id=4");
            Assert.Equal("Jam", check.Fields["Name"].Value);
            Assert.Equal(DBNull.Value, check.Fields["Price"].Value);
            conn.Close();
        }

        [Fact]
        public void ExecuteAndCommandWriteRows()
        {
            var conn = Open("AdoExec");
            conn.Execute("Update AdoExec set Name='Coffee' where Id=1");
            var cmd = new Command();
            cmd.ActiveConnection = conn;
            cmd.CommandText = "Update AdoExec set Name=? where Id=?";
            cmd.Parameters.Append(cmd.CreateParameter("Name", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, "Rye's"));
            cmd.Parameters.Append(cmd.CreateParameter("Id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, 3));
            cmd.Execute();
            var check = conn.Execute("Select Name from AdoExec order by Id");
            Assert.Equal("Coffee", check.Fields[0].Value);
            check.MoveNext(); check.MoveNext();
            Assert.Equal("Rye's", check.Fields[0].Value);
            conn.Close();
        }

        [Fact]
        public void BadStatementRaises()
        {
            var conn = Open("AdoBad");
            var rs = new Recordset();
            Assert.ThrowsAny<Exception>(() => rs.Open("Select * from NoSuchTable", conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly));
            Assert.Equal((int)ObjectStateEnum.adStateClosed, rs.State);
            conn.Close();
        }
    }
}
