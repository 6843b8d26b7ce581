// Stand-in for the report engine's CrystalDecisions.CrystalReports.Engine namespace: it reads a
// report's sections and parameter fields from a plain-text definition and renders nothing.
namespace CrystalDecisions.CrystalReports.Engine
{
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.IO;
    using CrystalDecisions.Shared;

    /// <summary>
    /// A report whose definition is read on first use of ReportDefinition or DataDefinition. The
    /// definition is text, one line per section or parameter field in report order:
    /// "Section name" or "Parameter name".
    /// </summary>
    public class ReportDocument : Component
    {
        private ReportDefinition reportDefinition;
        private DataDefinition dataDefinition;

        public ReportDefinition ReportDefinition
        {
            get
            {
                Load();
                return reportDefinition;
            }
        }

        public DataDefinition DataDefinition
        {
            get
            {
                Load();
                return dataDefinition;
            }
        }

        /// <summary>
        /// Opens the report's definition; a plain document has none.
        /// </summary>
        protected virtual Stream OpenDefinition()
        {
            throw new InvalidOperationException("No report definition has been loaded.");
        }

        private void Load()
        {
            if (reportDefinition != null)
            {
                return;
            }
            var sections = new List<Section>();
            var parameterFields = new List<ParameterFieldDefinition>();
            using (var reader = new StreamReader(OpenDefinition()))
            {
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    line = line.Trim();
                    if (line.Length == 0)
                    {
                        continue;
                    }
                    int space = line.IndexOf(' ');
                    string kind = space < 0 ? line : line.Substring(0, space);
                    string name = space < 0 ? "" : line.Substring(space + 1).Trim();
                    if (kind == "Section")
                    {
                        sections.Add(new Section(name));
                    }
                    else if (kind == "Parameter")
                    {
                        parameterFields.Add(new ParameterFieldDefinition(name));
                    }
                    else
                    {
                        throw new FormatException("Unknown line in report definition: " + line);
                    }
                }
            }
            dataDefinition = new DataDefinition(parameterFields);
            reportDefinition = new ReportDefinition(sections);
        }
    }

    /// <summary>
    /// A typed report whose definition is the manifest resource named by ResourceName, in the
    /// report class's own assembly and namespace.
    /// </summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; }

        protected override Stream OpenDefinition()
        {
            Type type = GetType();
            Stream stream = type.Assembly.GetManifestResourceStream(type, ResourceName);
            if (stream == null)
            {
                throw new FileNotFoundException("Report resource not found: " + type.Namespace + "." + ResourceName);
            }
            return stream;
        }
    }

    public class ReportDefinition
    {
        internal ReportDefinition(IList<Section> sections)
        {
            Sections = new ReadOnlyCollection<Section>(sections);
        }

        public ReadOnlyCollection<Section> Sections { get; private set; }
    }

    public class DataDefinition
    {
        internal DataDefinition(IList<ParameterFieldDefinition> parameterFields)
        {
            ParameterFields = new ReadOnlyCollection<ParameterFieldDefinition>(parameterFields);
        }

        public ReadOnlyCollection<ParameterFieldDefinition> ParameterFields { get; private set; }
    }

    public class Section
    {
        internal Section(string name)
        {
            Name = name;
        }

        public string Name { get; private set; }
    }

    public class ParameterFieldDefinition : IParameterField
    {
        internal ParameterFieldDefinition(string name)
        {
            Name = name;
        }

        public string Name { get; private set; }
    }
}
