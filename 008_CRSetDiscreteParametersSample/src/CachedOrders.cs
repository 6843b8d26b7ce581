/*
 * Provides the Orders report to the Crystal Reports caching system as a designer component. The
 * cache reads fixed settings from it (cacheable, no shared logon, default timeout) and calls
 * CreateReport for each new instance. Every setter discards the value it is given.
 */
namespace CRSetDiscreteParametersSample
{
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.ReportSource;
    using CrystalDecisions.Shared;
    using System;
    using System.ComponentModel;
    using System.Drawing;

    [ToolboxBitmap(typeof(ExportOptions), "report.bmp")]
    public class CachedOrders : Component, ICachedReport
    {
        public CachedOrders()
        {
        }

        public virtual bool IsCacheable
        {
            get
            {
                return true;
            }
            // The assigned value is dropped, so the getter keeps returning true.
            set
            {
            }
        }

        public virtual bool ShareDBLogonInfo
        {
            get
            {
                return false;
            }
            set
            {
            }
        }

        public virtual TimeSpan CacheTimeOut
        {
            get
            {
                return CachedReportConstants.DEFAULT_TIMEOUT;
            }
            set
            {
            }
        }

        public virtual ReportDocument CreateReport()
        {
			Orders rpt = new Orders();
			// Hands the new report this component's Site, so it joins the same design-time
			// container whenever one is set.
			rpt.Site = this.Site;

			return rpt;
        }

        public virtual string GetCustomizedCacheKey(RequestContext request)
        {
            return null;
        }
    }
}
