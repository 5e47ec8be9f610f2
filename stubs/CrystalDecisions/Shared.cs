// Stand-in for CrystalDecisions.Shared: the enums and collections the report code names.
using System.Collections.Generic;
using CrystalDecisions.ReportAppServer.DataDefModel;

namespace CrystalDecisions.Shared
{
    public enum SortDirection { DescendingOrder = 0, AscendingOrder = 1 }

    public enum ReportObjectKind { TextObject = 2, SubreportObject = 5 }

    public enum ExportFormatType { WordForWindows = 3, Excel = 4, PortableDocFormat = 5 }

    /// <summary>A report's parameters, in the order its file lists them.</summary>
    public class ParameterFields : List<ParameterFieldClass> { }

    public enum ExportDestinationType { NoDestination = 0, MicrosoftMail = 2 }

    /// <summary>Where and in which format ReportDocument.Export writes the report.</summary>
    public class ExportOptions
    {
        public ExportDestinationType ExportDestinationType { get; set; }
        public ExportFormatType ExportFormatType { get; set; }
        public object DestinationOptions { get; set; }
    }

    /// <summary>The mail destination of an export: addressees (';' between them), subject and message.</summary>
    public class MicrosoftMailDestinationOptions
    {
        public string MailToList { get; set; }
        public string MailCCList { get; set; }
        public string MailSubject { get; set; }
        public string MailMessage { get; set; }
    }
}
