// Stand-in for the Infragistics.Win.UltraWinGrid rows and cells: they read and write the bound DataRows.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;

namespace Infragistics.Win.UltraWinGrid
{
    /// <summary>A cell: the value of one column in one row.</summary>
    public class UltraGridCell
    {
        internal UltraGridCell(UltraGridRow row, UltraGridColumn column) { Row = row; Column = column; }
        public UltraGridRow Row { get; }
        public UltraGridColumn Column { get; }

        /// <summary>The bound field's value (unbound columns keep theirs in the row); setting it writes the DataRow.</summary>
        public object Value
        {
            get
            {
                var data = Row.DataRow;
                if (!Column.IsBound) return Row.Unbound.TryGetValue(Column.Key, out var v) ? v : Column.DefaultCellValue;
                if (data == null) return null;
                return data.RowState == DataRowState.Deleted ? data[Column.Key, DataRowVersion.Original] : data[Column.Key];
            }
            set
            {
                if (!Column.IsBound) Row.Unbound[Column.Key] = value;
                else Row.DataRow[Column.Key] = value ?? DBNull.Value;
                Row.Grid.Invalidate();
            }
        }

        public string Text => Row.Grid.EditingCell == this ? Row.Grid.EditorText : Column.TextOf(Value);
    }

    public class CellsCollection
    {
        private readonly UltraGridRow row;
        private readonly Dictionary<UltraGridColumn, UltraGridCell> cells = new Dictionary<UltraGridColumn, UltraGridCell>();
        internal CellsCollection(UltraGridRow row) { this.row = row; }

        public UltraGridCell this[UltraGridColumn column]
        {
            get
            {
                if (!cells.TryGetValue(column, out var cell)) cells[column] = cell = new UltraGridCell(row, column);
                return cell;
            }
        }

        public UltraGridCell this[string key] => this[row.Band.Columns[key]];
        public UltraGridCell this[int index] => this[row.Band.Columns[index]];
        public int Count => row.Band.Columns.Count;
    }

    /// <summary>The rows of a relation under one parent row.</summary>
    public class UltraGridChildBand
    {
        internal UltraGridChildBand(RowsCollection rows) { Rows = rows; }
        public RowsCollection Rows { get; }
    }

    /// <summary>A row of the grid, bound to one DataRowView of its band's view.</summary>
    public class UltraGridRow
    {
        internal UltraGridRow(UltraGrid grid, UltraGridBand band, DataRowView data, UltraGridRow parent)
        {
            Grid = grid;
            Band = band;
            view = data;
            ParentRow = parent;
            Cells = new CellsCollection(this);
        }

        internal UltraGrid Grid { get; }
        internal RowsCollection Children { get; set; }
        internal Dictionary<string, object> Unbound { get; } = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        private readonly DataRowView view;
        internal DataRow DataRow => view?.Row;
        public UltraGridBand Band { get; }
        internal UltraGridRow ParentRow { get; }
        public CellsCollection Cells { get; }
        private bool expanded;
        internal bool Expanded
        {
            get { return expanded; }
            set { expanded = value; Grid.LayoutChanged(); }
        }

        internal void SetExpanded(bool value) => expanded = value;
        internal bool IsFilteredOut => !Band.ColumnFilters.Passes(this);

        /// <summary>
        /// Gives at most one child band, because this stub loads only the first relation of the top
        /// table, while the real row has a child band for each relation of its band.
        /// </summary>
        public UltraGridChildBand[] ChildBands => Children == null ? new UltraGridChildBand[0] : new[] { new UltraGridChildBand(Children) };
        public bool HasChild() => Children != null && Children.Count > 0;
        public bool HasParent() => ParentRow != null;
        public bool Delete(bool displayPrompt) => Grid.DeleteRows(new[] { this }, displayPrompt);

        public bool Activated
        {
            get { return Grid.ActiveRow == this; }
            set
            {
                if (value) Grid.ActiveRow = this;
                else if (Grid.ActiveRow == this) Grid.ActiveRow = null;
            }
        }

        public bool Selected
        {
            get { return Grid.Selected.Rows.Contains(this); }
            set
            {
                if (value == Selected) return;
                if (value) Grid.Selected.Rows.Add(this);
                else Grid.Selected.Rows.Remove(this);
            }
        }
    }

    /// <summary>The rows of a band under one parent (or the grid's top rows), in display order.</summary>
    public class RowsCollection : IEnumerable<UltraGridRow>
    {
        internal readonly List<UltraGridRow> List = new List<UltraGridRow>();
        internal RowsCollection(UltraGridBand band) { Band = band; }

        public UltraGridBand Band { get; }
        public int Count => List.Count;
        public UltraGridRow this[int index] => List[index];
        public UltraGridRow[] All => List.ToArray();
        public ColumnFiltersCollection ColumnFilters => Band.ColumnFilters;
        public int FilteredInRowCount => List.Count(r => !r.IsFilteredOut);
        public UltraGridRow GetRowAtVisibleIndex(int index) => List.Where(r => !r.IsFilteredOut).ElementAtOrDefault(index);

        public void ExpandAll(bool recursive) => SetExpanded(true, recursive);
        public void CollapseAll(bool recursive) => SetExpanded(false, recursive);

        private void SetExpanded(bool expanded, bool recursive)
        {
            foreach (var row in List)
            {
                row.SetExpanded(expanded);
                if (recursive && row.Children != null) row.Children.SetExpanded(expanded, true);
            }
            if (List.Count > 0) List[0].Grid.LayoutChanged();
        }

        public IEnumerator<UltraGridRow> GetEnumerator() => List.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>The grid's selected rows; changing them repaints and raises AfterSelectChange.</summary>
    public class SelectedRowsCollection : IEnumerable<UltraGridRow>
    {
        private readonly List<UltraGridRow> list = new List<UltraGridRow>();
        private readonly UltraGrid grid;
        internal SelectedRowsCollection(UltraGrid grid) { this.grid = grid; }

        public int Count => list.Count;
        public UltraGridRow this[int index] => list[index];
        internal bool Contains(UltraGridRow row) => list.Contains(row);

        public void Add(UltraGridRow row)
        {
            if (list.Contains(row)) return;
            list.Add(row);
            grid.SelectionChanged();
        }

        public void AddRange(UltraGridRow[] rows)
        {
            list.AddRange(rows.Where(r => !list.Contains(r)));
            grid.SelectionChanged();
        }

        public void Remove(UltraGridRow row)
        {
            if (list.Remove(row)) grid.SelectionChanged();
        }

        public void Clear()
        {
            if (list.Count == 0) return;
            list.Clear();
            grid.SelectionChanged();
        }

        /// <summary>Sets the selection at once, raising one change (or none, when rows are rebuilt).</summary>
        internal void Set(IEnumerable<UltraGridRow> rows, bool raise = true)
        {
            list.Clear();
            list.AddRange(rows);
            if (raise) grid.SelectionChanged();
            else grid.Invalidate();
        }
        public IEnumerator<UltraGridRow> GetEnumerator() => list.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class Selected
    {
        internal Selected(UltraGrid grid) { Rows = new SelectedRowsCollection(grid); }
        public SelectedRowsCollection Rows { get; }
    }
}
