// Excel stand-in (stubs/Excel): Excel is a host program that cannot run here, so these classes under the interop
// library's names (Application, Workbooks.Open, Workbook, Worksheets/Sheets, Worksheet, UsedRange, Range, Rows,
// Columns, Cells, Value; only the members the suite calls) read the workbook for real through the ExcelDataReader
// package (.xlsx and .xls). Read only: Close and Quit let go of nothing but the file's data.
using System;
using System.Collections.Generic;
using System.IO;
using ExcelDataReader;

namespace Microsoft.Office.Interop.Excel
{
    public class Application
    {
        public Workbooks Workbooks { get; } = new Workbooks();
        public void Quit() { }
    }

    public class Workbooks
    {
        public Workbook Open(string Filename)
        {
            var sheets = new List<Worksheet>();
            using (var stream = File.Open(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var reader = ExcelReaderFactory.CreateReader(stream))
            {
                do
                {
                    var rows = new List<object[]>();
                    while (reader.Read())
                    {
                        var row = new object[reader.FieldCount];
                        for (int i = 0; i < row.Length; i++) row[i] = reader.GetValue(i);
                        rows.Add(row);
                    }
                    sheets.Add(new Worksheet(reader.Name, rows));
                } while (reader.NextResult());
            }
            return new Workbook(Filename, sheets);
        }
    }

    public class Workbook
    {
        public string FullName { get; }
        public Sheets Worksheets { get; }
        public Sheets Sheets { get { return Worksheets; } }
        internal Workbook(string name, List<Worksheet> sheets) { FullName = name; Worksheets = new Sheets(sheets); }
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null) { }
    }

    public class Sheets
    {
        readonly List<Worksheet> list;
        internal Sheets(List<Worksheet> list) { this.list = list; }
        public int Count { get { return list.Count; } }

        /// <summary>By name (any case) or by 1-based position, as Excel's.</summary>
        public Worksheet this[object Index]
        {
            get
            {
                if (Index is string)
                {
                    var ws = list.Find(s => string.Equals(s.Name, (string)Index, StringComparison.OrdinalIgnoreCase));
                    if (ws == null) throw new System.Runtime.InteropServices.COMException("Invalid index.", unchecked((int)0x8002000B));
                    return ws;
                }
                return list[Convert.ToInt32(Index) - 1];
            }
        }
    }

    public class Worksheet
    {
        public string Name { get; }
        internal readonly object[,] Cells1;   // [row, col], 1-based, row/column 0 unused
        internal readonly int Rows, Columns;

        internal Worksheet(string name, List<object[]> rows)
        {
            Name = name;
            Rows = rows.Count;
            foreach (var r in rows) Columns = Math.Max(Columns, r.Length);
            Cells1 = new object[Rows + 1, Columns + 1];
            for (int r = 0; r < Rows; r++)
                for (int c = 0; c < rows[r].Length; c++)
                    Cells1[r + 1, c + 1] = rows[r][c] is DBNull || "".Equals(rows[r][c]) ? null : rows[r][c];
        }

        /// <summary>From the first to the last cell holding a value.</summary>
        public Range UsedRange
        {
            get
            {
                int r1 = 0, c1 = 0, r2 = 0, c2 = 0;
                for (int r = 1; r <= Rows; r++)
                    for (int c = 1; c <= Columns; c++)
                        if (Cells1[r, c] != null)
                        {
                            if (r1 == 0 || r < r1) r1 = r;
                            if (c1 == 0 || c < c1) c1 = c;
                            r2 = Math.Max(r2, r); c2 = Math.Max(c2, c);
                        }
                return r1 == 0 ? new Range(this, 1, 1, 1, 1) : new Range(this, r1, c1, r2 - r1 + 1, c2 - c1 + 1);
            }
        }

        public Range Cells { get { return new Range(this, 1, 1, 1048576, 16384); } }
    }

    public class Range
    {
        readonly Worksheet sheet;
        readonly int row, column, rows, columns;
        readonly int count;

        internal Range(Worksheet sheet, int row, int column, int rows, int columns, int count = -1)
        {
            this.sheet = sheet; this.row = row; this.column = column; this.rows = rows; this.columns = columns;
            this.count = count >= 0 ? count : rows * columns;
        }

        public int Row { get { return row; } }
        public int Column { get { return column; } }
        public int Count { get { return count; } }
        /// <summary>The same cells, counted by row.</summary>
        public Range Rows { get { return new Range(sheet, row, column, rows, columns, rows); } }
        /// <summary>The same cells, counted by column.</summary>
        public Range Columns { get { return new Range(sheet, row, column, rows, columns, columns); } }
        public Range Cells { get { return this; } }
        public Worksheet Worksheet { get { return sheet; } }

        /// <summary>The cell at RowIndex, ColumnIndex (1-based) from this range's first cell.</summary>
        public Range this[object RowIndex, object ColumnIndex]
        {
            get { return new Range(sheet, row + Convert.ToInt32(RowIndex) - 1, column + Convert.ToInt32(ColumnIndex) - 1, 1, 1); }
        }

        /// <summary>The first cell's value: null when empty, double, string, bool or DateTime as the file holds it.</summary>
        public object Value
        {
            get { return row <= sheet.Rows && column <= sheet.Columns ? sheet.Cells1[row, column] : null; }
        }

        public object Value2 { get { return Value is DateTime ? (object)((DateTime)Value).ToOADate() : Value; } }

        public string Text { get { return Convert.ToString(Value); } }
    }
}
