// Stand-in for Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter: writes a grid's visible rows
// and columns as an XML spreadsheet (SpreadsheetML 2003), which spreadsheet programs open.
using System;
using System.ComponentModel;
using System.Linq;
using System.Xml;

namespace Infragistics.Win.UltraWinGrid.ExcelExport
{
    public class UltraGridExcelExporter : Component
    {
        public void Export(UltraGrid grid, string fileName)
        {
            const string ss = "urn:schemas-microsoft-com:office:spreadsheet";
            using (var w = XmlWriter.Create(fileName, new XmlWriterSettings { Indent = true }))
            {
                w.WriteProcessingInstruction("mso-application", "progid=\"Excel.Sheet\"");
                w.WriteStartElement("Workbook", ss);
                w.WriteAttributeString("xmlns", "ss", null, ss);
                w.WriteStartElement("Worksheet", ss);
                w.WriteAttributeString("Name", ss, "Sheet1");
                w.WriteStartElement("Table", ss);
                // Only band 0's rows and visible columns are written; the library's exporter also
                // writes the rows of child bands beneath their parent rows.
                var band = grid.DisplayLayout.Bands.Count > 0 ? grid.DisplayLayout.Bands[0] : null;
                var cols = band == null ? new System.Collections.Generic.List<UltraGridColumn>() : band.VisibleColumns;
                WriteRow(w, ss, cols.Select(c => c.Header.Caption));
                foreach (var row in grid.Rows.Where(r => !r.IsFilteredOut))
                    WriteRow(w, ss, cols.Select(c => c.ValueList == null && IsNumber(row.Cells[c].Value) ? row.Cells[c].Value : row.Cells[c].Text));
                w.WriteEndDocument();
            }
        }

        private static bool IsNumber(object v) => v is int || v is long || v is short || v is decimal || v is double || v is float || v is byte;

        private static void WriteRow(XmlWriter w, string ss, System.Collections.Generic.IEnumerable<object> values)
        {
            w.WriteStartElement("Row", ss);
            foreach (var v in values)
            {
                w.WriteStartElement("Cell", ss);
                w.WriteStartElement("Data", ss);
                w.WriteAttributeString("Type", ss, IsNumber(v) ? "Number" : "String");
                w.WriteString(IsNumber(v) ? Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture) : Convert.ToString(v));
                w.WriteEndElement();
                w.WriteEndElement();
            }
            w.WriteEndElement();
        }
    }
}
