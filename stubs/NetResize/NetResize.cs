// Stand-in for Softgroup's NetResize component (Softgroup.NetResize.NetResize): when the parent
// control (the form) changes size, every control on it is moved, sized and given a font in
// proportion to the size the form had when the designer finished (EndInit). Only the members the
// suite calls are here.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Softgroup.NetResize.DotNetResize;

namespace Softgroup.NetResize
{
    public class NetResize : Component, ISupportInitialize
    {
        class Original
        {
            public Rectangle Bounds;
            public Font Font;
        }

        readonly Dictionary<Control, Original> originals = new Dictionary<Control, Original>();
        readonly Dictionary<Control, bool> resizeControl = new Dictionary<Control, bool>();
        readonly Dictionary<TextBox, bool> textBoxMultiline = new Dictionary<TextBox, bool>();
        Control parent;
        Size baseSize;
        bool loaded, initializing;
        bool resizing;

        /// <summary>Raised before a control is given its new bounds and font.</summary>
        public event BeforeControlResizeEventHandler BeforeControlResize;

        public NetResize() { }

        public NetResize(IContainer container) : this()
        {
            if (container != null) container.Add(this);
        }

        /// <summary>The control (normally the form) whose children are scaled with it.</summary>
        public Control ParentControl
        {
            get { return parent; }
            set
            {
                if (parent != null) parent.Resize -= ParentResize;
                parent = value;
                originals.Clear();
                if (parent != null)
                {
                    parent.Resize += ParentResize;
                    // A form is scaled by its own AutoScale while it loads: its sizes count from Load on.
                    Form form = parent as Form;
                    loaded = form == null;
                    if (form != null) form.Load += delegate { loaded = true; Capture(); };
                    if (!initializing) Capture();
                }
            }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            if (parent != null) Capture();
        }

        /// <summary>Whether the control is scaled with the form (True unless set otherwise). The
        /// control, and any control in it not met before (e.g. buttons the code added after the
        /// designer), is taken at its present bounds and scaled from then on.</summary>
        public void SetResizeControl(Control ctrl, bool resize)
        {
            resizeControl[ctrl] = resize;
            if (!resize) return;
            SizeF ratio = CurrentRatio();
            Remember(ctrl, ratio);
            AddNew(ctrl, ratio);
        }

        /// <summary>Whether a single-line text box follows the form's height too. Its height is
        /// set by its font, so its font is scaled by the vertical ratio.</summary>
        public void SetResizeTextBoxMultiline(TextBox ctrl, bool resize)
        {
            textBoxMultiline[ctrl] = resize;
        }

        /// <summary>Takes in controls added since the last scaling and scales every control to
        /// the parent's present size.</summary>
        public void Refresh()
        {
            if (parent == null || !loaded) return;
            if (originals.Count == 0) Capture();
            else AddNew(parent, CurrentRatio());
            Scale();
        }

        SizeF CurrentRatio()
        {
            if (parent == null || baseSize.Width == 0 || baseSize.Height == 0) return new SizeF(1, 1);
            Size now = parent.ClientSize;
            return new SizeF((float)now.Width / baseSize.Width, (float)now.Height / baseSize.Height);
        }

        void Capture()
        {
            originals.Clear();
            baseSize = parent.ClientSize;
            AddNew(parent, new SizeF(1, 1));
        }

        void AddNew(Control container, SizeF ratio)
        {
            foreach (Control c in container.Controls)
            {
                if (!originals.ContainsKey(c)) Remember(c, ratio);
                if (c.HasChildren && !(c.GetType().Namespace ?? "").StartsWith("C1.")) AddNew(c, ratio);
            }
        }

        // A control met while the form is already scaled is taken back to the designer size.
        void Remember(Control c, SizeF ratio)
        {
            Rectangle b = c.Bounds;
            float rx = ratio.Width == 0 ? 1 : ratio.Width, ry = ratio.Height == 0 ? 1 : ratio.Height;
            originals[c] = new Original
            {
                Bounds = new Rectangle((int)Math.Round(b.X / rx), (int)Math.Round(b.Y / ry), (int)Math.Round(b.Width / rx), (int)Math.Round(b.Height / ry)),
                Font = new Font(c.Font.FontFamily, c.Font.Size / Math.Min(rx, ry), c.Font.Style, c.Font.Unit)
            };
        }

        void ParentResize(object sender, EventArgs e)
        {
            if (initializing || !loaded || originals.Count == 0) return;
            if (parent is Form && ((Form)parent).WindowState == FormWindowState.Minimized) return;
            Scale();
        }

        void Scale()
        {
            if (resizing || parent == null) return;
            resizing = true;
            try
            {
                SizeF r = CurrentRatio();
                float fontRatio = Math.Min(r.Width, r.Height);
                parent.SuspendLayout();
                foreach (KeyValuePair<Control, Original> kv in new List<KeyValuePair<Control, Original>>(originals))
                {
                    Control c = kv.Key;
                    Original o = kv.Value;
                    if (c.IsDisposed) { originals.Remove(c); continue; }
                    bool resize;
                    if (resizeControl.TryGetValue(c, out resize) && !resize) continue;
                    bool ctrlResize = c.Dock == DockStyle.None;
                    if (BeforeControlResize != null) BeforeControlResize(c, ctrlResize, true);
                    float fr = fontRatio;
                    TextBox tb = c as TextBox;
                    bool multi;
                    if (tb != null && !tb.Multiline && textBoxMultiline.TryGetValue(tb, out multi) && multi) fr = r.Height;
                    float size = o.Font.Size * fr;
                    if (size > 0.5f && Math.Abs(c.Font.Size - size) > 0.05f)
                        c.Font = new Font(o.Font.FontFamily, size, o.Font.Style, o.Font.Unit);
                    if (ctrlResize)
                        c.SetBounds((int)Math.Round(o.Bounds.X * r.Width), (int)Math.Round(o.Bounds.Y * r.Height),
                                    (int)Math.Round(o.Bounds.Width * r.Width), (int)Math.Round(o.Bounds.Height * r.Height));
                }
            }
            finally
            {
                parent.ResumeLayout();
                resizing = false;
            }
        }
    }

    /// <summary>The licence fields the forms set. They are kept as given and unlock nothing.</summary>
    public static class License
    {
        public static string LicenseKey { get; set; }
        public static string LicenseName { get; set; }
        public static string LicenseUser { get; set; }
    }
}

namespace Softgroup.NetResize.DotNetResize
{
    public delegate void BeforeControlResizeEventHandler(System.Windows.Forms.Control oControl, bool bCtrlResize, bool bFontResize);
}
