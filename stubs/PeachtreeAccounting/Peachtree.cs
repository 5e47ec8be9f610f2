// Stand-in for the accounting program's automation objects: a company is a folder of plain CSV lists under the data path.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;

namespace PeachtreeAccounting
{
    public enum PeachwIEObj
    {
        peachwIEObjVendorList = 0,
        peachwIEObjCustomerList = 4,
        peachwIEObjChartOfAccounts = 14,
        peachwIEObjInventoryItemsList = 17,
        peachwIEObjJobList = 22,
        peachwIEObjEmployeeList = 25,
    }

    /// <summary>What an export does with a file already there: replace it; unset, the export fails.</summary>
    public enum peachwExpFileExistsOpt { peachwExpFileExists_Replace = 1 }

    public enum PeachwIEFileType { peachwIE_CSV = 0 }

    public enum PeachwIEFilterOperation { peachwIEOpEqualTo = 0 }

    /// <summary>
    /// The program's application object, made by CreateObject("PeachwServer.Application"). Its data path is the setting
    /// PEACHTREE_DATAPATH (an environment variable), else the Peachtree/Company folder in the user's local application data.
    /// </summary>
    [ComVisible(true), ProgId("PeachwServer.Application")]
    public class PeachwApplication
    {
        string open;

        public string DataPath =>
            Environment.GetEnvironmentVariable("PEACHTREE_DATAPATH") is string set && set != ""
                ? Lists.Local(set)
                : Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Peachtree", "Company");

        /// <summary>The open company's folder, ending in a separator; empty when none is open.</summary>
        public string CompanyPath => open == null ? "" : open + Path.DirectorySeparatorChar;

        public bool CompanyIsOpen => open != null;

        /// <summary>The companies in the folder's subfolders (a company folder holds at least one of the lists).</summary>
        public CompanyInfoList GetCompanyInfoList(string path)
        {
            var list = new CompanyInfoList();
            var folder = Lists.Local(path ?? "");
            if (Directory.Exists(folder))
                list.AddRange(Directory.GetDirectories(folder).Where(Lists.IsCompany).OrderBy(d => d, StringComparer.OrdinalIgnoreCase)
                    .Select(d => new CompanyInfo(Path.GetFileName(d), d)));
            return list;
        }

        /// <summary>Opens the company in that folder; the one open before is closed, and a folder that is no company fails.</summary>
        public void OpenCompany(string path)
        {
            open = null;
            var folder = Path.GetFullPath(Lists.Local(path)).TrimEnd(Path.DirectorySeparatorChar);
            if (!Lists.IsCompany(folder))
                throw new DirectoryNotFoundException("No company in " + path);
            open = folder;
        }

        public Export CreateExporter(PeachwIEObj list) => new Exporter(this, list);

        internal string OpenFolder => open ?? throw new InvalidOperationException("No company is open.");
    }

    public class CompanyInfoList : List<CompanyInfo> { }

    public class CompanyInfo
    {
        internal CompanyInfo(string name, string path)
        {
            Name = name;
            Path = path;
        }

        public string Name { get; }
        public string Path { get; }
    }

    public interface _Export
    {
        void ClearExportFieldList();
        void AddToExportFieldList(int field);
        void SetFileExistsOption(peachwExpFileExistsOpt option);
        void SetFilename(string fileName);
        void SetFileType(PeachwIEFileType fileType);
        void SetIncludeHeadersFlag(int flag);
        void SetFilterValue(int field, PeachwIEFilterOperation operation, string from, string to);
        void Export();
    }

    /// <summary>An exporter of one list of the open company.</summary>
    public interface Export : _Export { }

    /// <summary>Writes the list's rows that pass the filters, with the fields in the order added, as CSV (text quoted, numbers bare).</summary>
    sealed class Exporter : Export
    {
        readonly PeachwApplication app;
        readonly PeachwIEObj list;
        readonly List<int> fields = new List<int>();
        readonly Dictionary<int, string> filters = new Dictionary<int, string>();
        string fileName;
        bool replace, headers;
        PeachwIEFileType fileType;

        internal Exporter(PeachwApplication app, PeachwIEObj list)
        {
            this.app = app;
            this.list = list;
        }

        public void ClearExportFieldList() => fields.Clear();
        public void AddToExportFieldList(int field) => fields.Add(field);
        public void SetFileExistsOption(peachwExpFileExistsOpt option) => replace = option == peachwExpFileExistsOpt.peachwExpFileExists_Replace;
        public void SetFilename(string name) => fileName = Lists.Local(name);
        public void SetFileType(PeachwIEFileType type) => fileType = type;
        public void SetIncludeHeadersFlag(int flag) => headers = flag != 0;
        public void SetFilterValue(int field, PeachwIEFilterOperation operation, string from, string to) => filters[field] = from;

