/*
 * Gives the embedded Orders.rpt report a typed wrapper. ResourceName names the resource the report
 * comes from. Each property returns one report section or parameter field by its fixed position in
 * the report definition. Those positions must match the order in which the .rpt file defines its
 * sections and parameters. If that order changes, a property returns a different object than its
 * name suggests.
 */
namespace CRSetDiscreteParametersSample
{
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.Shared;
    using System.ComponentModel;
    using System.Resources;

    /// <summary>
    /// CachedOrders.CreateReport creates an instance of this class for each cached report request.
    /// </summary>
    public class Orders : ReportClass
    {
        public Orders()
        {
        }

        public override string ResourceName
        {
            get
            {
                return "Orders.rpt";
            }
            // Assigned values are ignored, so the resource name stays Orders.rpt.
            set
            {
            }
        }

        /// <summary>
        /// Hidden from the property grid and left out of designer serialization, because the
        /// section comes from the loaded report rather than from generated code.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection6
        {
            get
            {
                // The section is picked by position, not by name. The names don't follow index
                // order: TSection6 is at 0, TSection1 at 1, TSection4 at 2, TSection7 at 3 and
                // TSection3 at 4.
                return ReportDefinition.Sections[0];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection1
        {
            get
            {
                return ReportDefinition.Sections[1];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection4
        {
            get
            {
                return ReportDefinition.Sections[2];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection7
        {
            get
            {
                return ReportDefinition.Sections[3];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Section TSection3
        {
            get
            {
                return ReportDefinition.Sections[4];
            }
        }

        /// <summary>
        /// Parameter properties follow the same rule. They index DataDefinition.ParameterFields
        /// from 0 to 6 in the order the report declares its parameters, starting with Ship_Via at
        /// 0.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Ship_Via
        {
            get
            {
                return DataDefinition.ParameterFields[0];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Employee_ID
        {
            get
            {
                return DataDefinition.ParameterFields[1];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Order_Amount
        {
            get
            {
                return DataDefinition.ParameterFields[2];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Shipped
        {
            get
            {
                return DataDefinition.ParameterFields[3];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Order_Date
        {
            get
            {
                // Order_Date sits at index 4, between Shipped at 3 and Current_Date at 5.
                return DataDefinition.ParameterFields[4];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Current_Date
        {
            get
            {
                return DataDefinition.ParameterFields[5];
            }
        }

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public IParameterField Parameter_Current_Time
        {
            get
            {
                // Index 6 is the highest parameter position this class reads, so the report must
                // define at least seven parameters.
                return DataDefinition.ParameterFields[6];
            }
        }
    }
}
