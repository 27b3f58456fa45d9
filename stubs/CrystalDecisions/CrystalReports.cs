// Stands in for the Crystal Reports runtime (CrystalDecisions.*: report engine, parameters and the
// WinForms report viewer). There is no renderer: the viewer shows what it is handed, the report file
// name, the parameter values and the rows of the report's data source.
namespace CrystalDecisions.Shared
{
    using System.Collections.Generic;

    /// <summary>
    /// Holds a report's file name, data table and parameter values for the viewer to list;
    /// SelectionFormula, ViewTimeSelectionFormula and ActiveViewIndex are only stored, so no rows
    /// are filtered as in Crystal.
    /// </summary>
    public enum OpenReportMethod { OpenReportByDefault }

    public class ParameterDiscreteValue
    {
        public object Value { get; set; }
    }

    public class ParameterField
    {
        public string Name { get; set; }
        public List<ParameterDiscreteValue> CurrentValues { get; } = new List<ParameterDiscreteValue>();
    }

    public class ParameterFields : List<ParameterField> { }
}

namespace CrystalDecisions.CrystalReports.Engine
{
    using System;
    using System.ComponentModel;
    using System.Data;
    using CrystalDecisions.Shared;

    public class ReportDocument : Component
    {
        internal string FileName;
        internal DataTable Data;

        public event EventHandler InitReport;

        /// <summary>
        /// Only records the name and raises InitReport, where Crystal opens and reads the report
        /// file.
        /// </summary>
        public void Load(string filename, OpenReportMethod openMethod)
        {
            FileName = filename;
            InitReport?.Invoke(this, EventArgs.Empty);
        }

        public void SetDataSource(DataTable dataTable) { Data = dataTable; }

        public void Close() { Data = null; }
    }
}

namespace CrystalDecisions.Windows.Forms
{
    using System.Linq;
    using System.Windows.Forms;
    using CrystalDecisions.CrystalReports.Engine;
    using CrystalDecisions.Shared;

    public class CrystalReportViewer : UserControl
    {
        readonly Label header = new Label { Dock = DockStyle.Top, AutoSize = true };
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false };
        object reportSource;
        ParameterFields parameterFieldInfo;

        public CrystalReportViewer()
        {
            Controls.Add(grid);
            Controls.Add(header);
        }

        public int ActiveViewIndex { get; set; }
        public string SelectionFormula { get; set; }
        public string ViewTimeSelectionFormula { get; set; }

        public ParameterFields ParameterFieldInfo
        {
            get { return parameterFieldInfo; }
            set { parameterFieldInfo = value; ShowReport(); }
        }

        public object ReportSource
        {
            get { return reportSource; }
            set { reportSource = value; ShowReport(); }
        }

        void ShowReport()
        {
            var doc = reportSource as ReportDocument;
            var lines = (parameterFieldInfo ?? new ParameterFields())
                .Select(p => p.Name + " = " + string.Join(", ", p.CurrentValues.Select(v => v.Value)));
            header.Text = string.Join("\n", new[] { doc?.FileName }.Concat(lines));
            grid.DataSource = doc?.Data;
        }
    }
}
