// Stand-in for ADODB.Connection: opens a System.Data.SqlClient connection from the ODBC/OLE DB style
// string the suite passes (Driver={SQL Server};Server=..;Database=..;Uid=..;Pwd=..), or a workbook named by an
// ODBC data source (DSN=..; see Workbook.cs).
using System;
using System.Data.Common;
using System.Data.SqlClient;
using System.Runtime.InteropServices;

namespace ADODB
{
    public class Connection
    {
        internal SqlConnection SqlConnection;
        internal SqlTransaction Transaction;
        internal Mono.Data.Sqlite.SqliteConnection Workbook;

        public string ConnectionString { get; set; } = "";
        public int ConnectionTimeout { get; set; } = 15;
        public int CommandTimeout { get; set; } = 30;

        public int State
        {
            get { return SqlConnection != null || Workbook != null ? (int)ObjectStateEnum.adStateOpen : (int)ObjectStateEnum.adStateClosed; }
        }

        public void Open(string ConnectionString = "")
        {
            if (SqlConnection != null || Workbook != null) throw new InvalidOperationException("Operation is not allowed when the object is open.");
            if (!string.IsNullOrEmpty(ConnectionString)) this.ConnectionString = ConnectionString;
            string dsn = ADODB.Workbook.DataSourceName(this.ConnectionString);
            if (dsn != null) { Workbook = ADODB.Workbook.Open(dsn); return; }
            var sql = new SqlConnection(ToSqlClient(this.ConnectionString, ConnectionTimeout));
            Run(() => { sql.Open(); return 0; });
            SqlConnection = sql;
        }

        // Maps the ODBC (Driver=) and OLE DB (Provider=) keywords onto SqlClient's; Driver/Provider are dropped.
        internal static string ToSqlClient(string connectionString, int timeout)
        {
            var b = new SqlConnectionStringBuilder();
            b.ConnectTimeout = timeout;
            foreach (string part in connectionString.Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq < 0) continue;
                string key = part.Substring(0, eq).Trim().ToLowerInvariant();
                string value = part.Substring(eq + 1).Trim();
                switch (key)
                {
                    case "driver": case "provider": break;
                    case "server": case "data source": case "address": case "addr": b.DataSource = value; break;
                    case "database": case "initial catalog": b.InitialCatalog = value; break;
                    case "uid": case "user id": case "user": b.UserID = value; break;
                    case "pwd": case "password": b.Password = value; break;
                    case "trusted_connection": case "integrated security":
                        b.IntegratedSecurity = value.Equals("yes", StringComparison.OrdinalIgnoreCase) || value.Equals("true", StringComparison.OrdinalIgnoreCase) || value.Equals("sspi", StringComparison.OrdinalIgnoreCase);
                        break;
                    default: b[part.Substring(0, eq).Trim()] = value; break;
                }
            }
            return b.ConnectionString;
        }

        // Runs a statement; a statement that returns rows gives an open Recordset, any other a closed one.
        public Recordset Execute(string CommandText)
        {
            object affected;
            return Execute(CommandText, out affected);
        }

        public Recordset Execute(string CommandText, out object RecordsAffected, int Options = -1)
        {
            var rs = new Recordset();
            RecordsAffected = rs.Load(Query(CommandText), CommandText, this);
            return rs;
        }

        public int BeginTrans()
        {
            Transaction = Opened().BeginTransaction();
            return 1;
        }

        public void CommitTrans()
        {
            Transaction.Commit();
            Transaction = null;
        }

        public void RollbackTrans()
        {
            Transaction.Rollback();
            Transaction = null;
        }

        public void Close()
        {
            if (Workbook != null) { Workbook.Close(); Workbook = null; return; }
            Opened();
            if (Transaction != null) { Transaction.Rollback(); Transaction = null; }
            SqlConnection.Close();
            SqlConnection = null;
        }

        // A server error surfaces as ADO raises it: a COMException (Err.Number 0x80040E14) with the server's text.
        internal static T Run<T>(Func<T> work)
        {
            try { return work(); }
            catch (SqlException e) { throw new COMException(e.Errors.Count > 0 ? e.Errors[0].Message : e.Message, unchecked((int)0x80040E14)); }
            catch (DbException e) { throw new COMException(e.Message, unchecked((int)0x80040E14)); }
        }

        internal SqlConnection Opened()
        {
            if (SqlConnection == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
            return SqlConnection;
        }

        // A statement to read with: on the workbook's tables, or on the server.
        internal DbCommand Query(string text)
        {
            if (Workbook == null) return CreateCommand(text);
            var cmd = Workbook.CreateCommand();
            cmd.CommandText = text;
            return cmd;
        }

        internal SqlCommand CreateCommand(string text)
        {
            var cmd = Opened().CreateCommand();
            cmd.CommandText = text;
            cmd.CommandTimeout = CommandTimeout;
            cmd.Transaction = Transaction;
            return cmd;
        }
    }
}
