// Stand-in for CrystalDecisions.Windows.Forms (Crystal Reports viewer): a WinForms control that
// shows the plain rendering of its ReportSource (a ReportDocument, an ICachedReport or a report
// file path) in a read-only text box.
using System;
using System.Drawing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportSource;

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType
    {
        None = 0,
        GroupTree = 1
    }

    public class CrystalReportViewer : UserControl
    {
        private const float BaseFontSize = 9f;
        private readonly TextBox text;
        private object reportSource;

        public CrystalReportViewer()
        {
            text = new TextBox();
            text.Multiline = true;
            text.ReadOnly = true;
            text.WordWrap = false;
            text.ScrollBars = ScrollBars.Both;
            text.Dock = DockStyle.Fill;
            text.Font = new Font(FontFamily.GenericMonospace, BaseFontSize);
            Controls.Add(text);
            ActiveViewIndex = -1;
        }

        public int ActiveViewIndex { get; set; }
        public bool DisplayGroupTree { get; set; }
        public bool ShowGroupTreeButton { get; set; }
        public ToolPanelViewType ToolPanelView { get; set; }

        /// <summary>The text the viewer shows.</summary>
        public override string Text
        {
            get { return text.Text; }
            set { text.Text = value; }
        }

        public object ReportSource
        {
            get { return reportSource; }
            set
            {
                reportSource = value;
                ReportDocument report = value as ReportDocument;
                ICachedReport cached = value as ICachedReport;
                if (report == null && cached != null) report = cached.CreateReport();
                if (report == null && value is string)
                {
                    report = new ReportDocument();
                    report.Load((string)value);
                }
                text.Text = report == null ? "" : ReportText.Render(report).Replace("\r\n", "\n").Replace("\n", Environment.NewLine);
            }
        }

        /// <summary>
        /// Zoom in percent; 1 and 2 (page width, whole page) keep the normal size. Under Mono a new font can leave the
        /// text box one line high once the window is shown, so the viewer is laid out again to fill it with the box.
        /// </summary>
        public void Zoom(int zoomLevel)
        {
            float percent = zoomLevel < 25 ? 100 : Math.Min(zoomLevel, 400);
            text.Font = new Font(FontFamily.GenericMonospace, BaseFontSize * percent / 100f);
            PerformLayout();
        }
    }
}
