// Stand-in for SAP Crystal Reports for Visual Studio: CrystalDecisions.Shared and
// CrystalDecisions.ReportSource (parameter field, export format, paper orientation, request
// context and the cached-report interface that the program's typed report classes implement).
using System;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Shared
{
    /// <summary>A parameter of a report.</summary>
    public interface IParameterField
    {
        string Name { get; }
    }

    /// <summary>The request a cached report is made for.</summary>
    public class RequestContext { }

    /// <summary>How a report is exported; ExportToDisk takes the format directly.</summary>
    public class ExportOptions
    {
        public ExportFormatType ExportFormatType { get; set; }
    }

    /// <summary>The file formats a report is exported to. PDF, CSV, HTML and RTF files are written
    /// as such; Word, Excel and Text get the plain text rendering.</summary>
    public enum ExportFormatType
    {
        NoFormat, RichText, WordForWindows, Excel, PortableDocFormat, HTML40, ExcelRecord, Text, CharacterSeparatedValues, TabSeperatedText
    }

    public enum PaperOrientation { DefaultPaperOrientation, Portrait, Landscape }
}

namespace CrystalDecisions.ReportSource
{
    using CrystalDecisions.Shared;

    /// <summary>A component that hands out report documents.</summary>
    public interface ICachedReport
    {
        bool IsCacheable { get; set; }
        bool ShareDBLogonInfo { get; set; }
        TimeSpan CacheTimeOut { get; set; }
        ReportDocument CreateReport();
        string GetCustomizedCacheKey(RequestContext request);
    }

    public static class CachedReportConstants
    {
        public static readonly TimeSpan DEFAULT_TIMEOUT = TimeSpan.FromHours(48);
    }
}
