// Stand-in for the ODBC Excel driver behind a data source name (Connection.Open("DSN=name")): the DSN is looked up
// as unixODBC keeps them (the file named by ODBCINI, else ~/.odbc.ini, else odbc.ini in ODBCSYSINI or /etc), its DBQ
// names the workbook; each sheet is read through the ExcelDataReader package into a table [Sheet$] (first row = the
// column names, empty cells NULL) of an in-memory SQLite database, on which the recordsets' SQL runs. Read only.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using ExcelDataReader;
using Mono.Data.Sqlite;

namespace ADODB
{
    internal static class Workbook
    {
        // The DSN= value of an ODBC connection string, or null.
        internal static string DataSourceName(string connectionString)
        {
            foreach (string part in connectionString.Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq > 0 && part.Substring(0, eq).Trim().Equals("dsn", StringComparison.OrdinalIgnoreCase)) return part.Substring(eq + 1).Trim();
            }
            return null;
        }

        internal static SqliteConnection Open(string dsn)
        {
            string path = WorkbookPath(dsn);
            if (path == null) throw new COMException("[Microsoft][ODBC Driver Manager] Data source name not found and no default driver specified", unchecked((int)0x80004005));
            var conn = new SqliteConnection("Data Source=:memory:");
            conn.Open();
            using (var stream = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var reader = ExcelReaderFactory.CreateReader(stream))
            {
                do
                {
                    var rows = new List<object[]>();
                    while (reader.Read())
                    {
                        var row = new object[reader.FieldCount];
                        for (int i = 0; i < row.Length; i++) row[i] = "".Equals(reader.GetValue(i)) ? null : reader.GetValue(i);
                        rows.Add(row);
                    }
                    if (rows.Count > 0) AddSheet(conn, reader.Name + "$", rows);
                } while (reader.NextResult());
            }
            return conn;
        }

        // The sheet as a table: a column a header cell (F1, F2... where it is empty), typed as its values are.
        static void AddSheet(SqliteConnection conn, string name, List<object[]> rows)
        {
            object[] header = rows[0];
            var columns = new List<string>();
            var names = new List<string>();
            for (int c = 0; c < header.Length; c++)
            {
                string column = header[c] == null ? "F" + (c + 1) : Convert.ToString(header[c]);
                names.Add(Quote(column));
                columns.Add(Quote(column) + " " + SqlType(rows, c));
            }
            using (var cmd = conn.CreateCommand())
            {
                cmd.CommandText = "CREATE TABLE " + Quote(name) + " (" + string.Join(", ", columns) + ")";
                cmd.ExecuteNonQuery();
                var marks = new List<string>();
                for (int c = 0; c < header.Length; c++) marks.Add("@p" + c);
                cmd.CommandText = "INSERT INTO " + Quote(name) + " (" + string.Join(", ", names) + ") VALUES (" + string.Join(", ", marks) + ")";
                for (int r = 1; r < rows.Count; r++)
                {
                    cmd.Parameters.Clear();
                    for (int c = 0; c < header.Length; c++) cmd.Parameters.AddWithValue("@p" + c, c < rows[r].Length && rows[r][c] != null ? rows[r][c] : DBNull.Value);
                    cmd.ExecuteNonQuery();
                }
            }
        }

        // float when every value of the column is a number, datetime or bit when every one is a date or a truth
        // value, else text.
        static string SqlType(List<object[]> rows, int c)
        {
            Type seen = null;
            for (int r = 1; r < rows.Count; r++)
            {
                object v = c < rows[r].Length ? rows[r][c] : null;
                if (v == null) continue;
                Type t = v is double || v is int || v is long || v is decimal ? typeof(double) : v.GetType();
                if (seen != null && seen != t) return "nvarchar(255)";
                seen = t;
            }
            return seen == typeof(double) ? "float" : seen == typeof(DateTime) ? "datetime" : seen == typeof(bool) ? "bit" : "nvarchar(255)";
        }

        static string Quote(string name) { return "\"" + name.Replace("\"", "\"\"") + "\""; }

        // The DBQ of the DSN's section in the first odbc.ini that has one.
        static string WorkbookPath(string dsn)
        {
            string user = Environment.GetEnvironmentVariable("ODBCINI") ?? Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".odbc.ini");
            string system = Path.Combine(Environment.GetEnvironmentVariable("ODBCSYSINI") ?? "/etc", "odbc.ini");
            foreach (string file in new[] { user, system })
            {
                if (!File.Exists(file)) continue;
                bool inSection = false;
                foreach (string raw in File.ReadAllLines(file))
                {
                    string line = raw.Trim();
                    if (line.StartsWith("[")) inSection = line.Trim('[', ']').Trim().Equals(dsn, StringComparison.OrdinalIgnoreCase);
                    else if (inSection && line.Contains("=") && line.Substring(0, line.IndexOf('=')).Trim().Equals("DBQ", StringComparison.OrdinalIgnoreCase))
                        return line.Substring(line.IndexOf('=') + 1).Trim();
                }
            }
            return null;
        }
    }
}
