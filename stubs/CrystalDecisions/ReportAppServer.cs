// Stand-in for CrystalDecisions.ReportAppServer: the client-document view of a loaded report (tables, fields, parameters).
using System;
using System.Collections.Generic;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.ReportAppServer.Controllers;
using CrystalDecisions.ReportAppServer.DataDefModel;

namespace CrystalDecisions.ReportAppServer.ClientDoc
{
    public class ISCDReportClientDocument
    {
        internal ISCDReportClientDocument(ReportDocument report)
        {
            DatabaseController = new DatabaseController(report);
            DataDefController = new DataDefController(report);
        }

        public DatabaseController DatabaseController { get; }
        public DataDefController DataDefController { get; }
    }
}

namespace CrystalDecisions.ReportAppServer.Controllers
{
    public class DatabaseController
    {
        internal DatabaseController(ReportDocument report) => Database = report.Database;

        public Database Database { get; }
    }

    public class DataDefController
    {
        internal DataDefController(ReportDocument report)
        {
            DataDefinition = report.DataDefinition;
            ResultFieldController = new ResultFieldController(report);
            ParameterFieldController = new ParameterFieldController(report);
        }

        public DataDefinition DataDefinition { get; }
        public ResultFieldController ResultFieldController { get; }
        public ParameterFieldController ParameterFieldController { get; }
    }

    /// <summary>The fields shown on the report: removing a parameter removes the text objects that show it ("{?Name}").</summary>
    public class ResultFieldController
    {
        readonly ReportDocument report;

        internal ResultFieldController(ReportDocument report) => this.report = report;

        public void Remove(ParameterField field) =>
            report.Objects.RemoveAll(o => o is TextObject t && string.Equals(t.Text, "{?" + field.Name + "}", StringComparison.OrdinalIgnoreCase));
    }

    public class ParameterFieldController
    {
        readonly ReportDocument report;

        internal ParameterFieldController(ReportDocument report) => this.report = report;

        public void Add(ParameterField field) => report.ParameterFields.Add((ParameterFieldClass)field);

        public void Remove(ParameterField field) => report.ParameterFields.Remove(field as ParameterFieldClass);
    }
}

namespace CrystalDecisions.ReportAppServer.DataDefModel
{
    public enum CrFieldDisplayNameTypeEnum { crFieldDisplayNameFormula }

    public enum CeLocale { ceLocaleEnglishUS }

    public class Database
    {
        internal Database(Tables tables) => Tables = tables;

        public Tables Tables { get; }
    }

    /// <summary>
    /// FindByAlias compares table names only, since tables here have no alias apart from their
    /// name; the library compares the alias.
    /// </summary>
    public class Tables : List<Table>
    {
        /// <summary>The index of the table of that name or alias, -1 for none.</summary>
        public int FindByAlias(string alias) => FindIndex(t => string.Equals(t.Name, alias, StringComparison.OrdinalIgnoreCase));
    }

    public class Table
    {
        internal Table(string name, IEnumerable<string> fields)
        {
            Name = name;
            DataFields = new Fields();
            DataFields.AddRange(fields);
        }

        public string Name { get; }
        public Fields DataFields { get; }
    }

    /// <summary>
    /// Find ignores nameType and locale, which the library's Find uses to read the name it is
    /// given, and compares the name with the plain field names, ignoring case.
    /// </summary>
    public class Fields : List<string>
    {
        /// <summary>The index of the field of that name, -1 for none.</summary>
        public int Find(string name, CrFieldDisplayNameTypeEnum nameType, CeLocale locale) =>
            FindIndex(f => string.Equals(f, name, StringComparison.OrdinalIgnoreCase));
    }

    public interface ParameterField
    {
        string Name { get; }
        string Description { get; }
    }

    public class ParameterFieldClass : ParameterField
    {
        public string Name { get; set; }
        public string Description { get; set; }
        internal object CurrentValue { get; set; }
    }
}
