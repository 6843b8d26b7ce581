/*
 * Wraps the embedded Publishers.rpt report as a typed ReportClass and pairs it with a component
 * that the Crystal Reports caching layer can build it from. Publishers exposes sections and its
 * first parameter field by position, while CachedPublishers returns a fresh, sited Publishers on
 * each CreateReport call and reports fixed cache settings.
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
    /// Summary description for Publishers.
    /// </summary>
    public class Publishers : ReportClass
    {
        public Publishers() {}

        /// <summary>
        /// Names the embedded .rpt resource the report loads from; the setter discards any value,
        /// so the name cannot be changed.
        /// </summary>
        public override string ResourceName
        {
            get { return "Publishers.rpt"; }
            set {}
        }

        /// <summary>
        /// Sections are fetched by index, so each name depends on the section order in
        /// Publishers.rpt; reordering or adding sections shifts what every property returns.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection5 { get { return ReportDefinition.Sections[0]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection1 { get { return ReportDefinition.Sections[1]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection4 { get { return ReportDefinition.Sections[2]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection6 { get { return ReportDefinition.Sections[3]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection3 { get { return ReportDefinition.Sections[4]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection2 { get { return ReportDefinition.Sections[5]; } }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Titles_Pm_publisherspub_id
        {
            get
            {
                // Returns the first parameter field by position, so it stays correct only while
                // that parameter remains first.
                return DataDefinition.ParameterFields[0];
            }
        }
    }

    /// <summary>
    /// Summary description for CachedPublishers.
    /// </summary>
    [ToolboxBitmapAttribute(typeof(ExportOptions), "report.bmp")]
    public class CachedPublishers : Component, ICachedReport
    {
        public CachedPublishers()
        {
        }

        /// <summary>
        /// The getter returns a constant and the setter ignores assignments, so the report is
        /// always cacheable, as ShareDBLogonInfo and CacheTimeOut below are likewise fixed.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IsCacheable
        {
            get { return true; }
            set {}
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShareDBLogonInfo
        {
            get { return false; }
            set {}
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TimeSpan CacheTimeOut
        {
            get { return CachedReportConstants.DEFAULT_TIMEOUT; }
            set {}
        }

        public virtual ReportDocument CreateReport()
        {
            // Each call builds a new instance; copying Site puts it in the same designer or
            // container site as this component.
            Publishers report = new Publishers();
            report.Site = this.Site;
            return report;
        }

        /// <summary>
        /// Ignores the request and returns null, supplying no request-specific cache key.
        /// </summary>
        public virtual string GetCustomizedCacheKey(RequestContext request)
        {
            return null;
        }
    }
}
