// Stand-in for SAP Crystal Reports for Visual Studio: CrystalDecisions.CrystalReports.Engine.
// A ReportDocument loads a report file, takes parameter values, a record selection formula, a
// database logon and a data source, and prints, exports or (through CrystalReportViewer) previews
// a plain rendering: the title, the parameters and the rows of its data.
//
// Report files are found as Windows finds them (backslashes part folders, any letter case).
// A real .rpt (binary) gives only its title (the file name); a text report file in
// the stand-in's format (lines "Key=Value") may also give
//   Title=<title>
//   Parameters=<name>,<name>,...        (the report's parameters, in order)
//   Query=<SQL>                         (the data; {?Name} stands for a parameter, sent as an ODBC parameter)
// The query runs over ODBC with the logon given to SetDatabaseLogon: the server name is an ODBC
// connection string when it holds "=", else a DSN. Data given to SetDataSource is used instead.
// The selection formula ({Table.Field} = 'value' and/or ...) filters the rows.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Configuration;
using System.Data;
using System.Data.Odbc;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Text;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    /// <summary>A section of a report's layout.</summary>
    public class Section
    {
        internal Section(string name) { Name = name; }
        public string Name { get; }
    }

    /// <summary>The layout of a report.</summary>
    public class ReportDefinition
    {
        /// <summary>
        /// The same five sections are given for every report, whatever file was loaded, whereas
        /// Crystal Reports takes a report's sections from that report's own layout.
        /// </summary>
        readonly List<Section> sections = new List<Section>
        {
            new Section("ReportHeaderSection1"), new Section("PageHeaderSection1"), new Section("DetailSection1"),
            new Section("ReportFooterSection1"), new Section("PageFooterSection1")
        };

        public IList<Section> Sections { get { return sections.AsReadOnly(); } }
    }

    /// <summary>A parameter of the report and the value it was given.</summary>
    public class ParameterFieldDefinition : IParameterField
    {
        internal ParameterFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        internal object Value;
        internal bool HasValue;
    }

    /// <summary>The report's parameters, by position or by name.</summary>
    public class ParameterFieldDefinitions : IEnumerable<ParameterFieldDefinition>
    {
        readonly List<ParameterFieldDefinition> items = new List<ParameterFieldDefinition>();

        public int Count { get { return items.Count; } }
        public ParameterFieldDefinition this[int index] { get { return items[index]; } }

        public ParameterFieldDefinition this[string name]
        {
            get
            {
                ParameterFieldDefinition p = Find(name);
                if (p == null) throw new ArgumentException("The report has no parameter named '" + name + "'.");
                return p;
            }
        }

        internal ParameterFieldDefinition Find(string name)
        {
            return items.FirstOrDefault(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
        }

        internal ParameterFieldDefinition Get(string name)
        {
            ParameterFieldDefinition p = Find(name);
            if (p == null) { p = new ParameterFieldDefinition(name); items.Add(p); }
            return p;
        }

        public IEnumerator<ParameterFieldDefinition> GetEnumerator() { return items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }

    /// <summary>The data side of a report: its parameters.</summary>
    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    /// <summary>Where and how the report prints.</summary>
    public class PrintOptions
    {
        public string PrinterName { get; set; } = "";
        public PaperOrientation PaperOrientation { get; set; }
    }

    /// <summary>A report.</summary>
    public class ReportDocument : Component
    {
        string path;
        string title;
        string query;
        object dataSource;
        string user, password, server, database;

        public ReportDocument() { }

        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }

        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();
        public DataDefinition DataDefinition { get; } = new DataDefinition();
        public PrintOptions PrintOptions { get; } = new PrintOptions();
        public string RecordSelectionFormula { get; set; } = "";

        /// <summary>Loads a report file.</summary>
        public void Load(string filename)
        {
            filename = WindowsPath(filename);
            // A missing file throws FileNotFoundException in this stub, whereas Crystal Reports
            // reports a failed load with its own LoadSaveReportException.
            if (!File.Exists(filename)) throw new FileNotFoundException("Load report failed: the report file does not exist.", filename);
            path = filename;
            title = Path.GetFileNameWithoutExtension(filename);
            query = null;
            byte[] head = new byte[4];
            using (FileStream fs = File.OpenRead(filename)) fs.Read(head, 0, 4);
            if (head[0] == 0xD0 && head[1] == 0xCF && head[2] == 0x11 && head[3] == 0xE0) return;
            foreach (string raw in File.ReadAllLines(filename))
            {
                string line = raw.Trim();
                int eq = line.IndexOf('=');
                if (line.StartsWith("#") || line.StartsWith(";") || eq <= 0) continue;
                string key = line.Substring(0, eq).Trim().ToLowerInvariant();
                string value = line.Substring(eq + 1).Trim();
                if (key == "title") title = value;
                else if (key == "query") query = value;
                else if (key == "parameters")
                    foreach (string name in value.Split(',')) if (name.Trim() != "") DataDefinition.ParameterFields.Get(name.Trim());
            }
        }

        /// <summary>
        /// The file a Windows path names ("Reports\Drawer Report.Rpt"): where it does not exist as given,
        /// backslashes part folders and names match in any letter case, as on Windows.
        /// </summary>
        static string WindowsPath(string path)
        {
            if (File.Exists(path) || Path.DirectorySeparatorChar == '\\') return path;
            string[] parts = path.Replace('\\', '/').Split('/');
            string current = parts[0] == "" ? "/" : parts[0];
            for (int i = 1; i < parts.Length; i++)
            {
                if (parts[i] == "") continue;
                string next = Path.Combine(current, parts[i]);
                if (!File.Exists(next) && !Directory.Exists(next) && Directory.Exists(current))
                    next = Directory.GetFileSystemEntries(current).FirstOrDefault(e => string.Equals(Path.GetFileName(e), parts[i], StringComparison.OrdinalIgnoreCase)) ?? next;
                current = next;
            }
            return current;
        }

        /// <summary>Gives a parameter its value.</summary>
        public void SetParameterValue(string name, object val)
        {
            // A name the report does not have adds a new parameter here and takes the value,
            // whereas Crystal Reports throws when the report has no parameter of that name.
            ParameterFieldDefinition p = DataDefinition.ParameterFields.Get(name);
            p.Value = val;
            p.HasValue = true;
        }

        public void SetParameterValue(int index, object val)
        {
            ParameterFieldDefinition p = DataDefinition.ParameterFields[index];
            p.Value = val;
            p.HasValue = true;
        }

        public void SetDatabaseLogon(string user, string password)
        {
            this.user = user;
            this.password = password;
        }

        public void SetDatabaseLogon(string user, string password, string server, string database)
        {
            SetDatabaseLogon(user, password);
            this.server = server;
            this.database = database;
        }

        /// <summary>Gives the report its data: a DataSet (its first table), a DataTable, a data reader
        /// or a list of objects.</summary>
        public void SetDataSource(object dataSet) { dataSource = dataSet; }

        public void Close()
        {
            dataSource = null;
            path = null;
        }

        internal string Title
        {
            get
            {
                if (!string.IsNullOrEmpty(title)) return title;
                return string.IsNullOrEmpty(ResourceName) ? GetType().Name : Path.GetFileNameWithoutExtension(ResourceName);
            }
        }

        /// <summary>The rows of the report: its data, filtered by the selection formula.</summary>
        internal DataTable GetRows()
        {
            DataTable table = ReadData();
            if (table == null || string.IsNullOrWhiteSpace(RecordSelectionFormula)) return table;
            SelectionFormula formula = new SelectionFormula(RecordSelectionFormula, ParameterValue);
            DataTable filtered = table.Clone();
            foreach (DataRow row in table.Rows) if (formula.Matches(row)) filtered.ImportRow(row);
            return filtered;
        }

        object ParameterValue(string name)
        {
            ParameterFieldDefinition p = DataDefinition.ParameterFields.Find(name);
            if (p == null || !p.HasValue) throw new InvalidOperationException("No value was given for the parameter '" + name + "'.");
            return p.Value;
        }

        DataTable ReadData()
        {
            if (dataSource != null) return ToTable(dataSource);
            if (string.IsNullOrEmpty(query)) return null;
            if (string.IsNullOrEmpty(server)) throw new InvalidOperationException("The report needs a database logon (SetDatabaseLogon) to read its data.");
            using (OdbcConnection cn = new OdbcConnection(ConnectionString()))
            using (OdbcCommand cmd = new OdbcCommand { Connection = cn })
            {
                StringBuilder sql = new StringBuilder();
                int pos = 0;
                while (true)
                {
                    int start = query.IndexOf("{?", pos, StringComparison.Ordinal);
                    int end = start < 0 ? -1 : query.IndexOf('}', start);
                    if (end < 0) { sql.Append(query.Substring(pos)); break; }
                    sql.Append(query, pos, start - pos).Append('?');
                    cmd.Parameters.AddWithValue("p" + cmd.Parameters.Count, ParameterValue(query.Substring(start + 2, end - start - 2)) ?? DBNull.Value);
                    pos = end + 1;
                }
                cmd.CommandText = sql.ToString();
                DataTable table = new DataTable("Report");
                new OdbcDataAdapter(cmd).Fill(table);
                return table;
            }
        }

        string ConnectionString()
        {
            OdbcConnectionStringBuilder b = new OdbcConnectionStringBuilder(server.Contains("=") ? server : "DSN=" + server);
            if (!string.IsNullOrEmpty(database) && !b.ContainsKey("Database")) b["Database"] = database;
            if (!string.IsNullOrEmpty(user) && !b.ContainsKey("Uid")) b["Uid"] = user;
            if (!string.IsNullOrEmpty(password) && !b.ContainsKey("Pwd")) b["Pwd"] = password;
            return b.ConnectionString;
        }

        static DataTable ToTable(object source)
        {
            DataSet ds = source as DataSet;
            if (ds != null) return ds.Tables.Count > 0 ? ds.Tables[0] : null;
            DataTable dt = source as DataTable;
            if (dt != null) return dt;
            DataView dv = source as DataView;
            if (dv != null) return dv.ToTable();
            IDataReader reader = source as IDataReader;
            DataTable table = new DataTable("Report");
            if (reader != null) { table.Load(reader); return table; }
            IEnumerable list = source as IEnumerable;
            if (list == null) throw new ArgumentException("The data source of a report must be a DataSet, DataTable, DataView, data reader or list.");
            PropertyDescriptorCollection props = null;
            foreach (object item in list)
            {
                if (props == null)
                {
                    props = TypeDescriptor.GetProperties(item);
                    foreach (PropertyDescriptor p in props) table.Columns.Add(p.Name, typeof(object));
                }
                DataRow row = table.NewRow();
                foreach (PropertyDescriptor p in props) row[p.Name] = p.GetValue(item) ?? DBNull.Value;
                table.Rows.Add(row);
            }
            return table;
        }

        /// <summary>The plain rendering, one string per line.</summary>
        internal List<string> Render(out DataTable rows)
        {
            rows = GetRows();
            List<string> lines = new List<string> { Title, new string('=', Math.Max(Title.Length, 1)), "Printed: " + DateTime.Now.ToString("g") };
            if (DataDefinition.ParameterFields.Count > 0)
            {
                lines.Add("");
                foreach (ParameterFieldDefinition p in DataDefinition.ParameterFields)
                    lines.Add(p.Name + ": " + (p.HasValue ? Convert.ToString(p.Value) : "(no value)"));
            }
            if (!string.IsNullOrWhiteSpace(RecordSelectionFormula)) lines.Add("Selection: " + RecordSelectionFormula);
            lines.Add("");
            if (rows == null) { lines.Add("(The report has no data.)"); return lines; }
            int n = rows.Columns.Count;
            int[] width = new int[n];
            for (int c = 0; c < n; c++)
            {
                width[c] = rows.Columns[c].ColumnName.Length;
                foreach (DataRow r in rows.Rows) width[c] = Math.Max(width[c], Cell(r[c]).Length);
                width[c] = Math.Min(width[c], 40);
            }
            lines.Add(string.Join("  ", rows.Columns.Cast<DataColumn>().Select((col, c) => Fit(col.ColumnName, width[c]))));
            lines.Add(string.Join("  ", width.Select(w => new string('-', w))));
            foreach (DataRow r in rows.Rows) lines.Add(string.Join("  ", Enumerable.Range(0, n).Select(c => Fit(Cell(r[c]), width[c]))).TrimEnd());
            lines.Add("");
            lines.Add(rows.Rows.Count + (rows.Rows.Count == 1 ? " record" : " records"));
            return lines;
        }

        internal static string Cell(object value)
        {
            if (value == null || value is DBNull) return "";
            if (value is DateTime) return ((DateTime)value).TimeOfDay == TimeSpan.Zero ? ((DateTime)value).ToShortDateString() : value.ToString();
            return Convert.ToString(value).Replace("\r", " ").Replace("\n", " ");
        }

        static string Fit(string text, int width)
        {
            return text.Length > width ? text.Substring(0, width) : text.PadRight(width);
        }

        /// <summary>Writes the report to a file in the given format.</summary>
        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            DataTable rows;
            List<string> lines = Render(out rows);
            string dir = Path.GetDirectoryName(Path.GetFullPath(fileName));
            if (!Directory.Exists(dir)) Directory.CreateDirectory(dir);
            switch (formatType)
            {
                case ExportFormatType.PortableDocFormat:
                    File.WriteAllBytes(fileName, PdfWriter.Write(Title, lines, PrintOptions.PaperOrientation == PaperOrientation.Landscape));
                    break;
                case ExportFormatType.CharacterSeparatedValues:
                    File.WriteAllText(fileName, Separated(rows, ","), Encoding.UTF8);
                    break;
                case ExportFormatType.TabSeperatedText:
                    File.WriteAllText(fileName, Separated(rows, "\t"), Encoding.UTF8);
                    break;
                case ExportFormatType.HTML40:
                    File.WriteAllText(fileName, Html(lines), Encoding.UTF8);
                    break;
                case ExportFormatType.RichText:
                    File.WriteAllText(fileName, Rtf(lines), Encoding.ASCII);
                    break;
                // Formats with no case above, such as Excel or Word, get the plain text lines in
                // this stub, whereas Crystal Reports writes a file in the format asked for.
                default:
                    File.WriteAllLines(fileName, lines, Encoding.UTF8);
                    break;
            }
        }

        static string Separated(DataTable rows, string sep)
        {
            StringBuilder sb = new StringBuilder();
            if (rows == null) return "";
            Func<string, string> q = s => sep == "," && (s.Contains(",") || s.Contains("\"")) ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;
            sb.AppendLine(string.Join(sep, rows.Columns.Cast<DataColumn>().Select(c => q(c.ColumnName))));
            foreach (DataRow r in rows.Rows) sb.AppendLine(string.Join(sep, r.ItemArray.Select(v => q(Cell(v)))));
            return sb.ToString();
        }

        static string Html(List<string> lines)
        {
            string body = System.Net.WebUtility.HtmlEncode(string.Join("\n", lines));
            return "<html><head><meta charset=\"utf-8\"><title>" + System.Net.WebUtility.HtmlEncode(lines[0]) + "</title></head><body><pre>" + body + "</pre></body></html>";
        }

        static string Rtf(List<string> lines)
        {
            StringBuilder sb = new StringBuilder(@"{\rtf1\ansi{\fonttbl{\f0\fmodern Courier New;}}\f0\fs18 ");
            foreach (string line in lines)
            {
                foreach (char c in line)
                {
                    if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                    else if (c > 127) sb.Append(@"\u").Append((int)c).Append('?');
                    else sb.Append(c);
                }
                sb.Append(@"\par ");
            }
            return sb.Append('}').ToString();
        }

        /// <summary>Prints the report. Where the printer does not exist, the report is written as a
        /// PDF file to the folder that the ReportOutputFolder setting names (else My Documents).</summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            DataTable rows;
            List<string> lines = Render(out rows);
            bool landscape = PrintOptions.PaperOrientation == PaperOrientation.Landscape;
            PrinterSettings settings = new PrinterSettings();
            bool noPrinter = PrinterSettings.InstalledPrinters.Count == 0;
            if (!noPrinter && !string.IsNullOrEmpty(PrintOptions.PrinterName)) settings.PrinterName = PrintOptions.PrinterName;
            if (noPrinter || !settings.IsValid)
            {
                string folder = ConfigurationManager.AppSettings["ReportOutputFolder"];
                if (string.IsNullOrEmpty(folder)) folder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments);
                Directory.CreateDirectory(folder);
                string name = string.Concat(Title.Split(Path.GetInvalidFileNameChars())) + " " + DateTime.Now.ToString("yyyyMMdd-HHmmss") + ".pdf";
                File.WriteAllBytes(Path.Combine(folder, name), PdfWriter.Write(Title, lines, landscape));
                return;
            }
            settings.Copies = (short)Math.Max(nCopies, 1);
            settings.Collate = collated;
            using (PrintDocument doc = CreatePrintDocument(lines, landscape, startPageN, endPageN))
            {
                doc.PrinterSettings = settings;
                doc.DefaultPageSettings.Landscape = landscape;
                doc.Print();
            }
        }

        internal PrintDocument CreatePrintDocument(List<string> lines, bool landscape, int startPage, int endPage)
        {
            PrintDocument doc = new PrintDocument { DocumentName = Title };
            doc.DefaultPageSettings.Landscape = landscape;
            Font font = new Font(FontFamily.GenericMonospace, 9f);
            // The widest line but the selection, which grows with each record picked (a deposit slip's checks) and may run off.
            string widest = lines.Where(l => !l.StartsWith("Selection: ")).OrderByDescending(l => l.Length).FirstOrDefault() ?? "";
            int next = 0, page = 0;
            doc.BeginPrint += (s, e) => { next = 0; page = 0; };
            doc.PrintPage += (s, e) =>
            {
                // Mono's printer draws a unit as a point, not as the hundredth of an inch that the page's bounds are in.
                if (Type.GetType("Mono.Runtime") != null) e.Graphics.Transform = new Matrix(0.72f, 0, 0, 0.72f, 0, 0);
                // The report's widest line fits between the margins: the font shrinks (in the steps its glyphs take) as it must.
                float wide;
                while ((wide = e.Graphics.MeasureString(widest, font).Width) > e.MarginBounds.Width)
                { font.Dispose(); font = new Font(FontFamily.GenericMonospace, font.Size * e.MarginBounds.Width / wide); }
                float height = font.GetHeight(e.Graphics);
                int perPage = Math.Max((int)(e.MarginBounds.Height / height), 1);
                while (true)
                {
                    page++;
                    bool wanted = (startPage <= 0 || page >= startPage) && (endPage <= 0 || page <= endPage);
                    if (wanted || next + perPage >= lines.Count) break;
                    next += perPage;
                }
                float y = e.MarginBounds.Top;
                for (int i = 0; i < perPage && next < lines.Count; i++, next++, y += height)
                    e.Graphics.DrawString(lines[next], font, Brushes.Black, e.MarginBounds.Left, y);
                e.HasMorePages = next < lines.Count && (endPage <= 0 || page < endPage);
            };
            doc.Disposed += (s, e) => font.Dispose();
            return doc;
        }
    }

    /// <summary>A report class generated for one report file.</summary>
    public class ReportClass : ReportDocument { }
}
