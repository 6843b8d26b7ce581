/*
 * Shows two uses. First, a sited CachedOrders component is handed to the viewer, which turns it
 * into an Orders report whose section and parameter names are printed. Then a Suppliers DataSet
 * gets two rows, and one of them is looked up by key and printed.
 */
namespace ReportsExample
{
    using System;
    using System.ComponentModel;
    using CRDatasetDataSourceSample;
    using CRSetDiscreteParametersSample;
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.Windows.Forms;

    public static class Program
    {
        public static void Main()
        {
            // A cached report placed in a container and handed to the viewer, which loads it.
            var cached = new CachedOrders();
            new Container().Add(cached);
            var viewer = new CrystalReportViewer();
            viewer.ReportSource = cached;
            // The cast throws InvalidCastException if the viewer holds anything other than an
            // Orders.
            var orders = (Orders)viewer.ReportSource;
            foreach (Section section in orders.ReportDefinition.Sections)
            {
                Console.WriteLine("Section: " + section.Name);
            }
            foreach (ParameterFieldDefinition field in orders.DataDefinition.ParameterFields)
            {
                Console.WriteLine("Parameter: " + field.Name);
            }

            // The Suppliers DataSet filled with two suppliers, one found again by its ID.
            var suppliers = new Suppliers();
            suppliers.Supplier.AddSupplierRow("Harbour Traders", "1 Harbour Road", "", "Seattle", "WA", "USA", "98101", "555-0100");
            suppliers.Supplier.AddSupplierRow("Tokyo Foods", "9 Sakura Street", "", "Tokyo", "", "Japan", "100-0001", "555-0199");
            // FindBy returns null when no row has key 1, in which case the next line throws
            // NullReferenceException.
            Suppliers.SupplierRow found = suppliers.Supplier.FindBySupplier_ID(1);
            Console.WriteLine("Supplier " + found.Supplier_ID + ": " + found.Supplier_Name + ", " + found.City + ", " + found.Country + ", " + found.Phone);
        }
    }
}
