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

    /// <summary>The mail destination of an export; the code only creates it.</summary>
    public class MicrosoftMailDestinationOptions { }
}
