/*
 * Wraps the Orders2 report for the Crystal Reports report cache. The cache reads the fixed
 * settings below and calls CreateReport to get a new Orders2 instance, which is given this
 * component's Site.
 */
namespace CRSetDiscreteParametersSample {
    
    
    /// <summary>
    /// Summary description for CachedOrders2.
    /// </summary>
    [global::System.Drawing.ToolboxBitmapAttribute(typeof(global::CrystalDecisions.Shared.ExportOptions), "report.bmp")]
    public class CachedOrders2 : global::System.ComponentModel.Component, global::CrystalDecisions.ReportSource.ICachedReport {
        
        public CachedOrders2() {
        }
        
        /// <summary>
        /// Each setter in this class discards its value, so IsCacheable, ShareDBLogonInfo and
        /// CacheTimeOut always return the constants in their getters.
        /// </summary>
        public virtual bool IsCacheable {
            get {
                return true;
            }
            set {
            }
        }
        
        public virtual bool ShareDBLogonInfo {
            get {
                return false;
            }
            set {
            }
        }
        
        public virtual global::System.TimeSpan CacheTimeOut {
            get {
                return global::CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT;
            }
            set {
            }
        }
        
        public virtual global::CrystalDecisions.CrystalReports.Engine.ReportDocument CreateReport() {
            // Passes on this component's Site so the new report shares the same container context.
            return new Orders2 {
                Site = Site
            };
        }
        
        public virtual string GetCustomizedCacheKey(global::CrystalDecisions.Shared.RequestContext request) {
            // Every request gets null here instead of a customized key.
            return null;
        }
    }
}
