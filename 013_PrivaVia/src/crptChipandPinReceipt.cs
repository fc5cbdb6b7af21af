/*
 * Binds the compiled report resource crptChipandPinReceipt.rpt to a typed Crystal Reports class
 * whose properties return its six sections by position. A cached-report component builds new
 * instances of that class through CreateReport, which a report source can then cache, with fixed
 * caching settings.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportSource;
using CrystalDecisions.Shared;

namespace PrivaVia
{
    /// <summary>
    /// Sections are found by their position in the report definition, so reordering sections in the
    /// report changes what each property returns.
    /// </summary>
    public class crptChipandPinReceipt : CrystalDecisions.CrystalReports.Engine.ReportClass
    {
        public crptChipandPinReceipt()
        {
        }

        #region "Report Class Implementation"
        /// <summary>
        /// The setter ignores its value, so the embedded resource name cannot change.
        /// </summary>
        public override string ResourceName
        {
            get { return "crptChipandPinReceipt.rpt"; }
            set { }
        }

        /// <summary>
        /// Hidden from the property browser and from designer serialization, like every section
        /// property here.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section1
        {
            get
            {
                return base.ReportDefinition.Sections[0];
            }
        }
        /// <summary>
        /// Section6 returns index 1, between Section1 and Section2, so the names do not follow
        /// index order.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public CrystalDecisions.CrystalReports.Engine.Section Section6
        {
            get
            {
                return base.ReportDefinition.Sections[1];
            }
        }
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section2
        {
            get
            {
                return base.ReportDefinition.Sections[2];
            }
        }
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section Section3
        {
            get
            {
                return base.ReportDefinition.Sections[3];
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public CrystalDecisions.CrystalReports.Engine.Section Section4
        {
            get
            {
                return base.ReportDefinition.Sections[4];
            }
        }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public CrystalDecisions.CrystalReports.Engine.Section Section5
        {
            get
            {
                return base.ReportDefinition.Sections[5];
            }
        }

        #endregion
    }


    [ToolboxBitmap(typeof(CrystalDecisions.Shared.ExportOptions), "report.bmp")]
    public class CachedcrptChipandPinReceipt : System.ComponentModel.Component, CrystalDecisions.ReportSource.ICachedReport
    {
        public CachedcrptChipandPinReceipt()
        {
        }

        #region "ICachedReport Implementation"

        /// <summary>
        /// Reports built by this component may be cached; as with the other members in this region,
        /// the setter ignores its value.
        /// </summary>
        public virtual bool IsCacheable { get { return true; } set { } }

        /// <summary>
        /// Database logon details are not shared between cached report instances.
        /// </summary>
        public virtual bool ShareDBLogonInfo { get { return false; } set { } }

        public virtual System.TimeSpan CacheTimeOut { get { return CachedReportConstants.DEFAULT_TIMEOUT; } set { } }

        public virtual CrystalDecisions.CrystalReports.Engine.ReportDocument CreateReport()
        {
            crptChipandPinReceipt rpt = new crptChipandPinReceipt();
            // Copies this component's Site onto the new report.
            rpt.Site = this.Site;
            return rpt;
        }

        /// <summary>
        /// Always returns null; nothing in the request affects the key.
        /// </summary>
        public virtual string GetCustomizedCacheKey(CrystalDecisions.Shared.RequestContext request)
        {
            string key = null;

            return key;
        }
        #endregion
    }

}
