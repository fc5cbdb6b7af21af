// Stand-in for the ComponentOne C1FlexGrid control (C1.Win.C1FlexGrid.C1FlexGrid): a small grid drawn
// on a WinForms ScrollableControl, with only the members the suite's forms call. Cells hold values
// (fixed rows and columns included, row 0 holding the captions), the designer's ColumnInfo and
// CellStyleCollection strings set up columns and styles, and a text box or combo box edits a cell,
// raising BeforeEdit, StartEdit, ChangeEdit, CellChanged and AfterEdit.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Text;
using System.Windows.Forms;
using C1.Win.C1FlexGrid.Util.BaseControls;

namespace C1.Win.C1FlexGrid
{
    public class C1FlexGrid : ScrollableControl, ISupportInitialize
    {
        readonly RowCollection rows;
        readonly ColumnCollection cols;
        CellStyleCollection styles;
        int row = -1, col = -1, rowSel = -1, colSel = -1;
        bool initializing;
        object dataSource;
        Control editor;
        int editRow = -1, editCol = -1;
        bool endingEdit;
        bool keepListSelection;
        int sizingCol = -1, sizingFrom;
        ScrollBars scrollBars = ScrollBars.Both;
        BorderStyleEnum borderStyle = BorderStyleEnum.FixedSingle;

        public event RowColEventHandler BeforeEdit;
        public event RowColEventHandler StartEdit;
        public event RowColEventHandler AfterEdit;
        public event RowColEventHandler CellChanged;
        public event EventHandler ChangeEdit;
        public event EventHandler RowColChange;
        public event EventHandler SelChange;
        public event EventHandler EnterCell;
        public event EventHandler LeaveCell;
        public event RangeEventHandler AfterSelChange;

        public C1FlexGrid()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint
                | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            rows = new RowCollection(this);
            cols = new ColumnCollection(this);
            styles = new CellStyleCollection();
            styles.Grid = this;
            Tree = new GridTree();
            BackColor = SystemColors.Window;
            AllowEditing = true;
            ExtendLastCol = false;
            HighLight = HighLightEnum.Always;
            KeyActionEnter = KeyActionEnum.MoveDown;
            KeyActionTab = KeyActionEnum.None;
            SelectionMode = SelectionModeEnum.Default;
            AutoScroll = true;
            rows.Count = 50;
            cols.Count = 10;
            Select(1, 1);
        }

        protected override Size DefaultSize { get { return new Size(240, 150); } }

        // ---------------------------------------------------------------- contents

        public RowCollection Rows { get { return rows; } }
        public ColumnCollection Cols { get { return cols; } }

        /// <summary>The value held by cell (row, col); nothing for an empty cell.</summary>
        public object this[int row, int col]
        {
            get
            {
                object v;
                rows[row].Values.TryGetValue(cols[col], out v);
                return v;
            }
            set { SetData(row, col, value); }
        }

        bool SetData(int row, int col, object value)
        {
            Row r = rows[row];
            Column c = cols[col];
            if (value == DBNull.Value) value = null;
            if (value != null && c.DataType != null && row >= rows.Fixed) value = ConvertTo(value, c.DataType);
            if (value == Unconvertible) return false;
            object old;
            r.Values.TryGetValue(c, out old);
            r.Values[c] = value;
            if (!Equals(old, value))
            {
                Invalidate();
                if (CellChanged != null) CellChanged(this, new RowColEventArgs(row, col));
            }
            return true;
        }

        // What ConvertTo gives for a value the column's DataType can't hold: the cell keeps its value.
        static readonly object Unconvertible = new object();

        static object ConvertTo(object value, Type type)
        {
            if (type.IsInstanceOfType(value)) return value;
            try
            {
                string s = value as string;
                if (s != null && s.Trim().Length == 0 && type != typeof(string)) return null;
                if (type == typeof(bool) && s != null)
                {
                    if (s == "1" || s == "-1") return true;
                    if (s == "0") return false;
                }
                return Convert.ChangeType(value, type, CultureInfo.CurrentCulture);
            }
            catch (Exception)
            {
                return Unconvertible;
            }
        }

        /// <summary>Empties every cell (captions included), as the grid's Clear does.</summary>
        public void Clear()
        {
            foreach (Row r in rows.List)
            {
                r.Values.Clear();
                r.CellStyles = null;
                r.Style = null;
            }
            Invalidate();
        }

        public void RemoveItem(int index) { rows.Remove(index); }

