// Stand-in for the Crystal Reports WinForms viewer (CrystalDecisions.Windows.Forms): shows the
// report's text, parameters and data as plain text, with an Export button that saves the PDF.
using System.Drawing;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        /// <summary>
        /// The report appears as plain text in a read-only box, where the Crystal Reports viewer
        /// draws the formatted pages with print, page and zoom tools.
        /// </summary>
        private readonly TextBox _text = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false, Dock = DockStyle.Fill, Font = new Font(FontFamily.GenericMonospace, 9f) };
        private readonly ToolStripButton _export = new ToolStripButton("Export");
        private object _source;

        public CrystalReportViewer()
        {
            _export.Click += (s, e) => ExportReport();
            Controls.Add(_text);
            Controls.Add(new ToolStrip(_export) { Dock = DockStyle.Top });
        }

        /// <summary>A ReportDocument, or the path of a report file.</summary>
        public object ReportSource
        {
            get { return _source; }
            set { _source = value; RefreshReport(); }
        }

        public bool ShowExportButton
        {
            get { return _export.Available; }
            set { _export.Available = value; }
        }

        private ReportDocument Report
        {
            get
            {
                var lcPath = _source as string;
                if (lcPath == null) return _source as ReportDocument;
                var loReport = new ReportDocument();
                loReport.Load(lcPath);
                return loReport;
            }
        }

        public void RefreshReport()
        {
            var loReport = Report;
            _text.Text = loReport == null ? "" : ReportRender.Text(loReport);
        }

        public void ExportReport()
        {
            var loReport = Report;
            if (loReport == null) return;
            // Only PDF is offered, unlike the Crystal viewer.
            using (var loDialog = new SaveFileDialog { Filter = "PDF File|*.pdf", DefaultExt = "pdf", FileName = loReport.Name })
                if (loDialog.ShowDialog(this) == DialogResult.OK) loReport.ExportToDisk(ExportFormatType.PortableDocFormat, loDialog.FileName);
        }
    }
}
