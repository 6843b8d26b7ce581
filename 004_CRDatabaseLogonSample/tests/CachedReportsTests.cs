/*
 * Runs the Publishers and Titles cached reports through the viewer with one shared helper, then
 * checks each report's section fields and its single parameter field by name.
 */
namespace CRDatabaseLogonSample.Tests
{
    using System.ComponentModel;
    using System.Linq;
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.Windows.Forms;
    using Xunit;

    public class CachedReportsTests
    {
        /// <summary>
        /// Sites the component, assigns it to the viewer twice and returns the first report. It
        /// fails unless both assignments yield distinct T instances that share the component's
        /// Site.
        /// </summary>
        private static T LoadThroughViewer<T>(Component cached) where T : ReportDocument
        {
            new Container().Add(cached);
            var viewer = new CrystalReportViewer();

            viewer.ReportSource = cached;
            var report = Assert.IsType<T>(viewer.ReportSource);
            // A cached report goes through CreateReport on every set, so this assignment produces
            // a second report.
            viewer.ReportSource = cached;

            Assert.Same(cached.Site, report.Site);
            Assert.NotSame(report, Assert.IsType<T>(viewer.ReportSource));
            return report;
        }

        [Fact]
        public void ViewerLoadsANewPublishersReportWhoseSectionsAndParameterReachTheirEntries()
        {
            var report = LoadThroughViewer<Publishers>(new CachedPublishers());

            Assert.Equal(
                new[] { "TSection5", "TSection1", "TSection4", "TSection6", "TSection3", "TSection2" },
                new[] { report.TSection5, report.TSection1, report.TSection4, report.TSection6, report.TSection3, report.TSection2 }.Select(s => s.Name));
            // The parameter's name keeps the hyphen and the dot that its property name drops.
            Assert.Equal("Pm-publishers.pub_id", report.Parameter_Titles_Pm_publisherspub_id.Name);
        }

        [Fact]
        public void ViewerLoadsANewTitlesReportWhoseSectionsAndParameterReachTheirEntries()
        {
            var report = LoadThroughViewer<Titles>(new CachedTitles());

            // Titles mixes TSection names with header and footer names, and all seven must match
            // their fields in this order.
            Assert.Equal(
                new[] { "TSection5", "ReportHeaderSection1", "PageHeaderSection1", "TSection4", "ReportFooterSection2", "ReportFooterSection1", "PageFooterSection1" },
                new[] { report.TSection5, report.ReportHeaderSection1, report.PageHeaderSection1, report.TSection4, report.ReportFooterSection2, report.ReportFooterSection1, report.PageFooterSection1 }.Select(s => s.Name));
            Assert.Equal("Pm-publishers.pub_id", report.Parameter_Pm_publisherspub_id.Name);
        }
    }
}
