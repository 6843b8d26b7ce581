// Stand-in for the report engine's viewer in CrystalDecisions.Windows.Forms: it takes the report
// to show and draws nothing, so it needs no display.
namespace CrystalDecisions.Windows.Forms
{
    using System.ComponentModel;
    using CrystalDecisions.ReportSource;

    public class CrystalReportViewer : Component
    {
        private object reportSource;

        /// <summary>
        /// The report shown. A cached report is loaded through its CreateReport, once each time
        /// it is given.
        /// </summary>
        public object ReportSource
        {
            get
            {
                return reportSource;
            }
            set
            {
                var cached = value as ICachedReport;
                reportSource = cached != null ? cached.CreateReport() : value;
            }
        }
    }
}