        public void Export()
        {
            if (fileType != PeachwIEFileType.peachwIE_CSV)
                throw new NotSupportedException("Only CSV exports are made.");
            if (File.Exists(fileName) && !replace)
                throw new IOException("The export file exists: " + fileName);
            var names = fields.Select(f => Lists.FieldName(list, f)).ToList();
            var rows = Lists.Read(app.OpenFolder, list);
            var output = new List<string>();
            if (headers)
                output.Add(string.Join(",", names.Select(Lists.Quote)));
            foreach (var row in rows.Where(r => filters.All(f => string.Equals(Lists.Value(r, Lists.FieldName(list, f.Key)), f.Value, StringComparison.OrdinalIgnoreCase))))
                output.Add(string.Join(",", names.Select(n => Lists.Numeric.Contains(n) ? Lists.Value(row, n) : Lists.Quote(Lists.Value(row, n)))));
            File.WriteAllLines(fileName, output);
        }
    }

    /// <summary>The company's lists: a CSV file per list, a header row naming its columns, and the field numbers of those columns.</summary>
    static class Lists
    {
        static readonly Dictionary<PeachwIEObj, (string file, Dictionary<int, string> fields)> Known = new Dictionary<PeachwIEObj, (string, Dictionary<int, string>)>
        {
            [PeachwIEObj.peachwIEObjVendorList] = ("vendors.csv", new Dictionary<int, string> { [0] = "Vendor ID", [1] = "Vendor Name" }),
            [PeachwIEObj.peachwIEObjCustomerList] = ("customers.csv", new Dictionary<int, string> { [0] = "Customer ID", [1] = "Customer Name" }),
            [PeachwIEObj.peachwIEObjChartOfAccounts] = ("chart.csv", new Dictionary<int, string>
                { [0] = "Account ID", [1] = "Account Description", [2] = "Account Type", [5] = "Active", [208] = "Account Name" }),
            [PeachwIEObj.peachwIEObjInventoryItemsList] = ("items.csv", new Dictionary<int, string> { [0] = "Item ID", [1] = "Item Description", [2] = "Item Class" }),
            [PeachwIEObj.peachwIEObjJobList] = ("jobs.csv", new Dictionary<int, string> { [0] = "Job ID", [1] = "Job Description", [17] = "Phase ID" }),
            [PeachwIEObj.peachwIEObjEmployeeList] = ("employees.csv", new Dictionary<int, string> { [0] = "Employee ID", [33] = "First Name", [34] = "Last Name" }),
        };

        /// <summary>Whole-number columns, written without quotes.</summary>
        internal static readonly HashSet<string> Numeric = new HashSet<string> { "Account Type", "Item Class" };

        internal static string Local(string path) => Path.DirectorySeparatorChar == '/' ? path.Replace('\\', '/') : path;

        internal static bool IsCompany(string folder) => Known.Values.Any(k => File.Exists(Path.Combine(folder, k.file)));

        internal static string FieldName(PeachwIEObj list, int field) =>
            Known.TryGetValue(list, out var k) && k.fields.TryGetValue(field, out var name) ? name : throw new ArgumentException("No field " + field + " in list " + list);

        internal static string Value(Dictionary<string, string> row, string name) => row.TryGetValue(name, out var v) ? v : "";

        internal static string Quote(string text) => "\"" + text.Replace("\"", "\"\"") + "\"";

        /// <summary>The list's rows, each by column name; a company without that list has none.</summary>
        internal static List<Dictionary<string, string>> Read(string company, PeachwIEObj list)
        {
            var file = Path.Combine(company, Known.TryGetValue(list, out var k) ? k.file : throw new ArgumentException("No list " + list));
            var rows = new List<Dictionary<string, string>>();
            if (!File.Exists(file))
                return rows;
            var lines = File.ReadAllLines(file).Where(l => l.Trim() != "").Select(Split).ToList();
            foreach (var cells in lines.Skip(1))
            {
                var row = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                for (int i = 0; i < lines[0].Count && i < cells.Count; i++)
                    row[lines[0][i]] = cells[i];
                rows.Add(row);
            }
            return rows;
        }

        static List<string> Split(string line)
        {
            var cells = new List<string>();
            var cell = new StringBuilder();
            bool quoted = false;
            for (int i = 0; i < line.Length; i++)
            {
                char c = line[i];
                if (quoted && c == '"' && i + 1 < line.Length && line[i + 1] == '"')
                    cell.Append(line[++i]);
                else if (c == '"')
                    quoted = !quoted;
                else if (c == ',' && !quoted)
                {
                    cells.Add(cell.ToString().Trim());
                    cell.Clear();
                }
                else
                    cell.Append(c);
            }
            cells.Add(cell.ToString().Trim());
            return cells;
        }
    }
}
