/*
 * Suppliers ties a Crystal Reports report class to the embedded "Suppliers.rpt" resource and
 * exposes its first five sections by position. CachedSuppliers is a component that implements
 * ICachedReport, so a report viewer can load the report dynamically. It hands out a new Suppliers
 * for each CreateReport call. Its caching settings are fixed values whose setters discard any
 * assignment.
 */
using System;

using System.ComponentModel;

using CrystalDecisions;

using CrystalDecisions.ReportSource;

using CrystalDecisions.Windows.Forms;

using CrystalDecisions.Shared;

using CrystalDecisions.CrystalReports;

using CrystalDecisions.CrystalReports.Engine;

using System.Drawing;

using System.Windows.Forms;



using System.Xml.Serialization;


namespace CRDatasetDataSourceSample
{
    public class Suppliers : ReportClass
    {
        public Suppliers()
        {
        }
        
        /// <summary>
        /// The getter returns a constant and the setter ignores its value, so the report is always
        /// loaded from the same resource name.
        /// </summary>
        public override string ResourceName
        {
            get
            {
                return "Suppliers.rpt";
            }
            set
            {
                // do nothing.
            }
        }
        
        /// <summary>
        /// Each section property reads ReportDefinition.Sections by position, 0 through 4. The
        /// numbers in the names do not follow that order: TSection2 is index 1 and TSection8 is
        /// index 4. The attributes hide these properties from the property grid and from designer
        /// serialization.
        /// </summary>
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection10
        {
            get
            {
                return ReportDefinition.Sections[0];
            }
        }
        
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection2
        {
            get
            {
                return ReportDefinition.Sections[1];
            }
        }
        
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection9
        {
            get
            {
                return ReportDefinition.Sections[2];
            }
        }
        
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection11
        {
            get
            {
                return ReportDefinition.Sections[3];
            }
        }
        
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection8
        {
            get
            {
                return ReportDefinition.Sections[4];
            }
        }
    }
    ///<summary>
    /// This is the wrapper class to allow <see langword="CachedReport"/> to be loaded dynamically into CrystalReportView.
    /// </summary>
    [ToolboxBitmap(typeof(CrystalDecisions.Shared.ExportOptions), "report.bmp")]
    public class CachedSuppliers : Component, ICachedReport
    {
        public CachedSuppliers()
        {
        }
        
        /// <summary>
        /// The report is reported as cacheable, and any value assigned here is ignored.
        /// </summary>
        public virtual bool IsCacheable
        {
            get
            {
                return true;
            }
            set
            {
                // Do nothing
            }
        }
        
        /// <summary>
        /// Database logon information is never reported as shared, whatever is assigned.
        /// </summary>
        public virtual bool ShareDBLogonInfo
        {
            get
            {
                return false;
            }
            set
            {
                // Do nothing
            }
        }
        
        /// <summary>
        /// The library's default timeout constant is returned, and assignments are discarded.
        /// </summary>
        public virtual TimeSpan CacheTimeOut
        {
            get
            {
                return CachedReportConstants.DEFAULT_TIMEOUT;
            }
            set
            {
                // Do nothing
            }
        }
        
        /// <summary>
        /// Each call builds a new Suppliers instance. This component's Site is passed on so the
        /// report shares this component's design-time container.
        /// </summary>
        public virtual ReportDocument CreateReport()
        {
            Suppliers rpt = new Suppliers();
            rpt.Site = this.Site;
            return rpt;
        }
        
        /// <summary>
        /// Returns null for every request; no request-specific key is built.
        /// </summary>
        public virtual string GetCustomizedCacheKey(RequestContext request)
        {
            return null;
        }
    }
}
