/*
 * Binds the report resource named by ResourceName to a strongly typed ReportClass and exposes its
 * sections and parameter fields as properties. Each property reads its item at a fixed position,
 * from ReportDefinition.Sections or DataDefinition.ParameterFields. The properties stay correct
 * only while the report keeps its sections and parameters in that order. Callers set parameter
 * values on a given report instance through the IParameterField objects these properties return.
 */
namespace CRSetDiscreteParametersSample
{
    using System.ComponentModel;
    using System.Drawing.Printing;
    using System.Windows.Forms;
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.ReportSource;
    using CrystalDecisions.Shared;
    
    
    public class Orders : ReportClass
    {
        public Orders()
        {
        }

        /// <summary>
        /// The setter ignores assignments, so every Orders instance stays tied to the Orders.rpt
        /// resource.
        /// </summary>
        public override string ResourceName
        {
            get
            {
                return "Orders.rpt";
            }
            set
            {
            }
        }
        
        /// <summary>
        /// The section names do not follow index order. TSection6 is the first section (index 0),
        /// TSection1 the second, TSection4 the third, TSection7 the fourth and TSection3 the fifth.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section TSection6
        {
            get
            {
                return this.ReportDefinition.Sections[0];
            }
        }
        
        /// <summary>
        /// Each section getter looks up its section again on every read and keeps nothing between
        /// calls.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section TSection1
        {
            get
            {
                return this.ReportDefinition.Sections[1];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section TSection4
        {
            get
            {
                return this.ReportDefinition.Sections[2];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section TSection7
        {
            get
            {
                return this.ReportDefinition.Sections[3];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.CrystalReports.Engine.Section TSection3
        {
            get
            {
                return this.ReportDefinition.Sections[4];
            }
        }
        
        /// <summary>
        /// The parameter properties map to positions 0 through 6, in the order they are declared
        /// here. If the report's parameters were reordered, each property would return a different
        /// field without any error.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Ship_Via
        {
            get
            {
                // Values set through it apply to this report instance only.
                return this.DataDefinition.ParameterFields[0];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Employee_ID
        {
            get
            {
                return this.DataDefinition.ParameterFields[1];
            }
        }
        
        /// <summary>
        /// Position 2 holds Order_Amount, and position 3 holds Shipped.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Order_Amount
        {
            get
            {
                return this.DataDefinition.ParameterFields[2];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Shipped
        {
            get
            {
                return this.DataDefinition.ParameterFields[3];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Order_Date
        {
            // Order_Date, Current_Date and Current_Time are three separate fields at positions 4,
            // 5 and 6.
            get
            {
                return this.DataDefinition.ParameterFields[4];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Current_Date
        {
            // This getter and the next only return field objects. Nothing in this class reads the
            // clock, so any current date or time must be set by the caller.
            get
            {
                return this.DataDefinition.ParameterFields[5];
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public CrystalDecisions.Shared.IParameterField Parameter_Current_Time
        {
            get
            {
                return this.DataDefinition.ParameterFields[6];
            }
        }
    }
}