        /// <summary>A table given as the data source is copied into the grid: one column per field
        /// after the fixed columns, one row per record after the fixed rows.</summary>
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                dataSource = value;
                DataTable table = value as DataTable;
                if (table == null && value is DataView) table = ((DataView)value).ToTable();
                if (table == null && value is DataSet && ((DataSet)value).Tables.Count > 0) table = ((DataSet)value).Tables[0];
                if (table == null)
                {
                    rows.Count = rows.Fixed;
                    return;
                }
                cols.Count = cols.Fixed + table.Columns.Count;
                rows.Count = rows.Fixed + table.Rows.Count;
                for (int c = 0; c < table.Columns.Count; c++)
                {
                    Column column = cols[cols.Fixed + c];
                    column.Name = table.Columns[c].ColumnName;
                    column.Caption = table.Columns[c].Caption;
                    column.DataType = table.Columns[c].DataType;
                }
                for (int r = 0; r < table.Rows.Count; r++)
                    for (int c = 0; c < table.Columns.Count; c++)
                        rows[rows.Fixed + r].Values[cols[cols.Fixed + c]] = table.Rows[r][c] == DBNull.Value ? null : table.Rows[r][c];
                Select(rows.Count > rows.Fixed ? rows.Fixed : -1, cols.Count > cols.Fixed ? cols.Fixed : -1);
                Invalidate();
            }
        }

        // ---------------------------------------------------------------- designer strings

        /// <summary>"count,fixed,0,0,0,defaultWidth,Columns:0{Key:Value;...}&lt;TAB&gt;1{...}".</summary>
        public string ColumnInfo
        {
            get
            {
                StringBuilder sb = new StringBuilder();
                sb.Append(cols.Count).Append(',').Append(cols.Fixed).Append(",0,0,0,").Append(cols.DefaultSize).Append(",Columns:");
                for (int i = 0; i < cols.Count; i++)
                {
                    Column c = cols[i];
                    sb.Append(i).Append("{Width:").Append(c.Width).Append(";Caption:\"").Append(c.Caption).Append("\";");
                    if (!c.AllowEditing) sb.Append("AllowEditing:False;");
                    if (!c.Visible) sb.Append("Visible:False;");
                    if (c.DataType != null) sb.Append("DataType:").Append(c.DataType.FullName).Append(';');
                    if (c.Format.Length > 0) sb.Append("Format:\"").Append(c.Format).Append("\";");
                    sb.Append("TextAlign:").Append(c.TextAlign).Append(";}\t");
                }
                return sb.ToString();
            }
            set
            {
                if (string.IsNullOrEmpty(value)) return;
                int at = value.IndexOf("Columns:", StringComparison.Ordinal);
                string head = at < 0 ? value : value.Substring(0, at);
                string[] h = head.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
                int n;
                if (h.Length > 0 && int.TryParse(h[0], out n)) cols.Count = n;
                if (h.Length > 1 && int.TryParse(h[1], out n)) cols.Fixed = n;
                if (h.Length > 5 && int.TryParse(h[5], out n)) cols.DefaultSize = n;
                if (at >= 0)
                {
                    foreach (string entry in value.Substring(at + 8).Split('\t'))
                    {
                        int open = entry.IndexOf('{');
                        int close = entry.LastIndexOf('}');
                        int index;
                        if (open <= 0 || close < open || !int.TryParse(entry.Substring(0, open), out index)) continue;
                        if (index >= cols.Count) cols.Count = index + 1;
                        foreach (string kv in SplitOutsideQuotes(entry.Substring(open + 1, close - open - 1)))
                        {
                            int colon = kv.IndexOf(':');
                            if (colon <= 0) continue;
                            try { cols[index].Apply(kv.Substring(0, colon).Trim(), kv.Substring(colon + 1)); }
                            catch (Exception) { }
                        }
                    }
                }
                LayoutChanged();
            }
        }

        static IEnumerable<string> SplitOutsideQuotes(string s)
        {
            bool quoted = false;
            int start = 0;
            for (int i = 0; i < s.Length; i++)
            {
                if (s[i] == '"') quoted = !quoted;
                else if (s[i] == ';' && !quoted)
                {
                    yield return s.Substring(start, i - start);
                    start = i + 1;
                }
            }
            if (start < s.Length) yield return s.Substring(start);
        }

        public CellStyleCollection Styles
        {
            get { return styles; }
            set
            {
                styles = value ?? new CellStyleCollection();
                styles.Grid = this;
                Invalidate();
            }
        }

        public void SetCellStyle(int row, int col, CellStyle style)
        {
            Row r = rows[row];
            if (r.CellStyles == null) r.CellStyles = new Dictionary<Column, CellStyle>();
            r.CellStyles[cols[col]] = style;
            Invalidate();
        }

        CellStyle GetCellStyle(int row, int col)
        {
            CellStyle s = null;
            Row r = rows[row];
            if (r.CellStyles != null) r.CellStyles.TryGetValue(cols[col], out s);
            return s;
        }

        // ---------------------------------------------------------------- settings

        public bool AllowEditing { get; set; }
        public bool ExtendLastCol { get; set; }
        public SelectionModeEnum SelectionMode { get; set; }
        public KeyActionEnum KeyActionTab { get; set; }
        public KeyActionEnum KeyActionEnter { get; set; }
        public AllowResizingEnum AllowResizing { get; set; }
        public AllowSortingEnum AllowSorting { get; set; }
        public AllowMergingEnum AllowMerging { get; set; }
        public AllowDraggingEnum AllowDragging { get; set; }
        public HighLightEnum HighLight { get; set; }
        public DropModeEnum DropMode { get; set; }
        public bool ScrollTips { get; set; }
        public GridTree Tree { get; private set; }

        public BorderStyleEnum BorderStyle
        {
            get { return borderStyle; }
            set { borderStyle = value; Invalidate(); }
        }

        public ScrollBars ScrollBars
        {
            get { return scrollBars; }
            set { scrollBars = value; LayoutChanged(); }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            LayoutChanged();
        }

        // ---------------------------------------------------------------- cursor and selection

        public int Row { get { return row; } set { Select(value, col); } }
        public int Col { get { return col; } set { Select(row, value); } }
        public int RowSel { get { return rowSel; } set { Select(row, col, value, colSel, false); } }
        public int ColSel { get { return colSel; } set { Select(row, col, rowSel, value, false); } }

        public CellRange Selection { get { return new CellRange(row, col, rowSel, colSel); } }

        public void Select(int row, int col) { Select(row, col, row, col, true); }
        public void Select(int row, int col, int rowSel, int colSel) { Select(row, col, rowSel, colSel, true); }

        public void Select(int row, int col, int rowSel, int colSel, bool show)
        {
            row = ClampRow(row); rowSel = ClampRow(rowSel);
            col = ClampCol(col); colSel = ClampCol(colSel);
            if (editor != null && (row != this.row || col != this.col)) FinishEditing(false);
            CellRange old = Selection;
            bool moved = row != this.row || col != this.col;
            if (moved && this.row >= 0 && this.col >= 0 && LeaveCell != null && !initializing) LeaveCell(this, EventArgs.Empty);
            this.row = row; this.col = col; this.rowSel = rowSel; this.colSel = colSel;
            if (SelectionMode == SelectionModeEnum.ListBox && !keepListSelection && (moved || !old.Equals(Selection)))
            {
                // Moving the cursor in a list box selects the rows it spans and no others.
                CellRange s = Selection;
                for (int i = 0; i < rows.Count; i++) rows[i].ListSelected = row >= 0 && s.ContainsRow(i);
            }
            if (show) ShowCell(row, col);
            Invalidate();
            if (initializing) return;
            if (moved && RowColChange != null) RowColChange(this, EventArgs.Empty);
            CellRange now = Selection;
            if (!old.Equals(now))
            {
                if (SelChange != null) SelChange(this, EventArgs.Empty);
                if (AfterSelChange != null) AfterSelChange(this, new RangeEventArgs(old, now));
            }
            if (moved && row >= 0 && col >= 0 && EnterCell != null) EnterCell(this, EventArgs.Empty);
        }

        // Past the end the cursor goes to the last row, a fixed one (the header, which the programs read
        // as no row picked) when only those are left; past the last column to it, or to -1 when only fixed ones are left.
        int ClampRow(int r) { return r < -1 ? -1 : (r >= rows.Count ? rows.Count - 1 : r); }
        int ClampCol(int c) { return c < -1 ? -1 : (c >= cols.Count ? (cols.Count > cols.Fixed ? cols.Count - 1 : -1) : c); }

        /// <summary>The selected cells as text: tabs between cells, line breaks between rows.
        /// Setting it pastes such text from the cursor cell on.</summary>
        public string Clip
        {
            get
            {
                CellRange s = Selection;
                if (!s.IsValid) return "";
                StringBuilder sb = new StringBuilder();
                for (int r = s.TopRow; r <= s.BottomRow; r++)
                {
                    if (r > s.TopRow) sb.Append("\r\n");
                    for (int c = s.LeftCol; c <= s.RightCol; c++)
                    {
                        if (c > s.LeftCol) sb.Append('\t');
                        sb.Append(CellText(r, c));
                    }
                }
                return sb.ToString();
            }
            set
            {
                if (value == null || row < 0 || col < 0) return;
                string[] lines = value.Replace("\r\n", "\n").TrimEnd('\n').Split('\n');
                for (int i = 0; i < lines.Length && row + i < rows.Count; i++)
                {
                    string[] cells = lines[i].Split('\t');
                    for (int j = 0; j < cells.Length && col + j < cols.Count; j++) this[row + i, col + j] = cells[j];
                }
            }
        }

        // ---------------------------------------------------------------- layout

        internal void CountChanged()
        {
            if (row >= rows.Count || rowSel >= rows.Count || col >= cols.Count || colSel >= cols.Count)
            {
                if (editor != null) FinishEditing(true);
                row = ClampRow(row); rowSel = ClampRow(rowSel); col = ClampCol(col); colSel = ClampCol(colSel);
            }
            LayoutChanged();
        }

        // Row tops and column lefts, worked out again after any change to counts or sizes.
        int[] rowTops, colLefts;
        int fontHeight = -1;

        internal void LayoutChanged()
        {
            rowTops = null;
            colLefts = null;
            Invalidate();
        }

        void EnsureLayout()
        {
            if (rowTops != null && colLefts != null) return;
            int[] rt = new int[rows.Count + 1];
            for (int i = 0; i < rows.Count; i++) rt[i + 1] = rt[i] + RowHeight(i);
            int[] cl = new int[cols.Count + 1];
            for (int i = 0; i < cols.Count; i++) cl[i + 1] = cl[i] + ColWidth(i);
            rowTops = rt;
            colLefts = cl;
            Size min = new Size(scrollBars == ScrollBars.Horizontal || scrollBars == ScrollBars.Both ? cl[cols.Count] : 0,
                                scrollBars == ScrollBars.Vertical || scrollBars == ScrollBars.Both ? rt[rows.Count] : 0);
            if (AutoScrollMinSize != min) AutoScrollMinSize = min;
        }

        internal int FontHeight
        {
            get
            {
                if (fontHeight < 0) fontHeight = Font.Height;
                return fontHeight;
            }
        }

        protected override void OnFontChanged(EventArgs e)
        {
            fontHeight = -1;
            base.OnFontChanged(e);
            LayoutChanged();
        }

        int RowHeight(int r) { return rows.DefaultSize; }

        int ColWidth(int c)
        {
            Column x = cols[c];
            return x.Visible ? Math.Max(0, x.Width) : 0;
        }

        int RowTop(int r)
        {
            EnsureLayout();
            return rowTops[Math.Max(0, Math.Min(r, rows.Count))];
        }

        int ColLeft(int c)
        {
            EnsureLayout();
            return colLefts[Math.Max(0, Math.Min(c, cols.Count))];
        }

        int ScrollX { get { return -AutoScrollPosition.X; } }
        int ScrollY { get { return -AutoScrollPosition.Y; } }

        int LastVisibleCol()
        {
            for (int c = cols.Count - 1; c >= 0; c--) if (ColWidth(c) > 0) return c;
            return -1;
        }

        /// <summary>Where cell (r, c) is drawn in client coordinates.</summary>
        Rectangle CellRect(int r, int c)
        {
            int x = ColLeft(c) - (c >= cols.Fixed ? ScrollX : 0);
            int y = RowTop(r) - (r >= rows.Fixed ? ScrollY : 0);
            int w = ColWidth(c);
            if (ExtendLastCol && c == LastVisibleCol() && x + w < ClientSize.Width) w = ClientSize.Width - x;
            return new Rectangle(x, y, w, RowHeight(r));
        }

        void HitTest(Point p, out int hr, out int hc)
        {
            hr = -1; hc = -1;
            int fixedH = RowTop(rows.Fixed), fixedW = ColLeft(cols.Fixed);
            int y = p.Y < fixedH ? p.Y : p.Y + ScrollY;
            int x = p.X < fixedW ? p.X : p.X + ScrollX;
            for (int r = 0; r < rows.Count; r++)
                if (y < rowTops[r + 1]) { hr = r; break; }
            int last = LastVisibleCol();
            for (int c = 0; c < cols.Count; c++)
                if (x < colLefts[c + 1] || (ExtendLastCol && c == last)) { hc = c; break; }
        }

        void ShowCell(int r, int c)
        {
            if (r < 0 || c < 0 || r >= rows.Count || c >= cols.Count || (r < rows.Fixed && c < cols.Fixed)) return;
            Rectangle cell = CellRect(r, c);
            int fixedH = RowTop(rows.Fixed), fixedW = ColLeft(cols.Fixed);
            int sx = ScrollX, sy = ScrollY;
            if (r >= rows.Fixed)
            {
                if (cell.Top < fixedH) sy -= fixedH - cell.Top;
                else if (cell.Bottom > ClientSize.Height) sy += cell.Bottom - ClientSize.Height;
            }
            if (c >= cols.Fixed)
            {
                if (cell.Left < fixedW) sx -= fixedW - cell.Left;
                else if (cell.Right > ClientSize.Width && cell.Width < ClientSize.Width) sx += cell.Right - ClientSize.Width;
            }
            if (sx != ScrollX || sy != ScrollY) AutoScrollPosition = new Point(Math.Max(0, sx), Math.Max(0, sy));
        }

        protected override void OnScroll(ScrollEventArgs se)
        {
            if (editor != null) FinishEditing(false);
            base.OnScroll(se);
            Invalidate();
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            Invalidate();
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            Invalidate();
        }

        // ---------------------------------------------------------------- drawing

        internal string CellText(int r, int c)
        {
            object v = this[r, c];
            if (v == null) return "";
            string fmt = r >= rows.Fixed ? cols[c].Format : "";
            IFormattable f = v as IFormattable;
            if (fmt.Length > 0 && f != null) return f.ToString(fmt, CultureInfo.CurrentCulture);
            return v.ToString();
        }

        CellStyle StyleFor(int r, int c)
        {
            CellStyle s = GetCellStyle(r, c);
            if (s != null) return s;
            if (r < rows.Fixed || c < cols.Fixed) return styles.Fixed;
            if (rows[r].Style != null) return rows[r].Style;
            CellStyle colStyle = cols[c].Style;
            if (colStyle != null) return colStyle;
            if (((r - rows.Fixed) % 2) == 1 && !styles.Alternate.BackColor.IsEmpty) return styles.Alternate;
            return styles.Normal;
        }

        bool IsHighlighted(int r, int c)
        {
            if (r < rows.Fixed || c < cols.Fixed || row < 0) return false;
            if (HighLight == HighLightEnum.Never || (HighLight == HighLightEnum.WithFocus && !ContainsFocus)) return false;
            switch (SelectionMode)
            {
                case SelectionModeEnum.ListBox:
                    return rows[r].ListSelected || r == row;
                case SelectionModeEnum.Row:
                case SelectionModeEnum.RowRange:
                case SelectionModeEnum.ByRow:
                    return Selection.ContainsRow(r);
                case SelectionModeEnum.Column:
                case SelectionModeEnum.ColumnRange:
                case SelectionModeEnum.ByColumn:
                    return Selection.ContainsCol(c);
                default:
                    return Selection.Contains(r, c);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            Color empty = styles.EmptyArea.BackColor.IsEmpty ? BackColor : styles.EmptyArea.BackColor;
            using (SolidBrush b = new SolidBrush(empty)) g.FillRectangle(b, ClientRectangle);
            if (BackgroundImage != null) g.DrawImage(BackgroundImage, ClientRectangle);
            int fixedH = RowTop(rows.Fixed), fixedW = ColLeft(cols.Fixed);
            // Scrolling cells first, then the fixed rows and columns over them.
            PaintCells(g, rows.Fixed, rows.Count, cols.Fixed, cols.Count, new Rectangle(fixedW, fixedH, Width, Height));
            PaintCells(g, 0, rows.Fixed, cols.Fixed, cols.Count, new Rectangle(fixedW, 0, Width, fixedH));
            PaintCells(g, rows.Fixed, rows.Count, 0, cols.Fixed, new Rectangle(0, fixedH, fixedW, Height));
            PaintCells(g, 0, rows.Fixed, 0, cols.Fixed, new Rectangle(0, 0, fixedW, fixedH));
            if (borderStyle != BorderStyleEnum.None)
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            base.OnPaint(e);
        }

        void PaintCells(Graphics g, int r0, int r1, int c0, int c1, Rectangle clip)
        {
            g.SetClip(clip);
            for (int r = r0; r < r1; r++)
            {
                if (RowHeight(r) == 0) continue;
                Rectangle probe = CellRect(r, c0 < c1 ? c0 : 0);
                if (probe.Bottom < clip.Top) continue;
                if (probe.Top > clip.Bottom) break;
                for (int c = c0; c < c1; c++)
                {
                    Rectangle rc = CellRect(r, c);
                    if (rc.Width == 0 || rc.Right < clip.Left) continue;
                    if (rc.Left > clip.Right) break;
                    PaintCell(g, r, c, rc);
                }
            }
            g.ResetClip();
        }

        void PaintCell(Graphics g, int r, int c, Rectangle rc)
        {
            CellStyle st = StyleFor(r, c);
            Color back = st.BackColor.IsEmpty ? (r < rows.Fixed || c < cols.Fixed ? SystemColors.Control : BackColor) : st.BackColor;
            Color fore = st.ForeColor.IsEmpty ? (styles.Normal.ForeColor.IsEmpty ? ForeColor : styles.Normal.ForeColor) : st.ForeColor;
            if (IsHighlighted(r, c))
            {
                bool cursor = r == row && c == col && SelectionMode != SelectionModeEnum.Row && SelectionMode != SelectionModeEnum.ListBox;
                CellStyle h = cursor ? styles.Focus : styles.Highlight;
                back = h.BackColor.IsEmpty ? (cursor ? BackColor : SystemColors.Highlight) : h.BackColor;
                fore = h.ForeColor.IsEmpty ? (cursor ? ForeColor : SystemColors.HighlightText) : h.ForeColor;
            }
            using (SolidBrush b = new SolidBrush(back)) g.FillRectangle(b, rc);
            using (Pen p = new Pen(r < rows.Fixed || c < cols.Fixed ? SystemColors.ControlDark : SystemColors.ControlLight))
            {
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
                g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
            }
            Column column = cols[c];
            if (r >= rows.Fixed && column.DataType == typeof(bool))
            {
                object v = this[r, c];
                int size = Math.Min(13, rc.Height - 2);
                Rectangle box = new Rectangle(rc.Left + (rc.Width - size) / 2, rc.Top + (rc.Height - size) / 2, size, size);
                if (size > 0) ControlPaint.DrawCheckBox(g, box, v is bool && (bool)v ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
                return;
            }
            string text = CellText(r, c);
            if (text.Length == 0) return;
            TextAlignEnum align = st.HasTextAlign ? st.TextAlign : (r < rows.Fixed ? column.TextAlignFixed : column.TextAlign);
            if (align == TextAlignEnum.GeneralCenter || align == TextAlignEnum.GeneralTop || align == TextAlignEnum.GeneralBottom)
            {
                object v = this[r, c];
                bool numeric = v != null && !(v is string) && !(v is bool) && v is IConvertible && !(v is DateTime);
                align = align == TextAlignEnum.GeneralTop ? (numeric ? TextAlignEnum.RightTop : TextAlignEnum.LeftTop)
                      : align == TextAlignEnum.GeneralBottom ? (numeric ? TextAlignEnum.RightBottom : TextAlignEnum.LeftBottom)
                      : (numeric ? TextAlignEnum.RightCenter : TextAlignEnum.LeftCenter);
            }
            TextFormatFlags flags = TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix;
            string n = align.ToString();
            if (n.StartsWith("Center")) flags |= TextFormatFlags.HorizontalCenter;
            else if (n.StartsWith("Right")) flags |= TextFormatFlags.Right;
            if (n.EndsWith("Center")) flags |= TextFormatFlags.VerticalCenter;
            else if (n.EndsWith("Bottom")) flags |= TextFormatFlags.Bottom;
            Rectangle textRect = Rectangle.Inflate(rc, -2, 0);
            TextRenderer.DrawText(g, text, st.Font, textRect, fore, flags);
        }

        // ---------------------------------------------------------------- editing

        bool CanEdit(int r, int c)
        {
            return AllowEditing && r >= rows.Fixed && c >= cols.Fixed && r < rows.Count && c < cols.Count && cols[c].AllowEditing;
        }

        /// <summary>Opens the editor on cell (r, c); a Boolean cell is toggled instead.</summary>
        public bool StartEditing(int r, int c) { return StartEditing(r, c, null); }
        public bool StartEditing() { return StartEditing(row, col, null); }

        bool StartEditing(int r, int c, string typed)
        {
            if (!CanEdit(r, c)) return false;
            if (editor != null) FinishEditing(false);
            RowColEventArgs before = new RowColEventArgs(r, c);
            if (BeforeEdit != null) BeforeEdit(this, before);
            if (before.Cancel) return false;
            RowColEventArgs start = new RowColEventArgs(r, c);
            if (StartEdit != null) StartEdit(this, start);
            if (start.Cancel) return false;
            Column column = cols[c];
            if (column.DataType == typeof(bool))
            {
                object v = this[r, c];
                SetData(r, c, !(v is bool && (bool)v));
                if (AfterEdit != null) AfterEdit(this, new RowColEventArgs(r, c));
                return true;
            }
            ShowCell(r, c);
            string text = typed ?? (this[r, c] == null ? "" : Convert.ToString(this[r, c], CultureInfo.CurrentCulture));
            Control ed;
            if (column.ComboList.Length > 0)
            {
                ComboBox cb = new ComboBox();
                string list = column.ComboList;
                // A list that starts with "|" lets the user type a value that is not in it.
                bool free = list.StartsWith("|");
                cb.DropDownStyle = free ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
                foreach (string item in (free ? list.Substring(1) : list).Split('|')) cb.Items.Add(item);
                if (cb.DropDownStyle == ComboBoxStyle.DropDownList) cb.SelectedIndex = cb.Items.IndexOf(text);
                else cb.Text = text;
                cb.SelectedIndexChanged += delegate { if (ChangeEdit != null && editor != null) ChangeEdit(this, EventArgs.Empty); };
                ed = cb;
            }
            else
            {
                TextBox tb = new TextBox();
                tb.BorderStyle = System.Windows.Forms.BorderStyle.None;
                tb.Text = text;
                ed = tb;
            }
            ed.Font = StyleFor(r, c).Font;
            ed.Bounds = CellRect(r, c);
            ed.TextChanged += delegate { if (ChangeEdit != null && editor != null) ChangeEdit(this, EventArgs.Empty); };
            ed.PreviewKeyDown += delegate (object s, PreviewKeyDownEventArgs e)
            {
                if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Escape || e.KeyCode == Keys.Tab) e.IsInputKey = true;
            };
            ed.KeyDown += EditorKeyDown;
            ed.Leave += delegate { if (editor != null) FinishEditing(false); };
            editor = ed;
            editRow = r; editCol = c;
            Controls.Add(ed);
            ed.Focus();
            TextBox box = ed as TextBox;
            if (box != null)
            {
                if (typed != null) box.SelectionStart = box.Text.Length;
                else box.SelectAll();
            }
            return true;
        }

        void EditorKeyDown(object sender, KeyEventArgs e)
        {
            ComboBox cb = sender as ComboBox;
            bool dropped = cb != null && cb.DroppedDown;
            switch (e.KeyCode)
            {
                case Keys.Escape:
                    e.Handled = true; e.SuppressKeyPress = true;
                    FinishEditing(true);
                    break;
                case Keys.Enter:
                    e.Handled = true; e.SuppressKeyPress = true;
                    FinishEditing(false);
                    Move(KeyActionEnter == KeyActionEnum.None ? KeyActionEnum.None : KeyActionEnter, false);
                    break;
                case Keys.Tab:
                    e.Handled = true; e.SuppressKeyPress = true;
                    FinishEditing(false);
                    Move(KeyActionTab, e.Shift);
                    break;
                case Keys.Up:
                case Keys.Down:
                    if (cb != null) break;
                    e.Handled = true;
                    FinishEditing(false);
                    Select(Math.Max(rows.Fixed, Math.Min(rows.Count - 1, row + (e.KeyCode == Keys.Up ? -1 : 1))), col);
                    break;
            }
        }

        /// <summary>Closes the editor; unless cancelled, stores its text in the cell and raises
        /// AfterEdit.</summary>
        public void FinishEditing(bool cancel)
        {
            bool commit = !cancel;
            if (editor == null || endingEdit) return;
            endingEdit = true;
            Control ed = editor;
            int r = editRow, c = editCol;
            editor = null;
            try
            {
                bool hadFocus = ed.Focused;
                Controls.Remove(ed);
                if (commit && r < rows.Count && c < cols.Count)
                {
                    ComboBox cb = ed as ComboBox;
                    string text = cb != null && cb.DropDownStyle == ComboBoxStyle.DropDownList
                        ? (cb.SelectedItem == null ? Convert.ToString(this[r, c]) : cb.SelectedItem.ToString())
                        : ed.Text;
                    SetData(r, c, text);
                    if (AfterEdit != null) AfterEdit(this, new RowColEventArgs(r, c));
                }
                if (hadFocus) Focus();
                ed.Dispose();
            }
            finally
            {
                endingEdit = false;
            }
            Invalidate();
        }

        public Control Editor { get { return editor; } }

        // ---------------------------------------------------------------- keyboard and mouse

        void Move(KeyActionEnum action, bool back)
        {
            if (row < 0 || col < 0) return;
            int r = row, c = col;
            switch (action)
            {
                case KeyActionEnum.None:
                    return;
                case KeyActionEnum.MoveDown:
                    r += back ? -1 : 1;
                    break;
                default:
                    int step = back ? -1 : 1;
                    do { c += step; } while (c >= cols.Fixed && c < cols.Count && ColWidth(c) == 0);
                    if (c >= cols.Count)
                    {
                        if (action == KeyActionEnum.MoveAcross && r >= rows.Count - 1) return;
                        c = FirstVisibleCol(); r = action == KeyActionEnum.CycleAcross ? r : r + 1;
                    }
                    else if (c < cols.Fixed)
                    {
                        if (r <= rows.Fixed) return;
                        c = LastVisibleCol(); r--;
                    }
                    break;
            }
            if (r >= rows.Count || r < rows.Fixed) return;
            Select(r, c);
        }

        int FirstVisibleCol()
        {
            for (int c = cols.Fixed; c < cols.Count; c++) if (ColWidth(c) > 0) return c;
            return cols.Fixed;
        }

        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up: case Keys.Down: case Keys.Left: case Keys.Right:
                case Keys.PageUp: case Keys.PageDown: case Keys.Home: case Keys.End:
                case Keys.Enter:
                    return true;
                case Keys.Tab:
                    return KeyActionTab != KeyActionEnum.None;
            }
            return base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled || rows.Count <= rows.Fixed) return;
            int r = row < 0 ? rows.Fixed : row, c = col < 0 ? cols.Fixed : col;
            int page = Math.Max(1, ClientSize.Height / Math.Max(1, rows.DefaultSize) - rows.Fixed);
            switch (e.KeyCode)
            {
                case Keys.Up: r = Math.Max(rows.Fixed, r - 1); break;
                case Keys.Down: r = Math.Min(rows.Count - 1, r + 1); break;
                case Keys.PageUp: r = Math.Max(rows.Fixed, r - page); break;
                case Keys.PageDown: r = Math.Min(rows.Count - 1, r + page); break;
                case Keys.Home: if (e.Control) r = rows.Fixed; c = FirstVisibleCol(); break;
                case Keys.End: if (e.Control) r = rows.Count - 1; c = LastVisibleCol(); break;
                case Keys.Left:
                    do { c--; } while (c > cols.Fixed && ColWidth(c) == 0);
                    c = Math.Max(cols.Fixed, c);
                    break;
                case Keys.Right:
                    do { c++; } while (c < cols.Count - 1 && ColWidth(c) == 0);
                    c = Math.Min(cols.Count - 1, c);
                    break;
                case Keys.Enter:
                    Move(KeyActionEnter, e.Shift);
                    e.Handled = true;
                    return;
                case Keys.Tab:
                    Move(KeyActionTab, e.Shift);
                    e.Handled = true;
                    return;
                case Keys.F2:
                    StartEditing(row, col, null);
                    e.Handled = true;
                    return;
                default:
                    return;
            }
            e.Handled = true;
            if (e.Shift && AllowsRange()) Select(row, col, r, c, true);
            else Select(r, c);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || e.KeyChar < ' ' || row < 0 || col < 0) return;
            if (cols[col].DataType == typeof(bool))
            {
                if (e.KeyChar == ' ') StartEditing(row, col, null);
                return;
            }
            if (StartEditing(row, col, e.KeyChar.ToString())) e.Handled = true;
        }

        bool AllowsRange()
        {
            return SelectionMode == SelectionModeEnum.Default || SelectionMode == SelectionModeEnum.CellRange
                || SelectionMode == SelectionModeEnum.RowRange || SelectionMode == SelectionModeEnum.ColumnRange;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (!Focused && editor == null) Focus();
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left) return;
            sizingCol = ColumnEdgeAt(e.Location);
            if (sizingCol >= 0) { sizingFrom = e.X - ColWidth(sizingCol); return; }
            int r, c;
            HitTest(e.Location, out r, out c);
            if (r < rows.Fixed || c < 0) return;
            if (c < cols.Fixed) c = col < cols.Fixed ? FirstVisibleCol() : col;
            bool current = r == row && c == col;
            if (SelectionMode == SelectionModeEnum.ListBox && (ModifierKeys & Keys.Control) != 0)
            {
                // Ctrl+click adds a row to the list box selection or takes it out.
                rows[r].ListSelected = !rows[r].ListSelected;
                keepListSelection = true;
                try { Select(r, c); } finally { keepListSelection = false; }
            }
            else if ((ModifierKeys & Keys.Shift) != 0 && (AllowsRange() || SelectionMode == SelectionModeEnum.ListBox)) Select(row, col, r, c, true);
            else Select(r, c);
            if (CanEdit(r, c) && (current || cols[c].DataType == typeof(bool))) StartEditing(r, c, null);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (sizingCol >= 0 && e.Button == MouseButtons.Left)
            {
                cols[sizingCol].Width = Math.Max(1, e.X - sizingFrom);
                return;
            }
            Cursor = ColumnEdgeAt(e.Location) >= 0 ? Cursors.VSplit : Cursors.Default;
            if (e.Button != MouseButtons.Left || editor != null || !AllowsRange() || row < 0) return;
            int r, c;
            HitTest(e.Location, out r, out c);
            if (r >= rows.Fixed && c >= cols.Fixed && (r != rowSel || c != colSel)) Select(row, col, r, c, true);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            sizingCol = -1;
            base.OnMouseUp(e);
        }

        /// <summary>The column whose right edge in the header row is under the mouse, when the
        /// user may resize columns; else -1.</summary>
        int ColumnEdgeAt(Point p)
        {
            if (AllowResizing != AllowResizingEnum.Columns && AllowResizing != AllowResizingEnum.Both) return -1;
            if (rows.Fixed == 0 || p.Y >= RowTop(rows.Fixed)) return -1;
            for (int c = 0; c < cols.Count; c++)
            {
                if (ColWidth(c) == 0) continue;
                if (Math.Abs(CellRect(0, c).Right - p.X) <= 3) return c;
            }
            return -1;
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            Invalidate();
        }

        protected override void OnLostFocus(EventArgs e)
        {
            base.OnLostFocus(e);
            Invalidate();
        }
    }
}
