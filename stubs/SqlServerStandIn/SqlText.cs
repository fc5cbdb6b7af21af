// SQL Server stand-in: splits T-SQL text into statements and rewrites the T-SQL forms the project's SQL uses into
// SQLite: TOP n -> LIMIT n, isnull( -> ifnull(, dbo. and WITH (NOLOCK) / WITH (UPDLOCK, ..) dropped, CONVERT/DATEDIFF/DATEADD/DATEPART's
// first argument quoted, LEFT(/RIGHT( -> tsql_left/tsql_right, string + string -> ||, 'True'/'False' -> 1/0,
// dates written with a month name ('14 December 2026') -> 'yyyy-MM-dd HH:mm:ss', INFORMATION_SCHEMA.X -> a view,
// text columns of CREATE/ALTER TABLE compared without case (as SQL Server's default collation does),
// `int IDENTITY(1,1)` -> `integer PRIMARY KEY AUTOINCREMENT`, DEFAULT getdate() -> DEFAULT (getdate()), a call of one of
// the database's own scalar functions (CREATE FUNCTION f(@p type) RETURNS type AS BEGIN RETURN (select ...) END) ->
// its RETURN expression as a subquery with each @p replaced by the call's argument (so a column of the body's own tables
// named like an argument's column would shadow it).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServerStandIn
{
    enum K { Ws, Word, Num, Str, Quoted, Punct }

    class Tok
    {
        public K K; public string T;
        public Tok(K k, string t) { K = k; T = t; }
        public string Lower { get { return T.ToLowerInvariant(); } }
        public bool Is(string s) { return (K == K.Word || K == K.Punct) && string.Equals(T, s, StringComparison.OrdinalIgnoreCase); }
        public string StrValue { get { return (T.Length > 1 && T.EndsWith("'") ? T.Substring(1, T.Length - 2) : T.Substring(1)).Replace("''", "'"); } }
        public string Name { get { return K == K.Quoted ? T.Substring(1, T.Length - 2) : T; } }
        public override string ToString() { return T; }
    }

    static class SqlText
    {
        public const string DateFormat = "yyyy-MM-dd HH:mm:ss";

        public static List<Tok> Tokenize(string s)
        {
            var l = new List<Tok>();
            int i = 0, n = s.Length;
            while (i < n)
            {
                char c = s[i]; int st = i;
                if (char.IsWhiteSpace(c)) { while (i < n && char.IsWhiteSpace(s[i])) i++; l.Add(new Tok(K.Ws, s.Substring(st, i - st))); }
                else if (c == '-' && i + 1 < n && s[i + 1] == '-') { while (i < n && s[i] != '\n') i++; l.Add(new Tok(K.Ws, " ")); }
                else if (c == '/' && i + 1 < n && s[i + 1] == '*') { var e = s.IndexOf("*/", i + 2); i = e < 0 ? n : e + 2; l.Add(new Tok(K.Ws, " ")); }
                else if (c == '\'')
                {
                    i++;
                    while (i < n) { if (s[i] == '\'') { if (i + 1 < n && s[i + 1] == '\'') i += 2; else break; } else i++; }
                    i = Math.Min(i + 1, n);
                    l.Add(new Tok(K.Str, s.Substring(st, i - st)));
                }
                else if (c == '[' || c == '"')
                {
                    char close = c == '[' ? ']' : '"';
                    i++;
                    while (i < n && s[i] != close) i++;
                    i = Math.Min(i + 1, n);
                    l.Add(new Tok(K.Quoted, s.Substring(st, i - st)));
                }
                else if (char.IsLetter(c) || c == '_' || c == '@' || c == '#')
                {
                    while (i < n && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '@' || s[i] == '#' || s[i] == '$')) i++;
                    var w = s.Substring(st, i - st);
                    if ((w == "N" || w == "n") && i < n && s[i] == '\'') continue;   // N'text'
                    l.Add(new Tok(K.Word, w));
                }
                else if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(s[i + 1])))
                {
                    while (i < n && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i < n && (s[i] == 'e' || s[i] == 'E') && i + 1 < n && (char.IsDigit(s[i + 1]) || s[i + 1] == '-' || s[i + 1] == '+')) { i += 2; while (i < n && char.IsDigit(s[i])) i++; }
                    l.Add(new Tok(K.Num, s.Substring(st, i - st)));
                    if (i < n && (char.IsLetter(s[i]) || s[i] == '_')) l.Add(new Tok(K.Ws, " "));   // 40002order by: SQL Server ends the number there
                }
                else
                {
                    var two = i + 1 < n ? s.Substring(i, 2) : "";
                    if (two == "<>" || two == "!=" || two == ">=" || two == "<=" || two == "||") i += 2; else i++;
                    l.Add(new Tok(K.Punct, s.Substring(st, i - st)));
                }
            }
            return l;
        }

        public static string Join(IEnumerable<Tok> t) { return string.Concat(t.Select(x => x.T)); }

        static int Next(List<Tok> t, int i) { i++; while (i < t.Count && t[i].K == K.Ws) i++; return i; }
        static int Prev(List<Tok> t, int i) { i--; while (i >= 0 && t[i].K == K.Ws) i--; return i; }
        static bool At(List<Tok> t, int i, string s) { return i >= 0 && i < t.Count && t[i].Is(s); }

        public static int Close(List<Tok> t, int open)
        {
            int d = 0;
            for (int i = open; i < t.Count; i++)
            {
                if (t[i].Is("(")) d++;
                else if (t[i].Is(")") && --d == 0) return i;
            }
            return t.Count - 1;
        }

        static int Open(List<Tok> t, int close)
        {
            int d = 0;
            for (int i = close; i >= 0; i--)
            {
                if (t[i].Is(")")) d++;
                else if (t[i].Is("(") && --d == 0) return i;
            }
            return 0;
        }

        // Splits a batch into statements: at GO lines and at semicolons; a CREATE PROCEDURE runs to the next GO.
        public static List<string> Split(string batch)
        {
            var res = new List<string>();
            foreach (var chunk in Regex.Split(batch, @"^\s*GO\s*;?\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
            {
                var t = Tokenize(chunk);
                var sb = new StringBuilder();
                for (int i = 0; i < t.Count; i++)
                {
                    // A procedure runs to the end of its GO block, whatever statements stand before it.
                    if (sb.ToString().Trim().Length == 0)
                    {
                        int f = Next(t, i - 1);
                        if (f < t.Count && (t[f].Is("create") || t[f].Is("alter")) && (At(t, Next(t, f), "procedure") || At(t, Next(t, f), "proc") || At(t, Next(t, f), "function")))
                        {
                            for (int j = i; j < t.Count; j++) sb.Append(t[j].T);
                            break;
                        }
                    }
                    if (t[i].Is(";")) { if (sb.ToString().Trim().Length > 0) res.Add(sb.ToString().Trim()); sb.Clear(); }
                    else sb.Append(t[i].T);
                }
                if (sb.ToString().Trim().Length > 0) res.Add(sb.ToString().Trim());
            }
            return res;
        }

        static readonly HashSet<string> StringFuncs = new HashSet<string> {
            "ltrim", "rtrim", "trim", "upper", "lower", "substring", "substr", "tsql_left", "tsql_right", "replace", "space", "replicate" };

        static readonly HashSet<string> TextTypes = new HashSet<string> { "varchar", "nvarchar", "char", "nchar", "text", "ntext" };

        static bool IsTextType(string s) { s = s.ToLowerInvariant(); return s.Contains("char") || s.Contains("text"); }

        // Is the call tokens[fn] ( ... ) known to give text?
        static bool StringCall(List<Tok> t, int fn, int open, int close)
        {
            if (fn < 0 || t[fn].K != K.Word) return false;
            var f = t[fn].Lower;
            if (StringFuncs.Contains(f)) return true;
            if (f == "tsql_convert" || f == "convert") { int a = Next(t, open); return a < close && IsTextType(t[a].T); }
            if (f == "ifnull" || f == "coalesce") { int p = Prev(t, close); return p >= 0 && t[p].K == K.Str || StringOperand(t, p, false); }
            if (f == "cast") { for (int i = open; i < close; i++) if (t[i].Is("as")) { int a = Next(t, i); return a < close && IsTextType(t[a].T); } }
            return false;
        }

        static bool StringOperand(List<Tok> t, int i, bool forward)
        {
            if (i < 0 || i >= t.Count) return false;
            if (t[i].K == K.Str) return true;
            int p = forward ? i : t[i].Is(")") ? Open(t, i) : -1;   // (select <text> ...)
            if (At(t, p, "(") && At(t, Next(t, p), "select")) return StringOperand(t, Next(t, Next(t, p)), true);
            if (!forward && t[i].Is(")")) return StringCall(t, Prev(t, p), p, i);
            if (forward && t[i].K == K.Word) { int o = Next(t, i); if (At(t, o, "(")) return StringCall(t, i, o, Close(t, o)); }
            if (!forward && t[i].Is("end"))
            {
                // CASE ... END giving text in a THEN or ELSE branch
                int d = 0;
                for (int j = i; j >= 0; j--)
                {
                    if (t[j].Is("end")) d++;
                    else if (t[j].Is("case") && --d == 0) break;
                    else if (d == 1 && t[j].K == K.Str && (At(t, Prev(t, j), "then") || At(t, Prev(t, j), "else"))) return true;
                }
            }
            return false;
        }

        public static string Translate(string sql, Dictionary<string, Tuple<string[], string>> functions = null)
        {
            var t = Tokenize(sql);
            int first = Next(t, -1);
            bool ddl = first < t.Count && (t[first].Is("create") || t[first].Is("alter")) && At(t, Next(t, first), "table");
            // DELETE t WHERE .. / INSERT t (..) without FROM / INTO
            if (first < t.Count && (t[first].Is("delete") || t[first].Is("insert")))
            {
                int nx = Next(t, first);
                string kw = t[first].Is("delete") ? "from" : "into";
                if (nx < t.Count && !t[nx].Is(kw)) t.Insert(nx, new Tok(K.Word, kw + " "));
            }
            for (int i = 0; i < t.Count; i++)
            {
                var x = t[i];
                if (x.K == K.Str)
                {
                    var v = x.StrValue; DateTime d;
                    if (v.Equals("true", StringComparison.OrdinalIgnoreCase)) t[i] = new Tok(K.Num, "1");
                    else if (v.Equals("false", StringComparison.OrdinalIgnoreCase)) t[i] = new Tok(K.Num, "0");
                    else if (Functions.TryNamedMonthDate(v, out d)) t[i] = new Tok(K.Str, "'" + Functions.Fmt(d) + "'");
                    continue;
                }
                if (x.K == K.Punct && x.T == "+")
                {
                    if (StringOperand(t, Prev(t, i), false) || StringOperand(t, Next(t, i), true)) t[i] = new Tok(K.Punct, "||");
                    continue;
                }
                if (x.K != K.Word && x.K != K.Quoted) continue;
                int n = Next(t, i);
                var w = x.K == K.Quoted ? x.Name.ToLowerInvariant() : x.Lower;
                if (ddl && w == "identity")
                {
                    // ID int IDENTITY(1,1) [PRIMARY KEY] -> ID integer PRIMARY KEY AUTOINCREMENT
                    int p = Prev(t, i);
                    if (p >= 0 && t[p].Lower.Contains("int")) t[p] = new Tok(K.Word, "integer");
                    int e = At(t, n, "(") ? Close(t, n) : i;
                    int k = Next(t, e);
                    if (At(t, k, "primary") && At(t, Next(t, k), "key")) e = Next(t, k);
                    t.RemoveRange(i, e - i + 1);
                    t.Insert(i, new Tok(K.Word, "PRIMARY KEY AUTOINCREMENT"));
                    continue;
                }
                if (ddl && w == "default" && n < t.Count && t[n].K == K.Word && At(t, Next(t, n), "("))
                {
                    // DEFAULT getdate() -> DEFAULT (getdate())
                    int e = Close(t, Next(t, n));
                    t.Insert(e + 1, new Tok(K.Punct, ")"));
                    t.Insert(n, new Tok(K.Punct, "("));
                    continue;
                }
                if (w == "dbo" && At(t, n, ".")) { t.RemoveRange(i, n - i + 1); i--; continue; }
                if (x.K == K.Quoted) continue;
                if (w == "with" && At(t, n, "(") && (At(t, Next(t, n), "nolock") || At(t, Next(t, n), "updlock"))) { t.RemoveRange(i, Close(t, n) - i + 1); i--; continue; }
                if (w == "information_schema" && At(t, n, ".")) { int m = Next(t, n); t[i] = new Tok(K.Word, "INFORMATION_SCHEMA_" + t[m].T); t.RemoveRange(i + 1, m - i); continue; }
                if (ddl && TextTypes.Contains(w) && Prev(t, i) >= 0 && (t[Prev(t, i)].K == K.Word || t[Prev(t, i)].K == K.Quoted)) { TextCollate(t, i); continue; }
                if (!At(t, n, "(")) continue;
                Tuple<string[], string> fn;
                if (functions != null && functions.TryGetValue(w, out fn))
                {
                    int close = Close(t, n);
                    var args = Args(t, n + 1, close);
                    var inline = new List<Tok>();
                    foreach (var b in Tokenize("(" + fn.Item2 + ")"))
                    {
                        int k = Array.IndexOf(fn.Item1, b.Lower);
                        if (b.K != K.Word || k < 0 || k >= args.Count) { inline.Add(b); continue; }
                        inline.Add(new Tok(K.Punct, "("));
                        foreach (var a in args[k]) { inline.Add(a); inline.Add(new Tok(K.Ws, " ")); }
                        inline.Add(new Tok(K.Punct, ")"));
                    }
                    t.RemoveRange(i, close - i + 1);
                    t.InsertRange(i, inline);
                    i--;
                    continue;
                }
                if (w == "isnull") t[i] = new Tok(K.Word, "ifnull");
                else if (w == "left" || w == "right") t[i] = new Tok(K.Word, "tsql_" + w);
                else if (w == "convert" || w == "datediff" || w == "dateadd" || w == "datepart")
                {
                    int a = Next(t, n), comma = a;
                    int d = 0;
                    while (comma < t.Count && !(d == 0 && t[comma].Is(","))) { if (t[comma].Is("(")) d++; else if (t[comma].Is(")")) d--; comma++; }
                    if (comma >= t.Count) continue;
                    var arg = Join(t.GetRange(a, comma - a)).Trim().Replace("'", "");
                    t.RemoveRange(a, comma - a);
                    t.Insert(a, new Tok(K.Str, "'" + arg + "'"));
                    if (w == "convert") t[i] = new Tok(K.Word, "tsql_convert");
                }
            }
            // TOP n -> LIMIT n at the end of its own SELECT
            for (int i = 0; i < t.Count; i++)
            {
                if (!t[i].Is("top")) continue;
                int p = Prev(t, i);
                if (!(At(t, p, "select") || At(t, p, "distinct") || At(t, p, "all"))) continue;
                int a = Next(t, i), end;
                string limit;
                if (At(t, a, "(")) { end = Close(t, a); limit = Join(t.GetRange(a + 1, end - a - 1)).Trim(); }
                else { end = a; limit = t[a].T; }
                int pc = Next(t, end);
                if (At(t, pc, "percent")) end = pc;
                t.RemoveRange(i, end - i + 1);
                if (At(t, pc, "percent")) continue;
                int depth = 0, j = i;
                for (; j < t.Count; j++)
                {
                    if (t[j].Is("(")) depth++;
                    else if (t[j].Is(")")) { if (depth == 0) break; depth--; }
                    else if (depth == 0 && (t[j].Is(";") || t[j].Is("union") || t[j].Is("except") || t[j].Is("intersect"))) break;
                }
                t.Insert(j, new Tok(K.Word, " LIMIT " + limit + " "));
            }
            return Join(t);
        }

        static void TextCollate(List<Tok> t, int i)
        {
            int n = Next(t, i);
            int after = At(t, n, "(") ? Close(t, n) : i;
            if (At(t, Next(t, after), "collate")) return;
            t.Insert(after + 1, new Tok(K.Word, " COLLATE NOCASE"));
        }

        // Splits "a, @b = 'x', 3" (the arguments of a procedure call) at top-level commas.
        public static List<List<Tok>> Args(List<Tok> t, int from, int to)
        {
            var res = new List<List<Tok>>();
            var cur = new List<Tok>();
            int d = 0;
            for (int i = from; i < to; i++)
            {
                if (t[i].Is("(")) d++; else if (t[i].Is(")")) d--;
                if (d == 0 && t[i].Is(",")) { res.Add(cur); cur = new List<Tok>(); continue; }
                if (t[i].K != K.Ws) cur.Add(t[i]);
            }
            if (cur.Count > 0 || res.Count > 0) res.Add(cur);
            return res;
        }
    }
}
