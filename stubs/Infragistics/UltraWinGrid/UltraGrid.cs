// Stand-in for Infragistics.Win.UltraWinGrid.UltraGrid: a hand-drawn grid over a DataTable, DataView or
// DataSet (a relation gives a second band of child rows under each parent row).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public class GridEventManager
    {
        private readonly HashSet<GridEventIds> disabled = new HashSet<GridEventIds>();
        public void SetEnabled(GridEventIds id, bool enabled) { if (enabled) disabled.Remove(id); else disabled.Add(id); }
        /// <summary>
        /// In this stub only AfterSelectChange consults the manager (see SelectionChanged), so
        /// disabling any other event id still lets that event fire, unlike the real EventManager,
        /// which suppresses each disabled event.
        /// </summary>
        public bool IsEnabled(GridEventIds id) => !disabled.Contains(id);
    }

    public class RowScrollRegion
    {
        private readonly UltraGrid grid;
        internal RowScrollRegion(UltraGrid grid) { this.grid = grid; }
        public void ScrollRowIntoView(UltraGridRow row) => grid.ScrollIntoView(row);
    }

    public class UltraGrid : ScrollableControl, ISupportInitialize
    {
        private enum LineKind { Header, Row, AddRow }

        private class Line
        {
            public LineKind Kind;
            public UltraGridBand Band;
            public UltraGridRow Row;
            public int Top, Indent;
        }

        private const int ExpanderWidth = 16, ChildIndent = 20;
        private object dataSource;
        private DataView view;
        /// <summary>The add-row's new row, as in the real control: shown, but in the table only once committed.</summary>
        private DataRowView pendingAdd;
        private bool pendingEdited;
        private DataRelation relation;
        private UltraGridRow activeRow;
        private UltraGridColumn sortColumn;
        private bool sortDescending, rebuilding, pendingRebuild, pendingLayout;
        private int updateDepth;
        private List<Line> lines = new List<Line>();
        private Control editor;

        public UltraGrid()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw
                | ControlStyles.Selectable | ControlStyles.UserPaint, true);
            AutoScroll = true;
            BackColor = SystemColors.Window;
            DisplayLayout = new UltraGridLayout(this);
            Rows = new RowsCollection(null);
            Selected = new Selected(this);
            ActiveRowScrollRegion = new RowScrollRegion(this);
        }

        public UltraGridLayout DisplayLayout { get; }
        public RowsCollection Rows { get; private set; }
        public Selected Selected { get; }
        public GridEventManager EventManager { get; } = new GridEventManager();
        public RowScrollRegion ActiveRowScrollRegion { get; }
        public IUIElementDrawFilter DrawFilter { get; set; }
        /// <summary>
        /// UpdateMode and UseOsThemes are only stored here. A committed cell edit goes into its
        /// DataRow at once, whatever the mode, while the real grid waits for the point UpdateMode
        /// names, such as a change of row, before it updates the data source.
        /// </summary>
        public UpdateMode UpdateMode { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }

        public event InitializeLayoutEventHandler InitializeLayout;
        public event InitializeRowEventHandler InitializeRow;
        public event AfterSelectChangeEventHandler AfterSelectChange;
        public event BandEventHandler AfterSortChange;
        public event ClickCellEventHandler ClickCell;
        public event CellEventHandler AfterCellUpdate;
        public event CancelEventHandler BeforeCellDeactivate;
        public event BeforeRowsDeletedEventHandler BeforeRowsDeleted;
        public event EventHandler AfterRowsDeleted;
        public event BeforeRowInsertEventHandler BeforeRowInsert;

        /// <summary>Raised when the user picks a row with the mouse or Enter (the drop-down of a combo closes on it).</summary>
        internal event EventHandler RowPicked;

        /// <summary>Setting it builds the bands and rows and, for a table, raises InitializeLayout, then InitializeRow for each row.</summary>
        public object DataSource
        {
            get { return dataSource; }
            set { dataSource = value; Bind(); }
        }

        public UltraGridRow ActiveRow
        {
            get { return activeRow; }
            set
            {
                if (activeRow == value) return;
                if (activeRow != null)
                {
                    var e = new CancelEventArgs();
                    if (!rebuilding) BeforeCellDeactivate?.Invoke(this, e);
                    if (e.Cancel) return;
                    EndEdit(true);
                    if (pendingAdd != null && activeRow.DataRow == pendingAdd.Row) CommitAdd();
                }
                activeRow = value;
                if (value != null) ScrollIntoView(value);
                Invalidate();
            }
        }

        internal UltraGridCell EditingCell { get; private set; }
        internal string EditorText => editor?.Text;

        // ---- binding ----

        private void Bind()
        {
            EndEdit(false);
            pendingAdd = null;
            updateDepth++;
            if (view != null) view.ListChanged -= OnListChanged;
            view = null;
            relation = null;
            sortColumn = null;
            DisplayLayout.Bands.Clear();
            // Only a DataTable, DataView, DataSet or array gives bands and rows in this stub; any
            // other source, such as a plain IList or a BindingSource, leaves the grid empty and
            // raises no InitializeLayout, whereas the real grid binds any IList or IListSource.
            var table = dataSource as DataTable ?? (dataSource as DataView)?.Table;
            if (dataSource is DataSet ds && ds.Tables.Count > 0)
                table = ds.Tables[0];
            // The real grid builds an array's columns from the element type's public properties
            // instead of this single Value column.
            if (dataSource is Array items)
            {
                // A list of plain values shows as one column of them.
                table = new DataTable();
                table.Columns.Add("Value", items.GetType().GetElementType());
                foreach (var item in items) table.Rows.Add(item);
            }
            if (table != null)
            {
                view = dataSource as DataView ?? table.DefaultView;
                AddBand(table, 0);
                // Only the first child relation of the top table becomes a band, and only one
                // level deep; the real grid shows a band for every relation and nests deeper
                // levels.
                if (table.ChildRelations.Count > 0)
                {
                    relation = table.ChildRelations[0];
                    AddBand(relation.ChildTable, 1).Relation = relation.RelationName;
                }
                view.ListChanged += OnListChanged;
            }
            activeRow = null;
            Selected.Rows.Set(Enumerable.Empty<UltraGridRow>(), false);
            LoadRows(null);
            if (table != null) InitializeLayout?.Invoke(this, new InitializeLayoutEventArgs(DisplayLayout));
            foreach (var row in AllRows().ToList()) InitializeRow?.Invoke(this, new InitializeRowEventArgs(row));
            EndUpdate();
            LayoutChanged();
        }

        private UltraGridBand AddBand(DataTable table, int index)
        {
            var band = new UltraGridBand(DisplayLayout, table.TableName, index);
            foreach (DataColumn c in table.Columns)
                band.Columns.Add(new UltraGridColumn(band, c.ColumnName, band.Columns.Count, c.DataType, true));
            DisplayLayout.Bands.Add(band);
            return band;
        }

        /// <summary>Builds the rows from the view, keeping what the old rows held for the same DataRows.</summary>
        private void LoadRows(Dictionary<DataRow, UltraGridRow> old)
        {
            rebuilding = true;
            try
            {
                var band = DisplayLayout.Bands.Count > 0 ? DisplayLayout.Bands[0] : null;
                Rows = new RowsCollection(band);
                if (view == null) return;
                foreach (DataRowView drv in view)
                {
                    var row = new UltraGridRow(this, band, drv, null);
                    if (old != null && old.TryGetValue(drv.Row, out var was))
                    {
                        row.SetExpanded(was.Expanded);
                        foreach (var kv in was.Unbound) row.Unbound[kv.Key] = kv.Value;
                    }
                    if (relation != null)
                    {
                        row.Children = new RowsCollection(DisplayLayout.Bands[1]);
                        foreach (DataRowView child in drv.CreateChildView(relation))
                            row.Children.List.Add(new UltraGridRow(this, DisplayLayout.Bands[1], child, row));
                    }
                    Rows.List.Add(row);
                }
                if (sortColumn != null) SortRows();
            }
            finally { rebuilding = false; }
        }

        private IEnumerable<UltraGridRow> AllRows() =>
            Rows.SelectMany(r => new[] { r }.Concat(r.Children ?? Enumerable.Empty<UltraGridRow>()));

        private void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (rebuilding) return;
            if (e.ListChangedType == ListChangedType.ItemChanged) { Invalidate(); return; }
            if (updateDepth > 0) { pendingRebuild = true; return; }
            Reload();
        }

        private void Reload()
        {
            EndEdit(false);
            var old = AllRows().Where(r => r.DataRow != null).GroupBy(r => r.DataRow).ToDictionary(g => g.Key, g => g.First());
            var activeData = activeRow?.DataRow;
            var selectedData = new HashSet<DataRow>(Selected.Rows.Select(r => r.DataRow));
            LoadRows(old);
            activeRow = AllRows().FirstOrDefault(r => r.DataRow == activeData && activeData != null);
            Selected.Rows.Set(AllRows().Where(r => selectedData.Contains(r.DataRow)), false);
            foreach (var row in AllRows().Where(r => !old.ContainsKey(r.DataRow)).ToList())
                InitializeRow?.Invoke(this, new InitializeRowEventArgs(row));
            LayoutChanged();
        }

        void ISupportInitialize.BeginInit() => BeginUpdate();
        void ISupportInitialize.EndInit() => EndUpdate();

        public void BeginUpdate() => updateDepth++;

        public void EndUpdate()
        {
            if (updateDepth > 0) updateDepth--;
            if (updateDepth > 0) return;
            if (pendingRebuild) { pendingRebuild = false; Reload(); }
            if (pendingLayout) LayoutChanged();
            Invalidate();
        }

        /// <summary>Commits the cell being edited to its row.</summary>
        public void UpdateData() => EndEdit(true);

        /// <summary>
        /// Every action other than DeleteRows and ExitEditMode does nothing and returns false in
        /// this stub, while the real grid carries out the full set of UltraGridAction values, such
        /// as moving between rows or toggling expansion.
        /// </summary>
        public bool PerformAction(UltraGridAction action)
        {
            switch (action)
            {
                case UltraGridAction.DeleteRows: return DeleteRows(Selected.Rows.Count > 0 ? Selected.Rows.ToArray() : activeRow != null ? new[] { activeRow } : new UltraGridRow[0], true);
                case UltraGridAction.ExitEditMode: return EndEdit(true);
            }
            return false;
        }

        /// <summary>Deletes rows from their DataTable after BeforeRowsDeleted and, unless it turns it off, the prompt.</summary>
        internal bool DeleteRows(UltraGridRow[] rows, bool prompt)
        {
            if (rows.Length == 0) return false;
            var e = new BeforeRowsDeletedEventArgs(rows) { DisplayPromptMsg = prompt };
            BeforeRowsDeleted?.Invoke(this, e);
            if (e.Cancel) return false;
            if (e.DisplayPromptMsg && MessageBox.Show("You have selected " + rows.Length + " row(s) for deletion.\nChoose Yes to delete the row(s) or No to exit.",
                    "Delete Rows", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return false;
            EndEdit(false);
            BeginUpdate();
            foreach (var row in rows) if (row.DataRow != null && row.DataRow.RowState != DataRowState.Deleted) row.DataRow.Delete();
            activeRow = null;
            Selected.Rows.Set(Enumerable.Empty<UltraGridRow>(), false);
            EndUpdate();
            AfterRowsDeleted?.Invoke(this, EventArgs.Empty);
            return true;
        }

        internal void SelectionChanged()
        {
            Invalidate();
            if (EventManager.IsEnabled(GridEventIds.AfterSelectChange)) AfterSelectChange?.Invoke(this, new AfterSelectChangeEventArgs());
        }

        // ---- sorting ----

        internal void SortBy(UltraGridColumn column, bool descending, bool raise)
        {
            foreach (var c in column.Band.Columns.Where(c => c != column)) c.SetSortIndicator(SortIndicator.None);
            column.SetSortIndicator(descending ? SortIndicator.Descending : SortIndicator.Ascending);
            sortColumn = column;
            sortDescending = descending;
            SortRows();
            LayoutChanged();
            if (raise) AfterSortChange?.Invoke(this, new BandEventArgs(column.Band));
        }

        private void SortRows()
        {
            Comparison<UltraGridRow> compare = (a, b) =>
            {
                object x = a.Cells[sortColumn].Value, y = b.Cells[sortColumn].Value;
                int r = x is DBNull || x == null ? (y is DBNull || y == null ? 0 : -1) : y is DBNull || y == null ? 1
                    : x.GetType() == y.GetType() && x is IComparable cx ? cx.CompareTo(y)
                    : string.Compare(Convert.ToString(x), Convert.ToString(y), StringComparison.CurrentCultureIgnoreCase);
                return sortDescending ? -r : r;
            };
            if (sortColumn.Band.Index == 0) Stable(Rows.List, compare);
            else foreach (var r in Rows.Where(r => r.Children != null)) Stable(r.Children.List, compare);
        }

        private static void Stable(List<UltraGridRow> list, Comparison<UltraGridRow> compare)
        {
            var order = list.Select((r, i) => new KeyValuePair<UltraGridRow, int>(r, i)).ToList();
            order.Sort((p, q) => { int c = compare(p.Key, q.Key); return c != 0 ? c : p.Value.CompareTo(q.Value); });
            list.Clear();
            list.AddRange(order.Select(p => p.Key));
        }

        // ---- layout of the lines ----

        private int RowHeight => Font.Height + 6 + 2 * DisplayLayout.Override.CellPadding;
        private int BandIndent(UltraGridBand band) => band.Index == 0 ? (relation != null ? ExpanderWidth : 0) : ExpanderWidth + ChildIndent;

        internal void LayoutChanged()
        {
            if (IsDisposed) return;
            if (updateDepth > 0) { pendingLayout = true; return; }
            pendingLayout = false;
            lines = new List<Line>();
            int y = 0, width = DisplayLayout.Bands.Select(b => BandIndent(b) + Widths(b).Sum()).DefaultIfEmpty(0).Max();
            Action<LineKind, UltraGridBand, UltraGridRow> add = (kind, band, row) =>
            {
                lines.Add(new Line { Kind = kind, Band = band, Row = row, Top = y, Indent = BandIndent(band) });
                y += RowHeight;
            };
            var top = DisplayLayout.Bands.Count > 0 ? DisplayLayout.Bands[0] : null;
            if (top != null)
            {
                if (top.ColHeadersVisible) add(LineKind.Header, top, null);
                // FixedAddRowOnBottom and TemplateOnBottom get no add-row line in this stub,
                // unlike the real grid, which draws the add-row below the rows for those settings.
                if (top.Setting(o => o.AllowAddNew) == AllowAddNew.FixedAddRowOnTop || top.Setting(o => o.AllowAddNew) == AllowAddNew.TemplateOnTop)
                    add(LineKind.AddRow, top, null);
                foreach (var row in Rows.Where(r => !r.IsFilteredOut))
                {
                    add(LineKind.Row, top, row);
                    if (row.Expanded && row.HasChild())
                    {
                        var child = DisplayLayout.Bands[1];
                        if (child.ColHeadersVisible) add(LineKind.Header, child, null);
                        foreach (var c in row.Children.Where(r => !r.IsFilteredOut)) add(LineKind.Row, child, c);
                    }
                }
            }
            AutoScrollMinSize = new Size(DisplayLayout.AutoFitStyle == AutoFitStyle.ResizeAllColumns ? 0 : width, y);
            Invalidate();
        }

        /// <summary>The widths of a band's visible columns; ResizeAllColumns stretches them to the client width.</summary>
        private List<int> Widths(UltraGridBand band)
        {
            var cols = band.VisibleColumns;
            var widths = cols.Select(c => c.Width).ToList();
            int avail = ClientSize.Width - BandIndent(band);
            if (DisplayLayout.AutoFitStyle == AutoFitStyle.ResizeAllColumns && widths.Count > 0 && avail > widths.Count * 10)
            {
                int total = widths.Sum();
                widths = widths.Select(w => w * avail / total).ToList();
                widths[widths.Count - 1] += avail - widths.Sum();
            }
            return widths;
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            if (DisplayLayout != null && DisplayLayout.AutoFitStyle == AutoFitStyle.ResizeAllColumns) LayoutChanged();
        }

        internal void ScrollIntoView(UltraGridRow row)
        {
            if (row.ParentRow != null && !row.ParentRow.Expanded) row.ParentRow.Expanded = true;
            var line = lines.FirstOrDefault(l => l.Row == row);
            if (line == null) return;
            int scroll = -AutoScrollPosition.Y;
            if (line.Top < scroll) AutoScrollPosition = new Point(-AutoScrollPosition.X, line.Top);
            else if (line.Top + RowHeight > scroll + ClientSize.Height)
                AutoScrollPosition = new Point(-AutoScrollPosition.X, line.Top + RowHeight - ClientSize.Height);
        }

        private Rectangle CellRect(Line line, int columnIndex)
        {
            var widths = Widths(line.Band);
            int x = line.Indent + widths.Take(columnIndex).Sum() + AutoScrollPosition.X;
            return new Rectangle(x, line.Top + AutoScrollPosition.Y, widths[columnIndex], RowHeight);
        }

        // ---- painting ----

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            if (!DisplayLayout.Appearance.BackColor.IsEmpty) g.Clear(DisplayLayout.Appearance.BackColor);
            foreach (var line in lines)
            {
                int top = line.Top + AutoScrollPosition.Y;
                if (top + RowHeight < e.ClipRectangle.Top || top > e.ClipRectangle.Bottom) continue;
                var cols = line.Band.VisibleColumns;
                if (line.Kind == LineKind.Row && line.Band.Index == 0 && line.Row.HasChild())
                {
                    var box = new Rectangle(AutoScrollPosition.X + 3, top + (RowHeight - 9) / 2, 9, 9);
                    g.DrawRectangle(SystemPens.ControlDark, box);
                    g.DrawLine(SystemPens.ControlText, box.Left + 2, box.Top + 4, box.Right - 2, box.Top + 4);
                    if (!line.Row.Expanded) g.DrawLine(SystemPens.ControlText, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2);
                }
                for (int i = 0; i < cols.Count; i++)
                {
                    var rect = CellRect(line, i);
                    if (line.Kind == LineKind.Header) PaintHeader(g, cols[i], rect);
                    else PaintCell(g, line, cols[i], rect);
                }
                if (line.Kind == LineKind.Row && line.Row == activeRow && Focused && cols.Count > 0)
                {
                    var rowRect = Rectangle.Union(CellRect(line, 0), CellRect(line, cols.Count - 1));
                    var p = new UIElementDrawParams(new UIElement(rowRect), g, SystemColors.ControlDark);
                    if (!Filter(DrawPhase.BeforeDrawFocus, ref p)) ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(rowRect, -1, -1));
                }
            }
        }

        /// <summary>
        /// This stub passes to the draw filter only the cells, with the phases BeforeDrawElement,
        /// BeforeDrawBorders and AfterDrawElement, and the active row's focus rectangle; the real
        /// grid offers every UI element, headers included, and more phases.
        /// </summary>
        private bool Filter(DrawPhase phase, ref UIElementDrawParams p)
        {
            if (DrawFilter == null || (DrawFilter.GetPhasesToFilter(ref p) & phase) == 0) return false;
            return DrawFilter.DrawElement(phase, ref p);
        }

        private void PaintHeader(Graphics g, UltraGridColumn column, Rectangle rect)
        {
            var look = column.Band.Setting(o => o.HeaderAppearance);
            using (var back = new SolidBrush(look.BackColor.IsEmpty ? SystemColors.Control : look.BackColor))
                g.FillRectangle(back, rect);
            ControlPaint.DrawBorder3D(g, rect, Border3DStyle.RaisedInner);
            var font = look.FontData.Apply(Font);
            string text = column.Header.Caption + (column.SortIndicator == SortIndicator.Ascending ? " \u25B2" : column.SortIndicator == SortIndicator.Descending ? " \u25BC" : "");
            TextRenderer.DrawText(g, text, font, Rectangle.Inflate(rect, -3, 0), look.ForeColor.IsEmpty ? SystemColors.ControlText : look.ForeColor,
                Align(look.TextHAlign) | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }

        private void PaintCell(Graphics g, Line line, UltraGridColumn column, Rectangle rect)
        {
            var p = new UIElementDrawParams(new CellUIElement(rect), g, SystemColors.ControlLight);
            if (Filter(DrawPhase.BeforeDrawElement, ref p)) return;  // the filter drew the whole cell
            {
                bool selected = line.Row != null && line.Row.Selected, active = line.Row != null && line.Row == activeRow;
                var band = line.Band;
                var looks = new[] { line.Kind == LineKind.AddRow ? band.Setting(o => o.TemplateAddRowAppearance) : active ? band.Setting(o => o.ActiveRowAppearance) : null,
                    column.CellAppearance, band.Setting(o => o.CellAppearance), band.Setting(o => o.RowAppearance) }.Where(a => a != null).ToList();
                var look = looks[0];
                Color back = selected ? SystemColors.Highlight : looks.Select(a => a.BackColor).FirstOrDefault(c => !c.IsEmpty);
                if (back.IsEmpty) back = SystemColors.Window;
                Color fore = selected ? SystemColors.HighlightText : looks.Select(a => a.ForeColor).FirstOrDefault(c => !c.IsEmpty);
                if (fore.IsEmpty) fore = ForeColor;
                if (column.CellActivation == Activation.Disabled && !selected) fore = SystemColors.GrayText;
                using (var brush = new SolidBrush(back)) g.FillRectangle(brush, rect);
                if (line.Row != null)
                {
                    var value = line.Row.Cells[column].Value;
                    var image = (column.ValueList as ValueList)?.ValueListItems.FindByValue(value)?.Appearance.Image as Image;
                    if (column.IsCheckBox)
                    {
                        bool on = !(value is DBNull) && value != null && Convert.ToBoolean(value);
                        var box = new Rectangle(rect.Left + (rect.Width - 13) / 2, rect.Top + (rect.Height - 13) / 2, 13, 13);
                        ControlPaint.DrawCheckBox(g, box, (on ? ButtonState.Checked : ButtonState.Normal) | ButtonState.Flat);
                    }
                    else if (image != null)
                    {
                        int h = rect.Height - 2, w = Math.Min(rect.Width - 2, image.Width * h / Math.Max(1, image.Height));
                        g.DrawImage(image, new Rectangle(rect.Left + (rect.Width - w) / 2, rect.Top + 1, w, h));
                    }
                    else if (line.Row.Cells[column] != EditingCell)
                    {
                        var font = look.FontData.Apply(Font);
                        var align = column.CellAppearance.TextHAlign;
                        TextRenderer.DrawText(g, column.TextOf(value), font, Rectangle.Inflate(rect, -3, 0), fore,
                            Align(align) | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
                    }
                }
            }
            if (!Filter(DrawPhase.BeforeDrawBorders, ref p))
            {
                g.DrawLine(SystemPens.ControlLight, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1);
                g.DrawLine(SystemPens.ControlLight, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1);
            }
            Filter(DrawPhase.AfterDrawElement, ref p);
        }

        private static TextFormatFlags Align(HAlign align) =>
            align == HAlign.Right ? TextFormatFlags.Right : align == HAlign.Center ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left;

        // ---- mouse and keys ----

        private bool HitTest(Point pt, out Line line, out UltraGridColumn column)
        {
            column = null;
            line = lines.FirstOrDefault(l => pt.Y >= l.Top + AutoScrollPosition.Y && pt.Y < l.Top + AutoScrollPosition.Y + RowHeight);
            if (line == null) return false;
            var cols = line.Band.VisibleColumns;
            for (int i = 0; i < cols.Count; i++)
                if (CellRect(line, i).Contains(pt)) column = cols[i];
            return true;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            EndEdit(true);
            if (e.Button != MouseButtons.Left || !HitTest(e.Location, out var line, out var column)) return;
            if (line.Kind == LineKind.Header)
            {
                var action = line.Band.Setting(o => o.HeaderClickAction);
                // SortMulti acts exactly like SortSingle here: a click keeps one sort column and
                // clears the other indicators, where the real grid lets a Ctrl-click add further
                // sort columns.
                if (column != null && (action == HeaderClickAction.SortSingle || action == HeaderClickAction.SortMulti))
                    SortBy(column, column.SortIndicator == SortIndicator.Ascending, true);
                return;
            }
            if (line.Kind == LineKind.AddRow) { AddNewRow(line.Band); return; }
            var row = line.Row;
            if (line.Band.Index == 0 && row.HasChild() && e.X - AutoScrollPosition.X < ExpanderWidth)
            {
                row.Expanded = !row.Expanded;
                return;
            }
            ActiveRow = row;
            if (activeRow != row) return;
            // A grid's rows select extended (Ctrl, Shift) unless the layout says otherwise, as in the real control; a combo's list picks one.
            var selectType = line.Band.Setting(o => o.SelectTypeRow);
            // With SelectTypeRow set to None the click still selects the row below, because that
            // case falls to the single-row branch; in the real grid, None means the user cannot
            // select rows.
            bool extended = selectType == SelectType.Extended || (selectType == SelectType.Default && RowPicked == null);
            if (extended && (ModifierKeys & Keys.Control) != 0) row.Selected = !row.Selected;
            else if (extended && (ModifierKeys & Keys.Shift) != 0 && Selected.Rows.Count > 0)
            {
                var visible = lines.Where(l => l.Kind == LineKind.Row && l.Band == line.Band).Select(l => l.Row).ToList();
                int a = visible.IndexOf(Selected.Rows[0]), b = visible.IndexOf(row);
                Selected.Rows.Set(visible.Skip(Math.Min(a, b)).Take(Math.Abs(a - b) + 1).ToList());
            }
            else if (!(Selected.Rows.Count == 1 && row.Selected)) Selected.Rows.Set(new[] { row });
            if (column == null) return;
            var cell = row.Cells[column];
            ClickCell?.Invoke(this, new ClickCellEventArgs(cell));
            if (!CanEdit(cell)) { RowPicked?.Invoke(this, EventArgs.Empty); return; }
            if (column.IsCheckBox)
            {
                var v = cell.Value;
                SetCellValue(cell, !(!(v is DBNull) && v != null && Convert.ToBoolean(v)));
            }
            else BeginEdit(cell, line);
        }

        private bool CanEdit(UltraGridCell cell)
        {
            var band = cell.Column.Band;
            var click = band.Setting(o => o.CellClickAction);
            return cell.Column.CellActivation == Activation.AllowEdit && band.Setting(o => o.AllowUpdate) != DefaultableBoolean.False
                && click != CellClickAction.RowSelect && click != CellClickAction.CellSelect && RowPicked == null;
        }

        private void AddNewRow(UltraGridBand band)
        {
            if (view == null || band.Setting(o => o.AllowUpdate) == DefaultableBoolean.False) return;
            var e = new BeforeRowInsertEventArgs(band);
            BeforeRowInsert?.Invoke(this, e);
            if (e.Cancel) return;
            CommitAdd();
            var data = view.AddNew();
            foreach (var c in band.Columns.Where(c => c.IsBound && c.DefaultCellValue != null)) data[c.Key] = c.DefaultCellValue;
            pendingAdd = data;
            pendingEdited = false;
            LayoutChanged();
            var row = Rows.FirstOrDefault(r => r.DataRow == data.Row);
            if (row == null) return;
            ActiveRow = row;
            var first = band.VisibleColumns.FirstOrDefault(c => CanEdit(row.Cells[c]) && !c.IsCheckBox);
            var line = lines.FirstOrDefault(l => l.Row == row);
            if (first != null && line != null) BeginEdit(row.Cells[first], line);
        }

        protected override bool IsInputKey(Keys keyData) =>
            (keyData & Keys.KeyCode) == Keys.Up || (keyData & Keys.KeyCode) == Keys.Down || base.IsInputKey(keyData);

        /// <summary>
        /// Only Up, Down, Enter and Delete are handled in this stub. Enter only raises the internal
        /// RowPicked. The real grid also moves with keys such as Tab, Left, Right, Page Up and
        /// Home.
        /// </summary>
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            var rows = lines.Where(l => l.Kind == LineKind.Row).Select(l => l.Row).ToList();
            int at = activeRow == null ? -1 : rows.IndexOf(activeRow);
            if ((e.KeyCode == Keys.Down || e.KeyCode == Keys.Up) && rows.Count > 0)
            {
                var next = rows[Math.Max(0, Math.Min(rows.Count - 1, at + (e.KeyCode == Keys.Down ? 1 : -1)))];
                ActiveRow = next;
                if (activeRow == next) Selected.Rows.Set(new[] { next });
                e.Handled = true;
            }
            else if (e.KeyCode == Keys.Enter && activeRow != null) RowPicked?.Invoke(this, EventArgs.Empty);
            else if (e.KeyCode == Keys.Delete && DisplayLayout.Override.AllowDelete != DefaultableBoolean.False && RowPicked == null)
                PerformAction(UltraGridAction.DeleteRows);
        }

        // ---- editing ----

        private void BeginEdit(UltraGridCell cell, Line line)
        {
            var column = cell.Column;
            var rect = CellRect(line, line.Band.VisibleColumns.IndexOf(column));
            if (column.ValueList != null)
            {
                var combo = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, DisplayMember = "DisplayText" };
                combo.Items.AddRange(column.ValueList.Items.Cast<object>().ToArray());
                combo.SelectedItem = column.ValueList.Items.FirstOrDefault(i => Equals(Convert.ToString(i.DataValue), Convert.ToString(cell.Value)));
                combo.SelectionChangeCommitted += (s, a) => BeginInvoke(new Action(() => EndEdit(true)));
                editor = combo;
            }
            else
            {
                var box = new TextBox { BorderStyle = BorderStyle.None, Text = cell.Value is DBNull ? "" : Convert.ToString(cell.Value) };
                if (column.MaxLength > 0) box.MaxLength = column.MaxLength;
                editor = box;
            }
            EditingCell = cell;
            editor.Bounds = Rectangle.Inflate(rect, -1, -2);
            editor.Font = Font;
            editor.KeyDown += (s, a) =>
            {
                if (a.KeyCode == Keys.Enter) { EndEdit(true); Focus(); }
                else if (a.KeyCode == Keys.Escape) { EndEdit(false); Focus(); }
                else OnKeyDown(a);
            };
            editor.KeyUp += (s, a) => OnKeyUp(a);
            editor.Leave += (s, a) => BeginInvoke(new Action(() => EndEdit(true)));
            Controls.Add(editor);
            editor.Focus();
            (editor as TextBox)?.SelectAll();
        }

        /// <summary>Ends editing; when committing, writes the edited text (or choice) to the cell.</summary>
        private bool EndEdit(bool commit)
        {
            if (editor == null) return false;
            var cell = EditingCell;
            var ed = editor;
            editor = null;
            EditingCell = null;
            Controls.Remove(ed);
            ed.Dispose();
            if (!commit) { Invalidate(); return true; }
            object value;
            if (ed is ComboBox combo) value = (combo.SelectedItem as ValueListItem)?.DataValue ?? cell.Value;
            else
            {
                var text = ed.Text;
                var type = cell.Column.DataType;
                // If the text does not convert to the column type, the editor is already gone and
                // the typed text is lost, and false is returned. The real grid raises
                // CellDataError and by default keeps the cell in edit mode.
                try
                {
                    value = text.Length == 0 ? (object)DBNull.Value
                        : type == null || type == typeof(object) || type == typeof(string) ? text : Convert.ChangeType(text, type);
                }
                catch (Exception) { Invalidate(); return false; }
            }
            if (!Equals(Convert.ToString(value), Convert.ToString(cell.Value))) SetCellValue(cell, value);
            Invalidate();
            return true;
        }

        private void SetCellValue(UltraGridCell cell, object value)
        {
            if (pendingAdd != null && cell.Row.DataRow == pendingAdd.Row) pendingEdited = true;
            cell.Value = value;
            AfterCellUpdate?.Invoke(this, new CellEventArgs(cell));
        }

        /// <summary>Adds the add-row's new row to the table once the user has entered a value (else it is dropped);
        /// a row the table refuses is dropped with its message.</summary>
        private void CommitAdd()
        {
            var add = pendingAdd;
            pendingAdd = null;
            if (add == null) return;
            if (!pendingEdited) { add.CancelEdit(); return; }
            try { add.EndEdit(); }
            catch (Exception ex)
            {
                add.CancelEdit();
                // The stub always shows this box. The real grid raises its Error event first, and
                // a handler there can stop the message.
                MessageBox.Show(ex.Message, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>Focus leaving the grid (not for its cell editor) ends the edit and commits a new row, as the real control does.</summary>
        protected override void OnLeave(EventArgs e)
        {
            base.OnLeave(e);
            if (IsHandleCreated) BeginInvoke(new Action(() => { if (!ContainsFocus) { EndEdit(true); CommitAdd(); } }));
        }

        protected override void OnScroll(ScrollEventArgs se)
        {
            EndEdit(true);
            base.OnScroll(se);
            Invalidate();
        }
    }
}
