// Stand-in for the shared Crystal Reports types (CrystalDecisions.Shared, .ReportSource and
// .ReportAppServer.DataDefModel) that the report stand-in and its callers name.
using System;

namespace CrystalDecisions.Shared
{
    /// <summary>
    /// Only three of the library's export formats are declared here; the library's enum has more,
    /// such as Excel and WordForWindows.
    /// </summary>
    public enum ExportFormatType { NoFormat = 0, CrystalReport = 1, PortableDocFormat = 5 }

    public enum ExportDestinationType { NoDestination = 0, DiskFile = 1 }

    public enum ReportObjectKind { FieldObject = 1, TextObject = 2 }

    public interface IParameterField
    {
        string Name { get; }
        object Value { get; set; }
    }

    public class DiskFileDestinationOptions
    {
        public string DiskFileName { get; set; }
    }

    public class ExportOptions
    {
        public ExportFormatType ExportFormatType { get; set; }
        public ExportDestinationType ExportDestinationType { get; set; }
        public object DestinationOptions { get; set; }
    }

    public class RequestContext { }
}

namespace CrystalDecisions.ReportSource
{
    public interface ICachedReport
    {
        CrystalReports.Engine.ReportDocument CreateReport();
        bool IsCacheable { get; set; }
        bool ShareDBLogonInfo { get; set; }
        TimeSpan CacheTimeOut { get; set; }
        string GetCustomizedCacheKey(Shared.RequestContext request);
    }

    public static class CachedReportConstants
    {
        public static readonly TimeSpan DEFAULT_TIMEOUT = TimeSpan.FromHours(48);
    }
}

namespace CrystalDecisions.ReportAppServer.DataDefModel
{
    /// <summary>Locale ids (Windows LCIDs); the report formats dates and numbers with LocaleID.</summary>
    public enum CeLocale { ceLocaleUserDefault = 0, ceLocaleEnglish = 1033, ceLocaleJapanese = 1041, ceLocaleIndonesian = 1057 }

    public class ReportClientDocument
    {
        public CeLocale PreferredViewingLocaleID { get; set; }
        public CeLocale LocaleID { get; set; }
        public CeLocale ProductLocaleID { get; set; }
    }
}
