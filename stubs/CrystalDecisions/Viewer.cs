// Stand-in for CrystalDecisions.Windows.Forms: a plain viewer showing what the code handed the report, and its objects.
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Windows.Forms
{
    /// <summary>
    /// Controls(0) is a panel holding the tab control of views (the main report, then each subreport drilled into);
    /// Controls(1) is the viewer's tool strip.
    /// </summary>
    public class CrystalReportViewer : UserControl
    {
        readonly TabControl views = new TabControl { Dock = DockStyle.Fill };
        object source;

        public CrystalReportViewer()
        {
            var host = new Panel { Dock = DockStyle.Fill };
            host.Controls.Add(views);
            var strip = new ToolStrip();
            strip.Items.Add("Refresh", null, (s, e) => RefreshReport());
            Controls.Add(host);
            Controls.Add(strip);
            views.SelectedIndexChanged += (s, e) =>
            {
                if (views.SelectedTab != null)
                    ViewChanged?.Invoke(views.SelectedTab.Controls[0], EventArgs.Empty);
            };
        }

        public event EventHandler ViewChanged;
        public event EventHandler<PageMouseEventArgs> ClickPage;
        public event EventHandler<PageMouseEventArgs> DoubleClickPage;
        public event EventHandler<DrillSubreportEventArgs> DrillDownSubreport;
        public event EventHandler<ViewerEventArgs> ReportRefresh;

        public int ActiveViewIndex { get; set; }
        public bool EnableDrillDown { get; set; } = true;
        public ParameterFields ParameterFieldInfo { get; set; } = new ParameterFields();

        /// <summary>The report shown: a ReportDocument.</summary>
        public object ReportSource
        {
            get => source;
            set
            {
                source = value;
                Display(source as ReportDocument);
            }
        }

        /// <summary>Shows the report again as it now stands, then raises ReportRefresh.</summary>
        public void RefreshReport()
        {
            Display(source as ReportDocument);
            ReportRefresh?.Invoke(this, new ViewerEventArgs());
        }

        void Display(ReportDocument report)
        {
            views.TabPages.Clear();
            if (report != null)
                AddView(report, new ReportDocumentBase("Main Report", null));
        }

        void AddView(ReportDocument report, ReportDocumentBase document)
        {
            var tab = new TabPage(document.Name) { AutoScroll = true, BackColor = SystemColors.AppWorkspace };
            tab.Controls.Add(new PageView(this, report, document));
            views.TabPages.Add(tab);
            views.SelectedTab = tab;
        }

        internal void OnPageClick(PageView view, ReportObject item, int clicks)
        {
            var info = new ObjectInfo(item, view.Report);
            (clicks > 1 ? DoubleClickPage : ClickPage)?.Invoke(this, new PageMouseEventArgs(info));
            if (clicks > 1 && EnableDrillDown && item is SubreportObject sub)
            {
                DrillDownSubreport?.Invoke(this, new DrillSubreportEventArgs(sub.SubreportName));
                AddView(view.Report.Subreports[sub.SubreportName], new ReportDocumentBase(sub.SubreportName, view.GetActiveDocument()));
            }
        }
    }

    /// <summary>One view's page: the report's content lines, then each object in its font and colour.</summary>
    public class PageView : Control
    {
        readonly ReportDocumentBase document;

        internal PageView(CrystalReportViewer viewer, ReportDocument report, ReportDocumentBase document)
        {
            Report = report;
            this.document = document;
            BackColor = Color.White;
            var header = new Label { AutoSize = true, Text = string.Join(Environment.NewLine, report.Content()), Font = new Font(FontFamily.GenericMonospace, 9) };
            int y = 24, width = 0;
            foreach (var c in new Control[] { header }.Concat(report.ReportDefinition.ReportObjects.Select(o => Item(viewer, o))))
            {
                c.Location = new Point(24, y);
                Controls.Add(c);
                y += c.PreferredSize.Height + 12;
                width = Math.Max(width, c.PreferredSize.Width);
            }
            Bounds = new Rectangle(12, 12, Math.Max(width + 48, 600), Math.Max(y + 12, 400));
        }

        internal ReportDocument Report { get; }

        Label Item(CrystalReportViewer viewer, ReportObject item)
        {
            var text = item as TextObject;
            var label = new Label
            {
                AutoSize = true,
                Text = text == null ? "[Subreport " + item.Name + "]" : Report.WithFormulaValues(text.Text) ?? text.Text,
                Font = text?.Font ?? new Font("Arial", 10, FontStyle.Underline),
                ForeColor = text?.Color ?? Color.Blue,
            };
            label.MouseDown += (s, e) => viewer.OnPageClick(this, item, e.Clicks);
            return label;
        }

        public ReportDocumentBase GetActiveDocument() => document;
    }

    /// <summary>A view's document: the main report, or a subreport drilled into from its parent.</summary>
    public class ReportDocumentBase
    {
        internal ReportDocumentBase(string name, ReportDocumentBase parent)
        {
            Name = name;
            Parent = parent;
        }

        public string Name { get; }
        public ReportDocumentBase Parent { get; }
        public bool IsMainReportDocument => Parent == null;

        /// <summary>Views of a group's details; placeholder reports have no data groups, so none is.</summary>
        public bool IsDrilldownDocument => false;
    }

    /// <summary>
    /// The object clicked; ObjectType is 100 plus its ReportObjectKind (102 a text object). Its text and group path
    /// show the values the record selection formula gives the fields they name; a path with a field it gives none is null.
    /// </summary>
    public class ObjectInfo
    {
        internal ObjectInfo(ReportObject item, ReportDocument report)
        {
            Name = item.Name;
            ObjectType = 100 + (int)item.Kind;
            Text = item is TextObject t ? report.WithFormulaValues(t.Text) ?? t.Text : null;
            GroupNamePath = report.WithFormulaValues((item as TextObject)?.Group);
        }

        public string Name { get; }
        public int ObjectType { get; }
        public string Text { get; }
        public string GroupNamePath { get; }
        public string DataContext => GroupNamePath;
    }

    public class PageMouseEventArgs : EventArgs
    {
        internal PageMouseEventArgs(ObjectInfo info) => ObjectInfo = info;

        public ObjectInfo ObjectInfo { get; }
    }

    public class DrillSubreportEventArgs : EventArgs
    {
        internal DrillSubreportEventArgs(string name) => NewSubreportName = name;

        public string NewSubreportName { get; }
    }

    public class ViewerEventArgs : EventArgs { }
}
