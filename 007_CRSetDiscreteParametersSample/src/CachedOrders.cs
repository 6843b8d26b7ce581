/*
 * Supplies Orders reports through the Crystal Reports ICachedReport contract. CachedOrders reports
 * that it is cacheable, uses the default cache timeout, does not share database logon info and
 * gives no custom cache key. Each CreateReport call builds a new Orders document.
 */
namespace CRSetDiscreteParametersSample
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.ReportSource;
    using CrystalDecisions.Shared;
    
    
    [ToolboxBitmap(typeof(CrystalDecisions.Shared.ExportOptions), "report.bmp")]
    public class CachedOrders : Component, ICachedReport
    {
        public CachedOrders()
        {
        }

        /// <summary>
        /// The getter returns true, and the setter discards any assigned value, so caching cannot
        /// be turned off through this property.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IsCacheable
        {
            get
            {
                return true;
            }
            set
            {
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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
        
        /// <summary>
        /// Each call makes a separate Orders instance and passes it this component's Site, so both
        /// use the same site.
        /// </summary>
        public virtual ReportDocument CreateReport()
        {
            Orders result = new Orders();
            result.Site = this.Site;
            return result;
        }
        
        /// <summary>
        /// Returns null instead of building a key from the request, so nothing in the request is
        /// used here.
        /// </summary>
        public virtual string GetCustomizedCacheKey(RequestContext request)
        {
            return null;
        }
    }
}
