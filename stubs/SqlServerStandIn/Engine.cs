// SQL Server stand-in: runs T-SQL statements on SQLite. One SQLite file per database name, created on first use from
// the schema folder's *.sql files (name order). Stored procedures (the form is described in database/schema/00_core.sql)
// are kept in each database's __procedures table and run by binding their parameters; SET/SELECT @p = ... give a
// parameter a new value, which an output parameter carries back to the caller. BACKUP DATABASE name TO DISK = 'path'
// copies that database's SQLite file. Scalar functions (CREATE FUNCTION name(@p type) RETURNS type AS BEGIN RETURN
// expression END) are kept in __functions and inlined into the statements that call them (see SqlText).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    class SqlError : Exception
    {
        public int Number;
        public SqlError(string msg, int number = 50000) : base(msg) { Number = number; }
    }

    class Column
    {
        public string Name, Declared;
    }

    // Where results go (the TDS writer, or nowhere while a schema runs).
    interface ISink
    {
        void Rows(List<Column> cols, List<object[]> rows);
        void Done(string verb, long count);
        void Database(string oldDb, string newDb);
        void Transaction(int kind, long id);   // 8 begin, 9 commit, 10 rollback
    }

    class NullSink : ISink
    {
        public void Rows(List<Column> cols, List<object[]> rows) { }
        public void Done(string verb, long count) { }
        public void Database(string oldDb, string newDb) { }
        public void Transaction(int kind, long id) { }
    }

    static class Databases
    {
        public static string DataFolder, SchemaFolder;
        public static bool Log;
        static readonly object Lock = new object();

        public static string FileOf(string db)
        {
            foreach (var c in Path.GetInvalidFileNameChars()) db = db.Replace(c, '_');
            return Path.Combine(DataFolder, db.ToLowerInvariant() + ".sqlite");
        }

        public static SqliteConnection Open(string db)
        {
            var file = FileOf(db);
            lock (Lock)
            {
                if (!File.Exists(file)) Create(db, file);
            }
            var c = new SqliteConnection("Data Source=" + file + ";Version=3;Journal Mode=WAL;");
            c.Open();
            using (var cmd = new SqliteCommand("PRAGMA busy_timeout=30000;", c)) cmd.ExecuteNonQuery();
            return c;
        }

        const string Internal =
            "CREATE TABLE __procedures (name text PRIMARY KEY COLLATE NOCASE, params text, body text);" +
            "CREATE TABLE __functions (name text PRIMARY KEY COLLATE NOCASE, params text, body text);" +
            "CREATE VIEW INFORMATION_SCHEMA_COLUMNS AS SELECT 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, " +
            "p.cid + 1 AS ORDINAL_POSITION, p.type AS DATA_TYPE FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view') AND m.name NOT LIKE '\\_\\_%' ESCAPE '\\';" +
            "CREATE VIEW INFORMATION_SCHEMA_TABLES AS SELECT 'dbo' AS TABLE_SCHEMA, name COLLATE NOCASE AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE " +
            "FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE '\\_\\_%' ESCAPE '\\';";

        static void Create(string db, string file)
        {
            Directory.CreateDirectory(DataFolder);
            var tmp = file + ".new";
            if (File.Exists(tmp)) File.Delete(tmp);
            using (var c = new SqliteConnection("Data Source=" + tmp + ";Version=3;"))
            {
                c.Open();
                // WAL stays set in the file: readers and a writer of other sessions don't block each other.
                using (var cmd = new SqliteCommand("PRAGMA journal_mode=WAL;", c)) cmd.ExecuteNonQuery();
                var runner = new Engine(c, db, new NullSink());
                using (var cmd = new SqliteCommand("BEGIN;" + Internal, c)) cmd.ExecuteNonQuery();
                var files = Directory.Exists(SchemaFolder) ? Directory.GetFiles(SchemaFolder, "*.sql").OrderBy(f => Path.GetFileName(f), StringComparer.Ordinal).ToArray() : new string[0];
                if (files.Length == 0) Console.Error.WriteLine("No schema files in " + SchemaFolder);
                foreach (var f in files)
                {
                    foreach (var st in SqlText.Split(File.ReadAllText(f)))
                    {
                        try { runner.Statement(st, null); }
                        catch (Exception e)
                        {
                            var m = e.Message;
                            if (m.Contains("already exists") || m.Contains("duplicate column")) continue;
                            Console.Error.WriteLine("{0}: {1}\n  in: {2}", Path.GetFileName(f), m.Replace("\n", " "), st.Length > 300 ? st.Substring(0, 300) + "..." : st);
                        }
                    }
                }
                using (var cmd = new SqliteCommand("COMMIT", c)) cmd.ExecuteNonQuery();
            }
            File.Move(tmp, file);
            Console.WriteLine("Created database {0} ({1})", db, file);
        }
    }

    class Engine
    {
        public SqliteConnection Conn;
        public string Database;
        public ISink Sink;
        public int TranCount;
        long tranId;

        public Engine(SqliteConnection conn, string db, ISink sink) { Conn = conn; Database = db; Sink = sink; }

        // Runs a batch (or a procedure body): statement by statement, stopping at the first error.
        public void Batch(string text, Dictionary<string, object> pars)
        {
            foreach (var st in SqlText.Split(text)) Statement(st, pars);
        }

        public void Statement(string st, Dictionary<string, object> pars)
        {
            if (Databases.Log) Console.WriteLine("[{0}] {1}", Database, st);
            var t = SqlText.Tokenize(st);
            var words = t.Where(x => x.K != K.Ws).ToList();
            if (words.Count == 0) return;
            var w0 = words[0].Lower;
            var w1 = words.Count > 1 ? words[1].Lower : "";
            switch (w0)
            {
                case "set":
                    if (words.Count > 1 && words[1].T.StartsWith("@")) { Assign(t, pars); return; }
                    Sink.Done("", 0); return;
                case "print": Sink.Done("", 0); return;
                case "select":
                    if (words.Count > 2 && words[1].T.StartsWith("@") && words[2].Is("=")) { Assign(t, pars); return; }
                    break;
                case "use": Use(words[1].Name); return;
                case "begin":
                    if (w1 == "tran" || w1 == "transaction" || words.Count == 1) { Begin(); return; }
                    break;
                case "commit": Commit(); return;
                case "rollback": Rollback(); return;
                case "exec": case "execute":
                    {
                        int i = t.IndexOf(words[1]);
                        Call(t, i, pars);
                        return;
                    }
                case "backup": Backup(words, pars); return;
                case "create": case "alter":
                    if (w1 == "proc" || w1 == "procedure") { DefineProcedure(st, w0 == "alter"); Sink.Done("", 0); return; }
                    if (w1 == "function") { DefineFunction(st); Sink.Done("", 0); return; }
                    break;
                case "drop":
                    if (w1 == "proc" || w1 == "procedure")
                    {
                        Run("DELETE FROM __procedures WHERE name = @n", new Dictionary<string, object> { { "@n", ProcName(words[2]) } }, null);
                        Sink.Done("", 0); return;
                    }
                    break;
            }
            if (words[0].K == K.Word && !Keywords.Contains(w0) && FindProcedure(ProcName(words[0])) != null) { Call(t, t.IndexOf(words[0]), pars); return; }
            Run(SqlText.Translate(st, ScalarFunctions()), pars, Sink, w0);
        }

        static readonly HashSet<string> Keywords = new HashSet<string> { "select", "insert", "update", "delete", "create", "alter", "drop", "with", "values", "pragma" };

        static string ProcName(Tok t)
        {
            var n = t.Name;
            var dot = n.LastIndexOf('.');
            return dot >= 0 ? n.Substring(dot + 1).Trim('[', ']') : n;
        }

        void Use(string db)
        {
            var old = Database;
            var c = Databases.Open(db);
            if (TranCount > 0) Rollback();
            Conn.Dispose();
            Conn = c; Database = db;
            Sink.Database(old, db);
            Sink.Done("", 0);
        }

        public void Begin()
        {
            if (TranCount++ == 0)
            {
                Exec("BEGIN");
                tranId++;
                Sink.Transaction(8, tranId);
            }
            Sink.Done("", 0);
        }

        public void Commit()
        {
            if (TranCount == 0) throw new SqlError("The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3902);
            if (--TranCount == 0) { Exec("COMMIT"); Sink.Transaction(9, tranId); }
            Sink.Done("", 0);
        }

        public void Rollback()
        {
            if (TranCount == 0) throw new SqlError("The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3903);
            TranCount = 0;
            Exec("ROLLBACK");
            Sink.Transaction(10, tranId);
            Sink.Done("", 0);
        }

        public long CurrentTransaction { get { return TranCount > 0 ? tranId : 0; } }

        void Exec(string sql) { using (var c = new SqliteCommand(sql, Conn)) c.ExecuteNonQuery(); }

        // Runs one SQLite statement; rows and counts go to the sink.
        void Run(string sql, Dictionary<string, object> pars, ISink sink, string verb = "")
        {
            using (var cmd = new SqliteCommand(sql, Conn))
            {
                foreach (var name in Regex.Matches(sql, @"(?<![\w@])@\w+").Cast<Match>().Select(m => m.Value).Distinct())
                {
                    object v;
                    if (pars == null || !pars.TryGetValue(name.ToLowerInvariant(), out v))
                        throw new SqlError("Must declare the scalar variable \"" + name + "\".", 137);
                    cmd.Parameters.Add(new SqliteParameter(name, ToSqlite(v)));
                }
                try
                {
                    using (var r = cmd.ExecuteReader())
                    {
                        if (r.FieldCount == 0) { if (sink != null) sink.Done(verb, r.RecordsAffected); return; }
                        var cols = new List<Column>();
                        for (int i = 0; i < r.FieldCount; i++) cols.Add(new Column { Name = r.GetName(i), Declared = r.GetDataTypeName(i) ?? "" });
                        var rows = new List<object[]>();
                        while (r.Read())
                        {
                            var row = new object[r.FieldCount];
                            for (int i = 0; i < row.Length; i++)
                            {
                                try { row[i] = r.GetValue(i); }
                                catch (Exception) { row[i] = r.GetString(i); }
                            }
                            rows.Add(row);
                        }
                        if (sink != null) { sink.Rows(cols, rows); sink.Done("select", rows.Count); }
                    }
                }
                catch (SqliteException e) { throw new SqlError(e.Message.Replace("SQLite error\r\n", "").Replace("SQLite error\n", "").Trim(), 102); }
            }
        }

        class Capture : ISink
        {
            public List<object[]> Got = new List<object[]>();
            public void Rows(List<Column> cols, List<object[]> rows) { Got.AddRange(rows); }
            public void Done(string verb, long count) { }
            public void Database(string oldDb, string newDb) { }
            public void Transaction(int kind, long id) { }
        }

        // SET @p = expr, SELECT @p = expr [, @q = expr ...] [FROM ...]: the expressions run on SQLite with the parameters
        // bound, and their values (of the last row; a SELECT finding no row leaves the parameters as they were) go into
        // the parameters.
        void Assign(List<Tok> t, Dictionary<string, object> pars)
        {
            int start = t.FindIndex(x => x.K != K.Ws), item = start + 1, d = 0, end = t.Count;
            bool set = t[start].Is("set");
            var targets = new List<string>();
            var exprs = new List<string>();
            for (int i = start + 1; i <= t.Count; i++)
            {
                if (i < t.Count)
                {
                    if (t[i].Is("(")) d++; else if (t[i].Is(")")) d--;
                    if (d != 0 || !(t[i].Is(",") || (!set && t[i].Is("from")))) continue;
                }
                var a = t.GetRange(item, i - item);
                var target = a.FirstOrDefault(x => x.K != K.Ws);
                int eq = a.FindIndex(x => x.Is("="));
                if (target == null || !target.T.StartsWith("@") || eq < 0 || a.IndexOf(target) > eq)
                    throw new SqlError("Incorrect syntax near '" + SqlText.Join(a).Trim() + "': each item must be @variable = expression.", 102);
                if (pars == null || !pars.ContainsKey(target.Lower)) throw new SqlError("Must declare the scalar variable \"" + target.T + "\".", 137);
                targets.Add(target.Lower);
                exprs.Add(SqlText.Join(a.Skip(eq + 1)));
                item = i + 1;
                if (i == t.Count || t[i].Is("from")) { end = i; break; }
            }
            var rows = new Capture();
            Run(SqlText.Translate("SELECT " + string.Join(",", exprs) + " " + SqlText.Join(t.Skip(end)), ScalarFunctions()), pars, rows);
            if (rows.Got.Count > 0)
                for (int i = 0; i < targets.Count; i++) pars[targets[i]] = rows.Got[rows.Got.Count - 1][i];
            Sink.Done("", 0);
        }

        static object ToSqlite(object v)
        {
            if (v is DateTime) return Functions.Fmt((DateTime)v);
            if (v is bool) return (bool)v ? 1L : 0L;
            if (v is decimal) return (double)(decimal)v;
            if (v is Guid) return v.ToString().ToUpperInvariant();
            DateTime d;
            if (v is string && Functions.TryNamedMonthDate((string)v, out d)) return Functions.Fmt(d);
            return v ?? DBNull.Value;
        }

        // ---- stored procedures ----

        class Proc { public string Name; public List<Tuple<string, object>> Params = new List<Tuple<string, object>>(); public string Body; }

        void DefineProcedure(string text, bool replace)
        {
            var t = SqlText.Tokenize(text);
            var w = t.Where(x => x.K != K.Ws).ToList();
            var name = ProcName(w[2]);
            if (w.Count > 3 && w[3].Is(".")) name = ProcName(w[4]);
            int nameIdx = t.IndexOf(w.Count > 3 && w[3].Is(".") ? w[4] : w[2]);
            int asIdx = -1, d = 0;
            for (int i = nameIdx + 1; i < t.Count; i++)
            {
                if (t[i].Is("(")) d++; else if (t[i].Is(")")) d--;
                else if (d == 0 && t[i].Is("as")) { asIdx = i; break; }
            }
            if (asIdx < 0) throw new SqlError("Incorrect syntax near '" + name + "': CREATE PROCEDURE needs AS.", 102);
            var decl = SqlText.Join(t.GetRange(nameIdx + 1, asIdx - nameIdx - 1)).Trim();
            if (decl.StartsWith("(") && decl.EndsWith(")")) decl = decl.Substring(1, decl.Length - 2);
            var body = SqlText.Join(t.GetRange(asIdx + 1, t.Count - asIdx - 1)).Trim();
            if (!replace && FindProcedure(name) != null) throw new SqlError("There is already an object named '" + name + "' in the database.", 2714);
            Run("INSERT OR REPLACE INTO __procedures (name, params, body) VALUES (@n, @p, @b)",
                new Dictionary<string, object> { { "@n", name }, { "@p", decl }, { "@b", body } }, null);
        }

        Proc FindProcedure(string name)
        {
            using (var cmd = new SqliteCommand("SELECT name, params, body FROM __procedures WHERE name = @n", Conn))
            {
                cmd.Parameters.Add(new SqliteParameter("@n", name));
                using (var r = cmd.ExecuteReader())
                {
                    if (!r.Read()) return null;
                    var p = new Proc { Name = r.GetString(0), Body = r.GetString(2) };
                    var t = SqlText.Tokenize(r.GetString(1));
                    foreach (var a in SqlText.Args(t, 0, t.Count))
                    {
                        if (a.Count == 0) continue;
                        int eq = a.FindIndex(x => x.Is("="));
                        p.Params.Add(Tuple.Create(a[0].Lower, eq > 0 && eq + 1 < a.Count ? Literal(a.Skip(eq + 1).ToList(), null) : null));
                    }
                    return p;
                }
            }
        }

        static object Literal(List<Tok> a, Dictionary<string, object> pars)
        {
            if (a.Count == 0) return DBNull.Value;
            var x = a[0];
            if (x.Is("-") && a.Count > 1) { var v = Literal(a.Skip(1).ToList(), pars); return v is long ? -(long)v : (object)(-(double)v); }
            if (x.K == K.Str) return x.StrValue;
            if (x.K == K.Num) { long l; if (long.TryParse(x.T, out l)) return l; return double.Parse(x.T, CultureInfo.InvariantCulture); }
            if (x.Is("null") || x.Is("default")) return DBNull.Value;
            if (x.T.StartsWith("@"))
            {
                object v;
                if (pars != null && pars.TryGetValue(x.Lower, out v)) return v;
                throw new SqlError("Must declare the scalar variable \"" + x.T + "\".", 137);
            }
            return x.Name;   // a bare word argument is text
        }

        // ---- scalar functions ----

        // CREATE/ALTER FUNCTION [dbo.]name(@p type, ...) RETURNS type AS BEGIN RETURN expression END: kept as the
        // parameter names and the RETURN expression.
        void DefineFunction(string text)
        {
            var m = Regex.Match(text, @"^\s*(?:create|alter)\s+function\s+(?:\[?dbo\]?\.)?\[?(\w+)\]?\s*\((.*?)\)\s*returns\s+.*?\bas\s+begin\s+return\s+(.*?)\s*;?\s+end\s*;?\s*$",
                RegexOptions.IgnoreCase | RegexOptions.Singleline);
            if (!m.Success) throw new SqlError("Incorrect syntax near 'FUNCTION': the stand-in runs only name(@p type, ...) RETURNS type AS BEGIN RETURN expression END.", 102);
            var names = Regex.Matches(m.Groups[2].Value, @"@\w+").Cast<Match>().Select(p => p.Value.ToLowerInvariant());
            Run("INSERT OR REPLACE INTO __functions (name, params, body) VALUES (@n, @p, @b)",
                new Dictionary<string, object> { { "@n", m.Groups[1].Value }, { "@p", string.Join(",", names) }, { "@b", m.Groups[3].Value } }, null);
        }

        Dictionary<string, Tuple<string[], string>> ScalarFunctions()
        {
            var fns = new Dictionary<string, Tuple<string[], string>>(StringComparer.OrdinalIgnoreCase);
            try
            {
                using (var cmd = new SqliteCommand("SELECT name, params, body FROM __functions", Conn))
                using (var r = cmd.ExecuteReader())
                    while (r.Read()) fns[r.GetString(0)] = Tuple.Create(r.GetString(1).Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries), r.GetString(2));
            }
            catch (SqliteException) { }   // a database made before __functions existed
            return fns;
        }

        // tokens[at] is the procedure name; the rest of the statement are its arguments.
        void Call(List<Tok> t, int at, Dictionary<string, object> pars)
        {
            int nameEnd = at;
            while (nameEnd + 2 < t.Count && t[nameEnd + 1].Is(".")) nameEnd += 2;
            var name = ProcName(t[nameEnd]);
            var args = new List<KeyValuePair<string, object>>();
            foreach (var a in SqlText.Args(t, nameEnd + 1, t.Count))
            {
                if (a.Count == 0) continue;
                if (a.Count > 2 && a[0].T.StartsWith("@") && a[1].Is("="))
                    args.Add(new KeyValuePair<string, object>(a[0].Lower, Literal(a.Skip(2).Where(x => !x.Is("output") && !x.Is("out")).ToList(), pars)));
                else
                    args.Add(new KeyValuePair<string, object>(null, Literal(a.Where(x => !x.Is("output") && !x.Is("out")).ToList(), pars)));
            }
            CallProcedure(name, args);
        }

        // Runs a procedure; gives its parameters' values after the body ran (SET/SELECT @p = ... changes them).
        public Dictionary<string, object> CallProcedure(string name, List<KeyValuePair<string, object>> args)
        {
            var p = FindProcedure(name);
            if (p == null) throw new SqlError("Could not find stored procedure '" + name + "'.", 2812);
            var vals = new Dictionary<string, object>();
            for (int i = 0; i < p.Params.Count; i++)
            {
                var pn = p.Params[i].Item1;
                object v = null;
                var named = args.Where(a => a.Key == pn).ToList();
                if (named.Count > 0) v = named[0].Value;
                else if (i < args.Count && args[i].Key == null) v = args[i].Value;
                if (v == null) v = p.Params[i].Item2;
                if (v == null) throw new SqlError("Procedure or function '" + p.Name + "' expects parameter '" + pn + "', which was not supplied.", 201);
                vals[pn] = v;
            }
            if (args.Count(a => a.Key == null) > p.Params.Count) throw new SqlError("Procedure or function " + p.Name + " has too many arguments specified.", 8144);
            var body = p.Body;
            var m = Regex.Match(body, @"^\s*begin\s+(?!tran)(.*)\bend\s*;?\s*$", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            if (m.Success) body = m.Groups[1].Value;
            Batch(body, vals);
            return vals;
        }

        // BACKUP DATABASE name TO DISK = 'path' [WITH ...]: a copy of that database's SQLite file at path. A Windows path
        // ('C:\Backup\x.bak') becomes a path under the data folder (DataFolder/Backup/x.bak); a relative one is taken
        // from the data folder too.
        void Backup(List<Tok> w, Dictionary<string, object> pars)
        {
            int disk = w.FindIndex(x => x.Is("disk"));
            if (w.Count < 3 || !w[1].Is("database") || disk < 0 || disk + 2 >= w.Count) throw new SqlError("Incorrect syntax near 'BACKUP'.", 102);
            var db = Literal(new List<Tok> { w[2] }, pars).ToString();
            var path = Literal(new List<Tok> { w[disk + 2] }, pars).ToString();
            var target = BackupPath(path);
            if (!File.Exists(Databases.FileOf(db))) throw new SqlError("Database '" + db + "' does not exist. Make sure that the name is entered correctly.", 911);
            Directory.CreateDirectory(Path.GetDirectoryName(target));
            if (File.Exists(target)) File.Delete(target);
            using (var c = Databases.Open(db))
            using (var cmd = new SqliteCommand("VACUUM INTO @f", c))
            {
                cmd.Parameters.Add(new SqliteParameter("@f", target));
                cmd.ExecuteNonQuery();
            }
            Console.WriteLine("Backed up {0} to {1}", db, target);
            Sink.Done("", 0);
        }

        public static string BackupPath(string path)
        {
            path = Regex.Replace(path.Trim(), @"^[A-Za-z]:", "").Replace('\\', '/').TrimStart('/');
            return Path.GetFullPath(Path.Combine(Databases.DataFolder, path));
        }
    }
}
