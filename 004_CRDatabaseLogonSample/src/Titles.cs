/*
 * Wraps the embedded Titles.rpt report as a typed ReportClass and pairs it with a caching
 * component that builds it on request. Titles exposes its seven sections and first parameter field
 * by position; CachedTitles creates a new, sited Titles for each CreateReport call and advertises
 * fixed cache settings.
 */
using System;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;
using System.ComponentModel;
using CrystalDecisions.ReportSource;
using System.Drawing;

namespace CRDatabaseLogonSample
{
    /// <summary>
    /// Summary description for Titles.
    /// </summary>
    public class Titles : ReportClass
    {
        public Titles() {}

        /// <summary>
        /// The setter is empty, so the report always loads from the Titles.rpt resource whatever is
        /// assigned.
        /// </summary>
        public override string ResourceName
        {
            get { return "Titles.rpt"; }
            set {}
        }

        /// <summary>
        /// Sections are read from ReportDefinition.Sections by index 0 through 6, so these names
        /// stay right only while Titles.rpt keeps this section order.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection5 { get { return ReportDefinition.Sections[0]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section ReportHeaderSection1 { get { return ReportDefinition.Sections[1]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section PageHeaderSection1 { get { return ReportDefinition.Sections[2]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection4 { get { return ReportDefinition.Sections[3]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section ReportFooterSection2 { get { return ReportDefinition.Sections[4]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section ReportFooterSection1 { get { return ReportDefinition.Sections[5]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section PageFooterSection1 { get { return ReportDefinition.Sections[6]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Pm_publisherspub_id
        {
            get
            {
                // Same positional lookup as the sections: this is whichever parameter field comes
                // first in the report.
                return DataDefinition.ParameterFields[0];
            }
        }
    }

    /// <summary>
    /// Summary description for CachedTitles.
    /// </summary>
    [ToolboxBitmapAttribute(typeof(ExportOptions), "report.bmp")]
    public class CachedTitles : Component, ICachedReport
    {
        public CachedTitles()
        {
        }

        /// <summary>
        /// Constant getters with empty setters: the report is always cacheable, never shares
        /// database logon info, and keeps the default timeout regardless of what callers assign.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual bool IsCacheable
        {
            get { return true; }
            set {}
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual bool ShareDBLogonInfo
        {
            get { return false; }
            set {}
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual TimeSpan CacheTimeOut
        {
            get { return CachedReportConstants.DEFAULT_TIMEOUT; }
            set {}
        }

        public virtual ReportDocument CreateReport()
        {
            // A new Titles is returned on each call, never a shared instance, and it takes this
            // component's Site so it lives in the same container.
            Titles report = new Titles();
            report.Site = this.Site;
            return report;
        }

        /// <summary>
        /// The request argument is unused; returning null supplies no customized cache key.
        /// </summary>
        public virtual string GetCustomizedCacheKey(RequestContext request)
        {
            return null;
        }
    }
}
