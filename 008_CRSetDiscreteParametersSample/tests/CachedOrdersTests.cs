/*
 * Checks that a CachedOrders component given to the viewer becomes a fresh Orders report on each
 * assignment, with the component's Site, and that its five section fields and seven parameter
 * fields are named as expected.
 */
namespace CRSetDiscreteParametersSample.Tests
{
    using System.ComponentModel;
    using System.Linq;
    using CrystalDecisions.Windows.Forms;
    using Xunit;

    public class CachedOrdersTests
    {
        [Fact]
        public void ViewerLoadsANewOrdersReportWhoseSectionsAndParametersReachTheirEntries()
        {
            var cached = new CachedOrders();
            // Siting the component matters: unsited, both Sites would be null and the Same check
            // would pass regardless.
            new Container().Add(cached);
            var viewer = new CrystalReportViewer();

            viewer.ReportSource = cached;
            var report = Assert.IsType<Orders>(viewer.ReportSource);
            viewer.ReportSource = cached;

            Assert.Same(cached.Site, report.Site);
            Assert.NotSame(report, Assert.IsType<Orders>(viewer.ReportSource));
            Assert.Equal(
                new[] { "TSection6", "TSection1", "TSection4", "TSection7", "TSection3" },
                new[] { report.TSection6, report.TSection1, report.TSection4, report.TSection7, report.TSection3 }.Select(s => s.Name));
            // The list includes Current Date and Current Time as well as the five order
            // parameters.
            Assert.Equal(
                new[] { "Ship Via", "Employee ID", "Order Amount", "Shipped", "Order Date", "Current Date", "Current Time" },
                new[] { report.Parameter_Ship_Via, report.Parameter_Employee_ID, report.Parameter_Order_Amount, report.Parameter_Shipped, report.Parameter_Order_Date, report.Parameter_Current_Date, report.Parameter_Current_Time }.Select(p => p.Name));
        }
    }
}
