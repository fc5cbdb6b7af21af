// Part of the Crystal Reports stand-in: reads what is bound to a report and renders it as plain
// text (report name, parameters, rows as a table, then each subreport), which the printer spool,
// Export and the viewer all use.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Text;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal static class DataSourceReader
    {
        /// <summary>
        /// A DataSet gives its tables, a DataTable itself. Anything else is taken as an ADODB
        /// Recordset (stubs/ADODB), read through its ToDataTable(), a copy of its rows.
        /// </summary>
        internal static List<DataTable> Read(object source)
        {
            List<DataTable> result = new List<DataTable>();
            if (source == null) throw new ArgumentNullException("dataSource");
            DataSet ds = source as DataSet;
            if (ds != null)
            {
                foreach (DataTable t in ds.Tables) result.Add(t.Copy());
                return result;
            }
            DataTable dt = source as DataTable;
            if (dt != null)
            {
                result.Add(dt.Copy());
                return result;
            }
            DataView dv = source as DataView;
            if (dv != null)
            {
                result.Add(dv.ToTable());
                return result;
            }
            dt = FromRecordset(source);
            if (dt == null)
                throw new ArgumentException("Unsupported report data source: " + source.GetType().FullName);
            result.Add(dt);
            return result;
        }

        private static DataTable FromRecordset(object source)
        {
            MethodInfo toTable = source.GetType().GetMethod("ToDataTable", Type.EmptyTypes);
            if (toTable == null) return null;
            try
            {
                return toTable.Invoke(source, null) as DataTable;
            }
            catch (TargetInvocationException e)
            {
                throw e.InnerException;
            }
        }
    }

    internal static class ReportText
    {
        private const int MaxColumnWidth = 40;

        internal static string Render(ReportDocument report)
        {
            StringBuilder sb = new StringBuilder();
            Render(report, sb, "");
            return sb.ToString();
        }

        private static void Render(ReportDocument report, StringBuilder sb, string heading)
        {
            string title = heading + report.ReportName;
            sb.AppendLine(title);
            sb.AppendLine(new string('=', Math.Max(title.Length, 1)));
            foreach (ParameterFieldDefinition p in report.DataDefinition.ParameterFields)
            {
                string values = string.Join(", ", p.CurrentValues.Select(v => Text(v)).ToArray());
                sb.AppendLine(p.Name + ": " + values);
            }
            sb.AppendLine();
            foreach (DataTable t in report.Data)
            {
                if (report.Data.Count > 1) sb.AppendLine("[" + t.TableName + "]");
                RenderTable(t, sb);
                sb.AppendLine();
            }
            foreach (ReportDocument sub in report.Subreports)
                Render(sub, sb, "Subreport: ");
        }

        private static void RenderTable(DataTable t, StringBuilder sb)
        {
            int n = t.Columns.Count;
            int[] width = new int[n];
            string[][] cells = new string[t.Rows.Count][];
            for (int c = 0; c < n; c++) width[c] = Math.Min(MaxColumnWidth, t.Columns[c].ColumnName.Length);
            for (int r = 0; r < t.Rows.Count; r++)
            {
                cells[r] = new string[n];
                for (int c = 0; c < n; c++)
                {
                    string s = Text(t.Rows[r][c]).Replace("\r", " ").Replace("\n", " ");
                    if (s.Length > MaxColumnWidth) s = s.Substring(0, MaxColumnWidth);
                    cells[r][c] = s;
                    width[c] = Math.Max(width[c], s.Length);
                }
            }
            sb.AppendLine(Line(t.Columns.Cast<DataColumn>().Select(col => Cut(col.ColumnName)).ToArray(), width));
            sb.AppendLine(string.Join("-+-", width.Select(w => new string('-', w)).ToArray()));
            foreach (string[] row in cells) sb.AppendLine(Line(row, width));
            sb.AppendLine("(" + t.Rows.Count + (t.Rows.Count == 1 ? " row)" : " rows)"));
        }

        private static string Cut(string s)
        {
            return s.Length > MaxColumnWidth ? s.Substring(0, MaxColumnWidth) : s;
        }

        private static string Line(string[] cells, int[] width)
        {
            return string.Join(" | ", cells.Select((s, i) => s.PadRight(width[i])).ToArray()).TrimEnd();
        }

        private static string Text(ParameterValue value)
        {
            ParameterDiscreteValue discrete = value as ParameterDiscreteValue;
            if (discrete != null) return Text(discrete.Value);
            ParameterRangeValue range = value as ParameterRangeValue;
            return range != null ? Text(range.StartValue) + " - " + Text(range.EndValue) : "";
        }

        private static string Text(object value)
        {
            if (value == null || value is DBNull) return "";
            IFormattable f = value as IFormattable;
            return f != null ? f.ToString(null, CultureInfo.CurrentCulture) : value.ToString();
        }
    }
}
