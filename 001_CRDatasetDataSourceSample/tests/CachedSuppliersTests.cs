/*
 * Checks that a CachedSuppliers component given to the viewer becomes a fresh Suppliers report on
 * each assignment, with the component's Site, and that its section fields carry matching names.
 */
namespace CRDatasetDataSourceSample.Tests
{
    using System.ComponentModel;
    using System.Linq;
    using CrystalDecisions.Windows.Forms;
    using Xunit;

    public class CachedSuppliersTests
    {
        [Fact]
        public void ViewerLoadsANewSuppliersReportWhoseSectionsReachTheirEntries()
        {
            var cached = new CachedSuppliers();
            // Siting the component matters here: unsited, both Sites would be null and the Same
            // check below would pass for no reason.
            new Container().Add(cached);
            var viewer = new CrystalReportViewer();

            viewer.ReportSource = cached;
            var report = Assert.IsType<Suppliers>(viewer.ReportSource);
            // The viewer calls CreateReport on every assignment, so this second set must give an
            // instance other than report.
            viewer.ReportSource = cached;

            Assert.Same(cached.Site, report.Site);
            Assert.NotSame(report, Assert.IsType<Suppliers>(viewer.ReportSource));
            Assert.Equal(
                new[] { "TSection10", "TSection2", "TSection9", "TSection11", "TSection8" },
                new[] { report.TSection10, report.TSection2, report.TSection9, report.TSection11, report.TSection8 }.Select(s => s.Name));
        }
    }
}
