// SQL Server stand-in: the T-SQL built-in functions the project's SQL calls, registered as SQLite functions.
// Dates are kept as text 'yyyy-MM-dd HH:mm:ss' (see SqlText.DateFormat).
using System;
using System.Globalization;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    static class Functions
    {
        public static void Register()
        {
            foreach (var t in typeof(Functions).GetNestedTypes())
                if (t.IsSubclassOf(typeof(SqliteFunction))) SqliteFunction.RegisterFunction(t);
        }

        static readonly string[] DateFormats = {
            "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm",
            "d MMMM yyyy", "d MMMM yyyy HH:mm:ss", "d MMMM yyyy HH:mm", "d MMMM yyyy h:mm:ss tt", "d MMM yyyy", "d MMM yyyy HH:mm:ss",
            "MMM d yyyy h:mmtt", "MMM d yyyy", "yyyyMMdd" };

        // Text with a month name ('14 December 2026'), which SQL Server reads as a date in any language setting.
        static readonly string[] NamedMonthFormats = {
            "d MMMM yyyy", "d MMMM yyyy HH:mm:ss", "d MMMM yyyy HH:mm", "d MMMM yyyy h:mm:ss tt", "d MMM yyyy", "d MMM yyyy HH:mm:ss" };

        public static bool TryNamedMonthDate(string s, out DateTime d)
        {
            d = default(DateTime);
            return s.Length >= 8 && s.Length <= 40 && char.IsDigit(s[0]) &&
                DateTime.TryParseExact(s.Trim(), NamedMonthFormats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, out d);
        }

        public static string Fmt(DateTime d) { return d.ToString(SqlText.DateFormat, CultureInfo.InvariantCulture); }

        public static DateTime? ToDate(object v, int style = 0)
        {
            if (v == null || v is DBNull) return null;
            if (v is DateTime) return (DateTime)v;
            if (v is long || v is double) return new DateTime(1900, 1, 1).AddDays(System.Convert.ToDouble(v));   // a number is days since 1900-01-01
            var s = v.ToString().Trim();
            DateTime d;
            if (style == 103 || style == 3) { if (DateTime.TryParseExact(s.Split(' ')[0], new[] { "dd/MM/yyyy", "d/M/yyyy", "dd/MM/yy" }, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)) return d.Add(TimeOfDay(s)); }
            if (style == 101 || style == 1) { if (DateTime.TryParseExact(s.Split(' ')[0], new[] { "MM/dd/yyyy", "M/d/yyyy" }, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)) return d.Add(TimeOfDay(s)); }
            if (DateTime.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, out d)) return d;
            if (DateTime.TryParse(s, CultureInfo.GetCultureInfo("en-GB"), DateTimeStyles.AllowWhiteSpaces, out d)) return d;
            return null;
        }

        static TimeSpan TimeOfDay(string s)
        {
            var i = s.IndexOf(' ');
            DateTime t;
            return i > 0 && DateTime.TryParse(s.Substring(i + 1), CultureInfo.InvariantCulture, DateTimeStyles.NoCurrentDateDefault, out t) ? t.TimeOfDay : TimeSpan.Zero;
        }

        static string Part(object p) { return p == null ? "" : p.ToString().ToLowerInvariant(); }

        public static object DateDiff(string part, DateTime a, DateTime b)
        {
            switch (part)
            {
                case "year": case "yy": case "yyyy": return (long)(b.Year - a.Year);
                case "quarter": case "qq": case "q": return (long)((b.Year * 4 + (b.Month - 1) / 3) - (a.Year * 4 + (a.Month - 1) / 3));
                case "month": case "mm": case "m": return (long)((b.Year - a.Year) * 12 + b.Month - a.Month);
                case "week": case "wk": case "ww": return (long)Math.Floor(((b.Date - b.Date.AddDays(-(int)b.DayOfWeek)) - (a.Date - a.Date.AddDays(-(int)a.DayOfWeek)) + (b.Date - a.Date)).TotalDays / 7.0);
                case "hour": case "hh": return (long)((b.Date - a.Date).TotalDays * 24 + b.Hour - a.Hour);
                case "minute": case "mi": case "n": return (long)((b.Date - a.Date).TotalDays * 1440 + b.Hour * 60 + b.Minute - a.Hour * 60 - a.Minute);
                case "second": case "ss": case "s": return (long)Math.Floor((new DateTime(b.Year, b.Month, b.Day, b.Hour, b.Minute, b.Second) - new DateTime(a.Year, a.Month, a.Day, a.Hour, a.Minute, a.Second)).TotalSeconds);
                default: return (long)(b.Date - a.Date).TotalDays;   // day, dd, d, dayofyear, dy, y
            }
        }

        public static DateTime DateAdd(string part, double n, DateTime d)
        {
            switch (part)
            {
                case "year": case "yy": case "yyyy": return d.AddYears((int)n);
                case "quarter": case "qq": case "q": return d.AddMonths(3 * (int)n);
                case "month": case "mm": case "m": return d.AddMonths((int)n);
                case "week": case "wk": case "ww": return d.AddDays(7 * (int)n);
                case "hour": case "hh": return d.AddHours((int)n);
                case "minute": case "mi": case "n": return d.AddMinutes((int)n);
                case "second": case "ss": case "s": return d.AddSeconds((int)n);
                default: return d.AddDays((int)n);
            }
        }

        public static long DatePart(string part, DateTime d)
        {
            switch (part)
            {
                case "year": case "yy": case "yyyy": return d.Year;
                case "quarter": case "qq": case "q": return (d.Month - 1) / 3 + 1;
                case "month": case "mm": case "m": return d.Month;
                case "dayofyear": case "dy": case "y": return d.DayOfYear;
                case "week": case "wk": case "ww": return CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday);
                case "weekday": case "dw": case "w": return (int)d.DayOfWeek + 1;
                case "hour": case "hh": return d.Hour;
                case "minute": case "mi": case "n": return d.Minute;
                case "second": case "ss": case "s": return d.Second;
                default: return d.Day;
            }
        }

        // CONVERT(type, value [, style]); the translator passes the type as text.
        public static object Convert(string type, object v, int style)
        {
            if (v == null || v is DBNull) return DBNull.Value;
            type = type.ToLowerInvariant().Replace(" ", "");
            var inv = CultureInfo.InvariantCulture;
            if (type.StartsWith("date") || type.StartsWith("smalldatetime"))
            {
                var d = ToDate(v, style);
                if (d == null) throw new FormatException("Conversion failed when converting date and/or time from character string.");
                return Fmt(d.Value);
            }
            if (type.Contains("int"))
            {
                if (v is long) return v;
                if (v is double) return (long)Math.Truncate((double)v);
                return (long)Math.Truncate(double.Parse(v.ToString().Trim(), inv));
            }
            if (type.StartsWith("decimal") || type.StartsWith("numeric") || type.Contains("money") || type.StartsWith("float") || type.StartsWith("real"))
            {
                var x = v is long ? (double)(long)v : v is double ? (double)v : double.Parse(v.ToString().Trim(), inv);
                var p = type.IndexOf(',');
                if (p > 0) { int sc; if (int.TryParse(type.Substring(p + 1).TrimEnd(')'), out sc)) x = Math.Round(x, sc, MidpointRounding.AwayFromZero); }
                else if (type.Contains("money")) x = Math.Round(x, 4, MidpointRounding.AwayFromZero);
                else if (type.StartsWith("decimal") || type.StartsWith("numeric")) x = Math.Round(x, 0, MidpointRounding.AwayFromZero);
                return x;
            }
            if (type.Contains("char") || type.Contains("text"))
            {
                string s;
                DateTime? d = v is string && style != 0 ? ToDate(v) : null;
                if (d != null)
                {
                    switch (style)
                    {
                        case 103: s = d.Value.ToString("dd/MM/yyyy", inv); break;
                        case 3: s = d.Value.ToString("dd/MM/yy", inv); break;
                        case 101: s = d.Value.ToString("MM/dd/yyyy", inv); break;
                        case 108: s = d.Value.ToString("HH:mm:ss", inv); break;
                        case 112: s = d.Value.ToString("yyyyMMdd", inv); break;
                        case 106: s = d.Value.ToString("dd MMM yyyy", inv); break;
                        case 120: s = d.Value.ToString("yyyy-MM-dd HH:mm:ss", inv); break;
                        default: s = d.Value.ToString("MMM d yyyy h:mmtt", inv); break;
                    }
                }
                else if (v is double) s = ((double)v).ToString("0.############", inv);
                else s = System.Convert.ToString(v, inv);
                var o = type.IndexOf('(');
                int n = 30;
                if (o > 0 && !int.TryParse(type.Substring(o + 1).TrimEnd(')'), out n)) n = int.MaxValue;
                return s.Length > n ? s.Substring(0, n) : s;
            }
            return v;
        }

        [SqliteFunction(Name = "getdate", Arguments = 0, FuncType = FunctionType.Scalar)]
        public class GetDate : SqliteFunction { public override object Invoke(object[] a) { return Fmt(DateTime.Now); } }

        [SqliteFunction(Name = "len", Arguments = 1, FuncType = FunctionType.Scalar)]
        public class Len : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (a[0] == null || a[0] is DBNull) return DBNull.Value;
                return (long)System.Convert.ToString(a[0], CultureInfo.InvariantCulture).TrimEnd(' ').Length;
            }
        }

        [SqliteFunction(Name = "datediff", Arguments = 3, FuncType = FunctionType.Scalar)]
        public class DateDiffF : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                var x = ToDate(a[1]); var y = ToDate(a[2]);
                if (x == null || y == null) return DBNull.Value;
                return DateDiff(Part(a[0]), x.Value, y.Value);
            }
        }

        [SqliteFunction(Name = "dateadd", Arguments = 3, FuncType = FunctionType.Scalar)]
        public class DateAddF : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                var d = ToDate(a[2]);
                if (d == null || a[1] == null || a[1] is DBNull) return DBNull.Value;
                return Fmt(DateAdd(Part(a[0]), System.Convert.ToDouble(a[1], CultureInfo.InvariantCulture), d.Value));
            }
        }

        [SqliteFunction(Name = "datepart", Arguments = 2, FuncType = FunctionType.Scalar)]
        public class DatePartF : SqliteFunction
        {
            public override object Invoke(object[] a) { var d = ToDate(a[1]); return d == null ? (object)DBNull.Value : DatePart(Part(a[0]), d.Value); }
        }

        [SqliteFunction(Name = "day", Arguments = 1, FuncType = FunctionType.Scalar)]
        public class DayF : SqliteFunction { public override object Invoke(object[] a) { var d = ToDate(a[0]); return d == null ? (object)DBNull.Value : (long)d.Value.Day; } }

        [SqliteFunction(Name = "month", Arguments = 1, FuncType = FunctionType.Scalar)]
        public class MonthF : SqliteFunction { public override object Invoke(object[] a) { var d = ToDate(a[0]); return d == null ? (object)DBNull.Value : (long)d.Value.Month; } }

        [SqliteFunction(Name = "year", Arguments = 1, FuncType = FunctionType.Scalar)]
        public class YearF : SqliteFunction { public override object Invoke(object[] a) { var d = ToDate(a[0]); return d == null ? (object)DBNull.Value : (long)d.Value.Year; } }

        [SqliteFunction(Name = "tsql_convert", Arguments = -1, FuncType = FunctionType.Scalar)]
        public class ConvertF : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                int style = a.Length > 2 && !(a[2] is DBNull) ? System.Convert.ToInt32(a[2]) : 0;
                return Convert(a[0].ToString(), a[1], style);
            }
        }

        [SqliteFunction(Name = "tsql_left", Arguments = 2, FuncType = FunctionType.Scalar)]
        public class LeftF : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (a[0] is DBNull || a[1] is DBNull) return DBNull.Value;
                var s = System.Convert.ToString(a[0], CultureInfo.InvariantCulture); var n = System.Convert.ToInt32(a[1]);
                return n >= s.Length ? s : s.Substring(0, Math.Max(n, 0));
            }
        }

        [SqliteFunction(Name = "tsql_right", Arguments = 2, FuncType = FunctionType.Scalar)]
        public class RightF : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (a[0] is DBNull || a[1] is DBNull) return DBNull.Value;
                var s = System.Convert.ToString(a[0], CultureInfo.InvariantCulture); var n = System.Convert.ToInt32(a[1]);
                return n >= s.Length ? s : s.Substring(s.Length - Math.Max(n, 0));
            }
        }

        [SqliteFunction(Name = "charindex", Arguments = -1, FuncType = FunctionType.Scalar)]
        public class CharIndexF : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (a[0] is DBNull || a[1] is DBNull) return DBNull.Value;
                var start = a.Length > 2 ? Math.Max(System.Convert.ToInt32(a[2]) - 1, 0) : 0;
                var s = a[1].ToString();
                return start > s.Length ? 0L : (long)(s.IndexOf(a[0].ToString(), start, StringComparison.OrdinalIgnoreCase) + 1);
            }
        }

        [SqliteFunction(Name = "newid", Arguments = 0, FuncType = FunctionType.Scalar)]
        public class NewIdF : SqliteFunction { public override object Invoke(object[] a) { return Guid.NewGuid().ToString().ToUpperInvariant(); } }

        [SqliteFunction(Name = "ceiling", Arguments = 1, FuncType = FunctionType.Scalar)]
        public class CeilingF : SqliteFunction { public override object Invoke(object[] a) { return a[0] is DBNull ? (object)DBNull.Value : Math.Ceiling(System.Convert.ToDouble(a[0], CultureInfo.InvariantCulture)); } }

        [SqliteFunction(Name = "floor", Arguments = 1, FuncType = FunctionType.Scalar)]
        public class FloorF : SqliteFunction { public override object Invoke(object[] a) { return a[0] is DBNull ? (object)DBNull.Value : Math.Floor(System.Convert.ToDouble(a[0], CultureInfo.InvariantCulture)); } }

        // dbo.ToBaseUnitConversion(measure) and dbo.ToBaseUnitPrice(price, measure, size): the database's own scalar
        // functions behind the shelf-edge labels' unit price. A product sold as `size` of `measure` (ml, gms, l, kg, pack)
        // gets its price per base unit: ml and l per litre, gms and kg per kg, pack per item ("each"); any other
        // measure has no base unit ('' and 0).
        static string BaseUnit(object m, out double perBase)
        {
            switch ((m is DBNull || m == null ? "" : m.ToString().Trim().ToLowerInvariant()))
            {
                case "ml": perBase = 1000; return "litre";
                case "l": case "ltr": case "litre": perBase = 1; return "litre";
                case "g": case "gm": case "gms": perBase = 1000; return "kg";
                case "kg": perBase = 1; return "kg";
                case "pack": perBase = 1; return "each";
                default: perBase = 0; return "";
            }
        }

        [SqliteFunction(Name = "ToBaseUnitConversion", Arguments = 1, FuncType = FunctionType.Scalar)]
        public class ToBaseUnitConversionF : SqliteFunction { public override object Invoke(object[] a) { double f; return BaseUnit(a[0], out f); } }

        [SqliteFunction(Name = "ToBaseUnitPrice", Arguments = 3, FuncType = FunctionType.Scalar)]
        public class ToBaseUnitPriceF : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                double f; BaseUnit(a[1], out f);
                if (a[0] is DBNull || a[2] is DBNull) return 0.0;
                var size = System.Convert.ToDouble(a[2], CultureInfo.InvariantCulture);
                return f == 0 || size == 0 ? 0.0 : Math.Round(System.Convert.ToDouble(a[0], CultureInfo.InvariantCulture) * f / size, 2, MidpointRounding.AwayFromZero);
            }
        }
    }
}
