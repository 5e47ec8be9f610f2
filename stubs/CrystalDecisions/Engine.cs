// Stand-in for CrystalDecisions.CrystalReports.Engine: a report is a placeholder file in this stand-in's own plain form.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using CrystalDecisions.ReportAppServer.ClientDoc;
using CrystalDecisions.ReportAppServer.DataDefModel;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    /// <summary>
    /// A report. Its file has one item a line, "Key=value" with parts split by '|' (';' starts a comment):
    /// Table=Name|Field|Field…, SortField={Table.Field}|Ascending or Descending, Parameter=Name|Description,
    /// RecordSelectionFormula=formula, Text=Name|Text|Font|Color|GroupNamePath (the last three optional),
    /// and a line "[Subreport Name]" after which the lines describe that subreport.
    /// </summary>
    public class ReportDocument : Component
    {
        internal readonly Tables TableList = new Tables();
        internal readonly ReportObjects Objects = new ReportObjects();
        internal readonly Subreports SubreportList = new Subreports();
        internal string Name;
        bool isSubreport;

        public string FileName { get; private set; }
        public Database Database => new Database(TableList);
        public DataDefinition DataDefinition { get; } = new DataDefinition();
        public ParameterFields ParameterFields => DataDefinition.ParameterFields;
        public PrintOptions PrintOptions { get; } = new PrintOptions();
        public ReportDefinition ReportDefinition => new ReportDefinition(Objects);
        public Subreports Subreports => SubreportList;
        public ISCDReportClientDocument ReportClientDocument => new ISCDReportClientDocument(this);

        internal static string Local(string path) => Path.DirectorySeparatorChar == '/' ? path.Replace('\\', '/') : path;

        public void Load(string fileName)
        {
            if (!File.Exists(Local(fileName)))
                throw new LoadSaveReportException("Load report failed: " + fileName, new FileNotFoundException(null, fileName));
            Close();
            FileName = fileName;
            Name = Path.GetFileName(Local(fileName));
            var doc = this;
            foreach (var raw in File.ReadAllLines(Local(fileName)))
            {
                var line = raw.Trim();
                if (line.StartsWith("[Subreport ") && line.EndsWith("]"))
                {
                    doc = new ReportDocument { Name = line.Substring(11, line.Length - 12).Trim(), FileName = fileName, isSubreport = true };
                    SubreportList[doc.Name] = doc;
                    Objects.Add(new SubreportObject(doc.Name));
                }
                else if (line.Length > 0 && !line.StartsWith(";"))
                {
                    int eq = line.IndexOf('=');
                    if (eq < 0 || !doc.Read(line.Substring(0, eq).Trim().ToLowerInvariant(), line.Substring(eq + 1).Trim()))
                        throw new LoadSaveReportException("Load report failed: " + fileName + ": " + line, null);
                }
            }
        }

        bool Read(string key, string value)
        {
            var v = value.Split('|').Select(s => s.Trim()).ToArray();
            string Part(int i) => i < v.Length && v[i].Length > 0 ? v[i] : null;
            switch (key)
            {
                case "table":
                    TableList.Add(new Table(v[0], v.Skip(1)));
                    return true;
                case "sortfield":
                    bool down = (Part(1) ?? "").StartsWith("desc", StringComparison.OrdinalIgnoreCase);
                    DataDefinition.SortFields.Add(new SortField(v[0], down ? SortDirection.DescendingOrder : SortDirection.AscendingOrder));
                    return true;
                case "parameter":
                    ParameterFields.Add(new ParameterFieldClass { Name = v[0], Description = Part(1) ?? "" });
                    return true;
                case "recordselectionformula":
                    DataDefinition.RecordSelectionFormula = value;
                    return true;
                case "text":
                    var font = Part(2) == null ? null : (Font)TypeDescriptor.GetConverter(typeof(Font)).ConvertFromInvariantString(v[2]);
                    var color = Part(3) == null ? Color.Black : ColorTranslator.FromHtml(v[3]);
                    Objects.Add(new TextObject(v[0], Part(1) ?? "", font, color, Part(4)));
                    return true;
            }
            return false;
        }

        void Write(TextWriter w)
        {
            foreach (var t in TableList)
                w.WriteLine("Table=" + string.Join("|", new[] { t.Name }.Concat(t.DataFields)));
            foreach (var s in DataDefinition.SortFields)
                w.WriteLine("SortField=" + s.Field.FormulaName + "|" + (s.SortDirection == SortDirection.DescendingOrder ? "Descending" : "Ascending"));
            foreach (var p in ParameterFields)
                w.WriteLine("Parameter=" + p.Name + "|" + p.Description);
            if (!string.IsNullOrEmpty(DataDefinition.RecordSelectionFormula))
                w.WriteLine("RecordSelectionFormula=" + DataDefinition.RecordSelectionFormula);
            foreach (var t in Objects.OfType<TextObject>())
                w.WriteLine("Text=" + string.Join("|", t.Name, t.Text, (t.Font.OriginalFontName ?? t.Font.Name) + ", " + t.Font.SizeInPoints.ToString(CultureInfo.InvariantCulture)
                    + "pt" + (t.Font.Style == FontStyle.Regular ? "" : ", style=" + t.Font.Style), ColorTranslator.ToHtml(t.Color), t.Group));
            foreach (var s in Objects.OfType<SubreportObject>())
            {
                w.WriteLine("[Subreport " + s.SubreportName + "]");
                SubreportList[s.SubreportName].Write(w);
            }
        }

        /// <summary>What the code handed the report: the viewer shows these lines above the report's objects.</summary>
        internal IEnumerable<string> Content()
        {
            yield return isSubreport ? "Subreport: " + Name : "Report: " + FileName;
            yield return "Tables: " + string.Join(", ", TableList.Select(t => t.Name));
            yield return "Record selection formula: " + (string.IsNullOrEmpty(DataDefinition.RecordSelectionFormula) ? "(none)" : DataDefinition.RecordSelectionFormula);
            if (!string.IsNullOrEmpty(DataDefinition.GroupSelectionFormula))
                yield return "Group selection formula: " + DataDefinition.GroupSelectionFormula;
            yield return "Parameters:" + (ParameterFields.Count == 0 ? " (none)" : "");
            foreach (var p in ParameterFields)
                yield return "    " + p.Name + " = " + (p.CurrentValue == null ? "(no value)" : p.CurrentValue is Array a ? string.Join(", ", a.Cast<object>()) : p.CurrentValue);
            yield return "Sort fields:" + (DataDefinition.SortFields.Count == 0 ? " (none)" : "");
            foreach (var s in DataDefinition.SortFields)
                yield return "    " + s.Field.FormulaName + (s.SortDirection == SortDirection.DescendingOrder ? " descending" : " ascending");
        }

        /// <summary>The same lines, then the objects' texts and each subreport's lines: what export writes and print prints.</summary>
        IEnumerable<string> AllContent() => Content().Concat(new[] { "" }).Concat(Objects.SelectMany(o => o is TextObject t
            ? new[] { t.Text } : new[] { "[Subreport " + o.Name + "]" }.Concat(SubreportList[o.Name].AllContent().Select(l => "    " + l))));

        /// <summary>Gives a parameter its value for this run; an unknown name fails as the engine does.</summary>
        public void SetParameterValue(string name, object val)
        {
            var p = ParameterFields.FirstOrDefault(f => string.Equals(f.Name, name.Trim('{', '}', '?'), StringComparison.OrdinalIgnoreCase));
            if (p == null)
                throw new ArgumentException("Invalid parameter field name: " + name);
            p.CurrentValue = val;
        }

        /// <summary>Writes the report's content as plain text to the file named, whatever the format.</summary>
        public void ExportToDisk(ExportFormatType formatType, string fileName) => File.WriteAllLines(Local(fileName), AllContent());

        /// <summary>Prints the report's content on PrintOptions' printer (the default one when empty); all pages.</summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            var lines = AllContent().ToList();
            int next = 0;
            using (var pd = new PrintDocument())
            using (var font = new Font("Arial", 10))
            {
                PrintOptions.CopyTo(pd.PrinterSettings, pd.DefaultPageSettings);
                pd.PrinterSettings.Copies = (short)Math.Max(1, nCopies);
                pd.PrinterSettings.Collate = collated;
                pd.DocumentName = Name;
                pd.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top, h = font.GetHeight(e.Graphics);
                    for (; next < lines.Count && y + h <= e.MarginBounds.Bottom; y += h)
                        e.Graphics.DrawString(lines[next++], font, Brushes.Black, e.MarginBounds.Left, y);
                    e.HasMorePages = next < lines.Count;
                };
                pd.Print();
            }
        }

        /// <summary>Writes the report in its placeholder form; like the engine, it adds ".rpt" to a name without it.</summary>
        public void SaveAs(string fileName)
        {
            if (!Path.GetExtension(fileName).Equals(".rpt", StringComparison.OrdinalIgnoreCase))
                fileName += ".rpt";
            using (var w = new StreamWriter(Local(fileName)))
                Write(w);
        }

        public void Close()
        {
            TableList.Clear();
            Objects.Clear();
            SubreportList.Clear();
            DataDefinition.SortFields.Clear();
            ParameterFields.Clear();
            DataDefinition.RecordSelectionFormula = "";
            DataDefinition.GroupSelectionFormula = "";
            FileName = null;
        }
    }

    public class LoadSaveReportException : Exception
    {
        internal LoadSaveReportException(string message, Exception inner) : base(message, inner) { }
    }

    public class DataDefinition
    {
        public string RecordSelectionFormula { get; set; } = "";
        public string GroupSelectionFormula { get; set; } = "";
        public SortFields SortFields { get; } = new SortFields();
        public ParameterFields ParameterFields { get; } = new ParameterFields();
    }

    public class SortFields : List<SortField> { }

    public class SortField
    {
        internal SortField(string formulaName, SortDirection direction)
        {
            Field = new FieldDefinition(formulaName);
            SortDirection = direction;
        }

        public FieldDefinition Field { get; }
        public SortDirection SortDirection { get; set; }
    }

    public class FieldDefinition
    {
        internal FieldDefinition(string formulaName) => FormulaName = formulaName;

        /// <summary>The field as a formula names it, "{Table.Field}".</summary>
        public string FormulaName { get; }
    }

    public class PrintOptions
    {
        bool landscape;
        Margins margins = new Margins(50, 50, 50, 50);

        /// <summary>The printer the report prints on; empty, or a printer not installed here, means the default printer.</summary>
        public string PrinterName { get; set; } = "";

        public void CopyTo(PrinterSettings printer, PageSettings page)
        {
            if (PrinterSettings.InstalledPrinters.Cast<string>().Contains(PrinterName))
                printer.PrinterName = PrinterName;
            page.PrinterSettings = printer;
            page.Landscape = landscape;
            page.Margins = (Margins)margins.Clone();
        }

        public void CopyFrom(PrinterSettings printer, PageSettings page)
        {
            PrinterName = printer.PrinterName ?? "";
            landscape = page.Landscape;
            margins = (Margins)page.Margins.Clone();
        }
    }

    public class ReportDefinition
    {
        internal ReportDefinition(ReportObjects objects) => ReportObjects = objects;

        public ReportObjects ReportObjects { get; }
    }

    public class ReportObjects : List<ReportObject> { }

    public class Subreports : Dictionary<string, ReportDocument>
    {
        internal Subreports() : base(StringComparer.OrdinalIgnoreCase) { }
    }

    public class ReportObject
    {
        internal ReportObject(string name, ReportObjectKind kind)
        {
            Name = name;
            Kind = kind;
        }

        public string Name { get; }
        public ReportObjectKind Kind { get; }
    }

    public class TextObject : ReportObject
    {
        internal TextObject(string name, string text, Font font, Color color, string group) : base(name, ReportObjectKind.TextObject)
        {
            Text = text;
            Font = font ?? new Font("Arial", 10);
            Color = color;
            Group = group;
        }

        internal string Text { get; }
        internal string Group { get; }
        public Font Font { get; private set; }
        public Color Color { get; set; }

        public void ApplyFont(Font font) => Font = font;
    }

    public class SubreportObject : ReportObject
    {
        internal SubreportObject(string name) : base(name, ReportObjectKind.SubreportObject) { }

        public string SubreportName => Name;
    }
}
