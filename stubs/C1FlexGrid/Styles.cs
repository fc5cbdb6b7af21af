// Stand-in for ComponentOne C1FlexGrid (C1.Win.C1FlexGrid): cell styles and the style collection,
// read from the designer's "Name{Key:Value;...}<TAB>Name{...}" string.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;

namespace C1.Win.C1FlexGrid
{
    public class CellStyle
    {
        internal CellStyleCollection Owner;
        Color backColor = Color.Empty;
        Color foreColor = Color.Empty;
        Font font;
        internal bool HasTextAlign;
        TextAlignEnum textAlign = TextAlignEnum.GeneralCenter;

        internal CellStyle(string name, CellStyleCollection owner)
        {
            Name = name;
            Owner = owner;
        }

        public string Name { get; private set; }

        public Color BackColor
        {
            get { return backColor; }
            set { backColor = value; Changed(); }
        }

        public Color ForeColor
        {
            get { return foreColor; }
            set { foreColor = value; Changed(); }
        }

        /// <summary>The style's own font, else the grid's font.</summary>
        public Font Font
        {
            get
            {
                if (font != null) return font;
                if (Owner != null && Owner.Grid != null) return Owner.Grid.Font;
                return System.Windows.Forms.Control.DefaultFont;
            }
            set { font = value; Changed(); }
        }

        public TextAlignEnum TextAlign
        {
            get { return textAlign; }
            set { textAlign = value; HasTextAlign = true; Changed(); }
        }

        internal bool HasFont { get { return font != null; } }

        void Changed()
        {
            if (Owner != null && Owner.Grid != null) Owner.Grid.Invalidate();
        }

        internal void CopyFrom(CellStyle other)
        {
            backColor = other.backColor;
            foreColor = other.foreColor;
            font = other.font;
            textAlign = other.textAlign;
            HasTextAlign = other.HasTextAlign;
        }

        internal void Apply(string key, string value)
        {
            switch (key)
            {
                case "BackColor": backColor = ParseColor(value); break;
                case "ForeColor": foreColor = ParseColor(value); break;
                case "Font": font = ParseFont(value); break;
                case "TextAlign":
                    TextAlignEnum a;
                    if (Enum.TryParse(value, out a)) { textAlign = a; HasTextAlign = true; }
                    break;
            }
        }

        internal static Color ParseColor(string s)
        {
            s = s.Trim();
            string[] parts = s.Split(',');
            if (parts.Length >= 3)
            {
                int[] v = new int[parts.Length];
                for (int i = 0; i < parts.Length; i++) v[i] = int.Parse(parts[i].Trim(), CultureInfo.InvariantCulture);
                return parts.Length == 4 ? Color.FromArgb(v[0], v[1], v[2], v[3]) : Color.FromArgb(v[0], v[1], v[2]);
            }
            return Color.FromName(s);
        }

        // "Microsoft Sans Serif, 9.75pt, style=Bold"
        internal static Font ParseFont(string s)
        {
            string[] parts = s.Split(',');
            string name = parts[0].Trim();
            float size = 8.25f;
            FontStyle style = FontStyle.Regular;
            for (int i = 1; i < parts.Length; i++)
            {
                string p = parts[i].Trim();
                if (p.StartsWith("style=", StringComparison.OrdinalIgnoreCase))
                {
                    FontStyle fs;
                    if (Enum.TryParse(p.Substring(6), true, out fs)) style |= fs;
                }
                else if (p.Length > 0 && (char.IsDigit(p[0]) || p[0] == '.'))
                {
                    float.TryParse(p.Replace("pt", ""), NumberStyles.Float, CultureInfo.InvariantCulture, out size);
                }
                else
                {
                    FontStyle fs;
                    if (Enum.TryParse(p, true, out fs)) style |= fs;
                }
            }
            return new Font(name, size, style);
        }
    }

    public class CellStyleCollection
    {
        internal C1FlexGrid Grid;
        readonly Dictionary<string, CellStyle> styles = new Dictionary<string, CellStyle>(StringComparer.OrdinalIgnoreCase);

        public CellStyleCollection()
        {
            foreach (string n in Enum.GetNames(typeof(CellStyleEnum))) styles[n] = new CellStyle(n, this);
        }

        /// <summary>Builds the styles from the designer string: entries separated by tabs, each
        /// "Name{Key:Value;Key:Value;}".</summary>
        public CellStyleCollection(string definition) : this()
        {
            if (string.IsNullOrEmpty(definition)) return;
            foreach (string entry in definition.Split('\t'))
            {
                int open = entry.IndexOf('{');
                int close = entry.LastIndexOf('}');
                if (open <= 0 || close < open) continue;
                string name = entry.Substring(0, open).Trim();
                CellStyle st = Add(name);
                foreach (string kv in entry.Substring(open + 1, close - open - 1).Split(';'))
                {
                    int colon = kv.IndexOf(':');
                    if (colon <= 0) continue;
                    try { st.Apply(kv.Substring(0, colon).Trim(), kv.Substring(colon + 1)); }
                    catch (Exception) { }
                }
            }
        }

        public CellStyle this[string name] { get { CellStyle s; styles.TryGetValue(name, out s); return s; } }
        public CellStyle this[CellStyleEnum style] { get { return styles[style.ToString()]; } }

        public CellStyle Normal { get { return this[CellStyleEnum.Normal]; } }
        public CellStyle Alternate { get { return this[CellStyleEnum.Alternate]; } }
        public CellStyle Fixed { get { return this[CellStyleEnum.Fixed]; } }
        public CellStyle Highlight { get { return this[CellStyleEnum.Highlight]; } }
        public CellStyle Focus { get { return this[CellStyleEnum.Focus]; } }
        public CellStyle Editor { get { return this[CellStyleEnum.Editor]; } }
        public CellStyle Search { get { return this[CellStyleEnum.Search]; } }
        public CellStyle Frozen { get { return this[CellStyleEnum.Frozen]; } }
        public CellStyle EmptyArea { get { return this[CellStyleEnum.EmptyArea]; } }

        public int Count { get { return styles.Count; } }

        /// <summary>Returns the style of that name, making it when there is none yet.</summary>
        public CellStyle Add(string name)
        {
            CellStyle s;
            if (!styles.TryGetValue(name, out s))
            {
                s = new CellStyle(name, this);
                styles[name] = s;
            }
            return s;
        }

        internal void CopyFrom(CellStyleCollection other)
        {
            foreach (KeyValuePair<string, CellStyle> kv in other.styles) Add(kv.Key).CopyFrom(kv.Value);
        }
    }
}
