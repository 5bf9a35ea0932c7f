// Stand-in for SAP Crystal Reports for Visual Studio: CrystalDecisions.Windows.Forms.CrystalReportViewer.
// The viewer shows the plain rendering of its report source (a ReportDocument or a report file
// path), with buttons to print it and to export it to a file.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    /// <summary>Previews a report.</summary>
    public class CrystalReportViewer : UserControl
    {
        readonly TextBox page = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, WordWrap = false, Dock = DockStyle.Fill, BackColor = Color.White };
        readonly ToolStrip tools = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        object source;
        ReportDocument report;

        public CrystalReportViewer()
        {
            page.Font = new Font(FontFamily.GenericMonospace, 9f);
            Controls.Add(page);
            Controls.Add(tools);
            tools.Items.Add("Print", null, (s, e) => { if (report != null) report.PrintToPrinter(1, false, 0, 0); });
            tools.Items.Add("Export...", null, (s, e) => Export());
        }

        /// <summary>The report shown: a ReportDocument, or the path of a report file.</summary>
        public object ReportSource
        {
            get { return source; }
            set
            {
                source = value;
                report = value as ReportDocument;
                string path = value as string;
                if (path != null) { report = new ReportDocument(); report.Load(path); }
                if (report == null) { page.Text = ""; return; }
                DataTable rows;
                page.Lines = report.Render(out rows).ToArray();
            }
        }

        void Export()
        {
            if (report == null) return;
            using (SaveFileDialog dlg = new SaveFileDialog { Filter = "PDF (*.pdf)|*.pdf|CSV (*.csv)|*.csv|HTML (*.htm)|*.htm|Rich Text (*.rtf)|*.rtf|Text (*.txt)|*.txt", FileName = report.Title })
            {
                if (dlg.ShowDialog(this) != DialogResult.OK) return;
                ExportFormatType[] formats = { ExportFormatType.PortableDocFormat, ExportFormatType.CharacterSeparatedValues, ExportFormatType.HTML40, ExportFormatType.RichText, ExportFormatType.Text };
                report.ExportToDisk(formats[Math.Max(dlg.FilterIndex - 1, 0)], dlg.FileName);
            }
        }
    }
}
