/*
 * Gives typed access to the report stored under the resource name "Orders2.rpt". ReportClass
 * supplies ReportDefinition and DataDefinition, and each property below reads one section or one
 * parameter field from them by a fixed index. Those indices must match the order inside the .rpt.
 * If sections or parameters are added, removed or reordered in the report, the same property
 * silently returns a different object. Code that sets discrete parameter values through these
 * properties therefore depends on that order staying unchanged.
 */
namespace CRSetDiscreteParametersSample {
    
    
    /// <summary>
    /// Summary description for Orders2.
    /// </summary>
    public class Orders2 : global::CrystalDecisions.CrystalReports.Engine.ReportClass {
        
        public Orders2() {
        }
        
        /// <summary>
        /// Names the report resource this class uses. The setter ignores assignments, so the name
        /// cannot be changed at run time.
        /// </summary>
        public override string ResourceName {
            get {
                return "Orders2.rpt";
            }
            set {
                // do nothing
            }
        }
        
        /// <summary>
        /// Browsable(false) keeps these read-only accessors out of the property grid.
        /// DesignerSerializationVisibility.Hidden keeps them out of designer-generated code.
        /// </summary>
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.CrystalReports.Engine.Section TSection6 {
            get {
                // Section names do not follow index order. TSection6 reads index 0, TSection1
                // reads index 1, and TSection4 reads index 2.
                return this.ReportDefinition.Sections[0];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.CrystalReports.Engine.Section TSection1 {
            get {
                return this.ReportDefinition.Sections[1];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.CrystalReports.Engine.Section TSection4 {
            get {
                return this.ReportDefinition.Sections[2];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.CrystalReports.Engine.Section TSection7 {
            get {
                // TSection7 is the fourth section (index 3), and TSection3 is the fifth (index 4).
                return this.ReportDefinition.Sections[3];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.CrystalReports.Engine.Section TSection3 {
            get {
                return this.ReportDefinition.Sections[4];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.Shared.IParameterField Parameter_Ship_Via {
            get {
                // The parameter fields are read in this order: Ship_Via is 0, Employee_ID is 1,
                // Order_Amount is 2, Shipped is 3 and Order_Date is 4.
                return this.DataDefinition.ParameterFields[0];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.Shared.IParameterField Parameter_Employee_ID {
            get {
                return this.DataDefinition.ParameterFields[1];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.Shared.IParameterField Parameter_Order_Amount {
            get {
                return this.DataDefinition.ParameterFields[2];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.Shared.IParameterField Parameter_Shipped {
            get {
                // The Shipped parameter is taken by position like the others, not by name.
                // Renaming it in the report does not affect this getter, but moving it does.
                return this.DataDefinition.ParameterFields[3];
            }
        }
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.ComponentModel.DesignerSerializationVisibilityAttribute(global::System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public global::CrystalDecisions.Shared.IParameterField Parameter_Order_Date {
            get {
                return this.DataDefinition.ParameterFields[4];
            }
        }
    }
}
