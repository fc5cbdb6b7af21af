// Stand-in for ComponentOne C1FlexGrid (C1.Win.C1FlexGrid): rows, columns, their collections,
// cell ranges and the event argument types the suite's handlers take.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace C1.Win.C1FlexGrid
{
    public class Row
    {
        internal C1FlexGrid Grid;
        internal readonly Dictionary<Column, object> Values = new Dictionary<Column, object>();
        internal Dictionary<Column, CellStyle> CellStyles;
        CellStyle style;
        bool selected;

        internal Row(C1FlexGrid grid) { Grid = grid; }

        internal int Index { get { return Grid.Rows.IndexOf(this); } }

        public CellStyle Style
        {
            get { return style; }
            set { style = value; Grid.Invalidate(); }
        }

        /// <summary>In ListBox mode the row's own selection flag; in the other modes whether the
        /// row lies in the selected range.</summary>
        public bool Selected
        {
            get
            {
                if (Grid.SelectionMode == SelectionModeEnum.ListBox) return selected;
                int i = Index;
                return Grid.Row >= 0 && i >= Math.Min(Grid.Row, Grid.RowSel) && i <= Math.Max(Grid.Row, Grid.RowSel);
            }
            set { selected = value; Grid.Invalidate(); }
        }

        internal bool ListSelected { get { return selected; } set { selected = value; } }
    }

    public class Column
    {
        internal C1FlexGrid Grid;
        int width = -1;
        string caption = "";
        bool visible = true;
        bool allowEditing = true;
        Type dataType;
        string format = "";
        string comboList = "";
        TextAlignEnum textAlign = TextAlignEnum.GeneralCenter;
        TextAlignEnum textAlignFixed = TextAlignEnum.GeneralCenter;
        CellStyle styleNew;

        internal Column(C1FlexGrid grid) { Grid = grid; }

        internal int Index { get { return Grid.Cols.IndexOf(this); } }

        public string Name { get; set; }

        /// <summary>The column's width in pixels; the collection's DefaultSize until set.</summary>
        public int Width
        {
            get { return width < 0 ? Grid.Cols.DefaultSize : width; }
            set { width = value; Grid.LayoutChanged(); }
        }

        /// <summary>The text of the column's cell in the first fixed row.</summary>
        public string Caption
        {
            get
            {
                if (Grid.Rows.Fixed > 0 && Grid.Rows.Count > 0)
                {
                    object v = Grid.Rows[0].Values.ContainsKey(this) ? Grid.Rows[0].Values[this] : null;
                    return v == null ? "" : v.ToString();
                }
                return caption;
            }
            set
            {
                caption = value ?? "";
                if (Grid.Rows.Fixed > 0 && Grid.Rows.Count > 0) Grid.Rows[0].Values[this] = caption;
                Grid.Invalidate();
            }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; Grid.LayoutChanged(); }
        }

        public bool AllowEditing
        {
            get { return allowEditing; }
            set { allowEditing = value; }
        }

        public bool AllowMerging { get; set; }

        public Type DataType
        {
            get { return dataType; }
            set { dataType = value; Grid.Invalidate(); }
        }

        public string Format
        {
            get { return format; }
            set { format = value ?? ""; Grid.Invalidate(); }
        }

        /// <summary>Choices offered by the cell editor, separated by "|".</summary>
        public string ComboList
        {
            get { return comboList; }
            set { comboList = value ?? ""; }
        }

        public TextAlignEnum TextAlign
        {
            get { return textAlign; }
            set { textAlign = value; Grid.Invalidate(); }
        }

        internal TextAlignEnum TextAlignFixed
        {
            get { return textAlignFixed; }
            set { textAlignFixed = value; Grid.Invalidate(); }
        }

        internal CellStyle Style { get { return styleNew; } }

        /// <summary>The column's own style, made on first use.</summary>
        public CellStyle StyleNew
        {
            get
            {
                if (styleNew == null) styleNew = new CellStyle("Col" + Index, Grid.Styles);
                return styleNew;
            }
        }

        internal void Apply(string key, string value)
        {
            switch (key)
            {
                case "Width": width = int.Parse(value); break;
                case "Caption": Caption = value.Trim('"'); break;
                case "AllowEditing": allowEditing = bool.Parse(value); break;
                case "Visible": visible = bool.Parse(value); break;
                case "DataType": dataType = Type.GetType(value) ?? typeof(System.Drawing.Point).Assembly.GetType(value); break;
                case "Format": format = value.Trim('"'); break;
                case "Name": Name = value.Trim('"'); break;
                case "ComboList": comboList = value.Trim('"'); break;
                case "TextAlign": Enum.TryParse(value, out textAlign); break;
                case "TextAlignFixed": Enum.TryParse(value, out textAlignFixed); break;
            }
        }
    }

    public class RowCollection : System.Collections.IEnumerable
    {
        readonly C1FlexGrid grid;
        internal readonly List<Row> List = new List<Row>();
        int fixedCount = 1;
        int minSize;

        internal RowCollection(C1FlexGrid g) { grid = g; }

        public Row this[int index] { get { return List[index]; } }

        public int Count
        {
            get { return List.Count; }
            set
            {
                if (value < 0) value = 0;
                while (List.Count > value) List.RemoveAt(List.Count - 1);
                while (List.Count < value) List.Add(new Row(grid));
                grid.CountChanged();
            }
        }

        public int Fixed
        {
            get { return fixedCount; }
            set
            {
                fixedCount = value;
                if (Count < value) Count = value;
                grid.LayoutChanged();
            }
        }

        /// <summary>Smallest row height in pixels.</summary>
        public int MinSize
        {
            get { return minSize; }
            set { minSize = value; grid.LayoutChanged(); }
        }

        public int DefaultSize
        {
            get { return Math.Max(minSize, grid.FontHeight + 4); }
        }

        public Row Add()
        {
            Row r = new Row(grid);
            List.Add(r);
            grid.CountChanged();
            return r;
        }

        public void Remove(int index)
        {
            List.RemoveAt(index);
            grid.CountChanged();
        }

        public int IndexOf(Row row) { return List.IndexOf(row); }

        public System.Collections.IEnumerator GetEnumerator() { return List.GetEnumerator(); }
    }

    public class ColumnCollection : System.Collections.IEnumerable
    {
        readonly C1FlexGrid grid;
        internal readonly List<Column> List = new List<Column>();
        int fixedCount = 1;
        int defaultSize = 75;

        internal ColumnCollection(C1FlexGrid g) { grid = g; }

        public Column this[int index] { get { return List[index]; } }

        public int Count
        {
            get { return List.Count; }
            set
            {
                if (value < 0) value = 0;
                while (List.Count > value) List.RemoveAt(List.Count - 1);
                while (List.Count < value) List.Add(new Column(grid));
                grid.CountChanged();
            }
        }

        public int Fixed
        {
            get { return fixedCount; }
            set
            {
                fixedCount = value;
                if (Count < value) Count = value;
                grid.LayoutChanged();
            }
        }

        public int DefaultSize
        {
            get { return defaultSize; }
            set { defaultSize = value; grid.LayoutChanged(); }
        }

        public Column Add()
        {
            Column c = new Column(grid);
            List.Add(c);
            grid.CountChanged();
            return c;
        }

        public void Remove(int index)
        {
            List.RemoveAt(index);
            grid.CountChanged();
        }

        public int IndexOf(Column col) { return List.IndexOf(col); }

        public System.Collections.IEnumerator GetEnumerator() { return List.GetEnumerator(); }
    }

    /// <summary>A block of cells from (r1, c1) to (r2, c2).</summary>
    public struct CellRange
    {
        public int r1, c1, r2, c2;

        public CellRange(int row1, int col1, int row2, int col2) { r1 = row1; c1 = col1; r2 = row2; c2 = col2; }

        public int TopRow { get { return Math.Min(r1, r2); } }
        public int BottomRow { get { return Math.Max(r1, r2); } }
        public int LeftCol { get { return Math.Min(c1, c2); } }
        public int RightCol { get { return Math.Max(c1, c2); } }
        public bool IsValid { get { return r1 >= 0 && c1 >= 0 && r2 >= 0 && c2 >= 0; } }

        public bool ContainsRow(int row) { return row >= TopRow && row <= BottomRow; }
        public bool ContainsCol(int col) { return col >= LeftCol && col <= RightCol; }
        public bool Contains(int row, int col) { return ContainsRow(row) && ContainsCol(col); }
    }

    public class RowColEventArgs : EventArgs
    {
        public RowColEventArgs(int row, int col) { Row = row; Col = col; }
        public int Row { get; private set; }
        public int Col { get; private set; }
        public bool Cancel { get; set; }
    }

    public delegate void RowColEventHandler(object sender, RowColEventArgs e);

    public class RangeEventArgs : EventArgs
    {
        public RangeEventArgs(CellRange oldRange, CellRange newRange) { OldRange = oldRange; NewRange = newRange; }
        public CellRange OldRange { get; private set; }
        public CellRange NewRange { get; private set; }
        public bool Cancel { get; set; }
    }

    public delegate void RangeEventHandler(object sender, RangeEventArgs e);

    /// <summary>The grid's outline settings; the stand-in keeps the style only.</summary>
    public class GridTree
    {
        public TreeStyleFlags Style { get; set; }
    }
}
