// Stand-in for SAP Crystal Reports for Visual Studio: writes the plain rendering of a report as a
// PDF file (text lines in Courier, Letter paper, as many pages as the lines need).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal static class PdfWriter
    {
        /// <summary>
        /// Unlike the PDF export of Crystal Reports, which keeps a report's own fonts, layout and
        /// graphics, this output holds only monospaced text lines with no images or formatting, and
        /// any character outside the single-byte encoding chosen below is replaced when it is
        /// written.
        /// </summary>
        internal static byte[] Write(string title, List<string> lines, bool landscape)
        {
            int width = landscape ? 792 : 612, height = landscape ? 612 : 792;
            const int size = 9, leading = 11, margin = 36;
            int perPage = (height - 2 * margin) / leading;
            List<string> pages = new List<string>();
            for (int start = 0; start < Math.Max(lines.Count, 1); start += perPage)
            {
                StringBuilder content = new StringBuilder();
                content.AppendFormat(CultureInfo.InvariantCulture, "BT /F1 {0} Tf {1} TL {2} {3} Td\n", size, leading, margin, height - margin - size);
                for (int i = start; i < Math.Min(start + perPage, lines.Count); i++)
                    content.Append('(').Append(Escape(lines[i])).Append(") Tj T*\n");
                content.Append("ET\n");
                pages.Add(content.ToString());
            }

            Encoding ansi;
            try { ansi = Encoding.GetEncoding(1252); } catch (NotSupportedException) { ansi = Encoding.GetEncoding(28591); }
            MemoryStream ms = new MemoryStream();
            List<long> offsets = new List<long>();
            Action<string> write = s => { byte[] b = ansi.GetBytes(s); ms.Write(b, 0, b.Length); };
            Action<int, string> obj = (n, body) => { offsets.Add(ms.Position); write(n + " 0 obj\n" + body + "\nendobj\n"); };

            write("%PDF-1.4\n");
            int firstPage = 4;
            StringBuilder kids = new StringBuilder();
            for (int p = 0; p < pages.Count; p++) kids.Append(firstPage + 2 * p).Append(" 0 R ");
            obj(1, "<< /Type /Catalog /Pages 2 0 R >>");
            obj(2, "<< /Type /Pages /Kids [" + kids + "] /Count " + pages.Count + " >>");
            obj(3, "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>");
            for (int p = 0; p < pages.Count; p++)
            {
                int n = firstPage + 2 * p;
                obj(n, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " + width + " " + height + "] /Resources << /Font << /F1 3 0 R >> >> /Contents " + (n + 1) + " 0 R >>");
                obj(n + 1, "<< /Length " + ansi.GetByteCount(pages[p]) + " >>\nstream\n" + pages[p] + "endstream");
            }
            int infoNumber = firstPage + 2 * pages.Count;
            obj(infoNumber, "<< /Title (" + Escape(title) + ") /Producer (Report stand-in) >>");
            long xref = ms.Position;
            StringBuilder x = new StringBuilder("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
            foreach (long o in offsets) x.Append(o.ToString("D10", CultureInfo.InvariantCulture)).Append(" 00000 n \n");
            x.Append("trailer\n<< /Size " + (offsets.Count + 1) + " /Root 1 0 R /Info " + infoNumber + " 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            write(x.ToString());
            return ms.ToArray();
        }

        static string Escape(string s)
        {
            StringBuilder sb = new StringBuilder();
            foreach (char c in s ?? "")
            {
                if (c == '(' || c == ')' || c == '\\') sb.Append('\\');
                sb.Append(c < ' ' ? ' ' : c);
            }
            return sb.ToString();
        }
    }
}
