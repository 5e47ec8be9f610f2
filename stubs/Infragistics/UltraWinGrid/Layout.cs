// Stand-in for the Infragistics.Win.UltraWinGrid layout objects: layout, override, bands, columns and filters.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;

namespace Infragistics.Win.UltraWinGrid
{
    /// <summary>Settings that apply to a grid's rows, cells and headers; a band's override wins over the layout's.</summary>
    public class UltraGridOverride
    {
        public Appearance ActiveCellAppearance { get; set; } = new Appearance();
        public Appearance ActiveRowAppearance { get; set; } = new Appearance();
        public Appearance CardAreaAppearance { get; set; } = new Appearance();
        public Appearance CellAppearance { get; set; } = new Appearance();
        public Appearance GroupByRowAppearance { get; set; } = new Appearance();
        public Appearance HeaderAppearance { get; set; } = new Appearance();
        public Appearance RowAppearance { get; set; } = new Appearance();
        public Appearance TemplateAddRowAppearance { get; set; } = new Appearance();
        public UIElementBorderStyle BorderStyleCell { get; set; }
        public UIElementBorderStyle BorderStyleRow { get; set; }
        public int CellPadding { get; set; }
        public HeaderStyle HeaderStyle { get; set; }
        public DefaultableBoolean RowSelectors { get; set; }
        public TipStyle TipStyleScroll { get; set; }
        public CellClickAction CellClickAction { get; set; }
        public HeaderClickAction HeaderClickAction { get; set; }
        public SelectType SelectTypeRow { get; set; }
        public AllowAddNew AllowAddNew { get; set; }
        public DefaultableBoolean AllowDelete { get; set; }
        public DefaultableBoolean AllowUpdate { get; set; }
    }

    public class GroupByBox
    {
        public Appearance Appearance { get; set; } = new Appearance();
        public Appearance BandLabelAppearance { get; set; } = new Appearance();
        public Appearance PromptAppearance { get; set; } = new Appearance();
        public UIElementBorderStyle BorderStyle { get; set; }
        public bool Hidden { get; set; }
    }

    public class ValueListsCollection : List<ValueList>
    {
        public ValueList Add(string key)
        {
            var list = new ValueList { Key = key };
            Add(list);
            return list;
        }
    }

    /// <summary>The display layout of a grid: its bands and the settings that apply to all of them.</summary>
    public class UltraGridLayout
    {
        internal UltraGridLayout(UltraGrid grid) { Grid = grid; }
        internal UltraGrid Grid { get; }
        public List<UltraGridBand> Bands { get; } = new List<UltraGridBand>();
        public UltraGridOverride Override { get; } = new UltraGridOverride();
        public Appearance Appearance { get; set; } = new Appearance();
        public GroupByBox GroupByBox { get; } = new GroupByBox();
        public ValueListsCollection ValueLists { get; } = new ValueListsCollection();
        public ViewStyle ViewStyle { get; set; } = ViewStyle.MultiBand;
        public ViewStyleBand ViewStyleBand { get; set; }
        public Scrollbars Scrollbars { get; set; }
        public ScrollBounds ScrollBounds { get; set; }
        public ScrollStyle ScrollStyle { get; set; }
        public int MaxColScrollRegions { get; set; }
        public int MaxRowScrollRegions { get; set; }
        public DefaultableBoolean CaptionVisible { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }

        private AutoFitStyle autoFitStyle;
        public AutoFitStyle AutoFitStyle
        {
            get { return autoFitStyle; }
            set { autoFitStyle = value; Grid.LayoutChanged(); }
        }
    }

    /// <summary>One level of the data: the parent table (band 0) or the rows of a relation under it (band 1).</summary>
    public class UltraGridBand
    {
        internal UltraGridBand(UltraGridLayout layout, string key, int index)
        {
            Layout = layout;
            Key = key;
            Index = index;
            Columns = new ColumnsCollection(this);
            ColumnFilters = new ColumnFiltersCollection(this);
        }

        internal UltraGridLayout Layout { get; }
        internal string Relation { get; set; }
        internal string Key { get; }
        internal int Index { get; }
        public ColumnsCollection Columns { get; }
        public ColumnFiltersCollection ColumnFilters { get; }
        public UltraGridOverride Override { get; } = new UltraGridOverride();
        public bool HeaderVisible { get; set; }

        private bool colHeadersVisible = true;
        public bool ColHeadersVisible
        {
            get { return colHeadersVisible; }
            set { colHeadersVisible = value; Layout.Grid.LayoutChanged(); }
        }

        /// <summary>The columns shown, in their visible order.</summary>
        internal List<UltraGridColumn> VisibleColumns =>
            Columns.Where(c => !c.Hidden).OrderBy(c => c.Header.VisiblePosition).ThenBy(c => c.Index).ToList();

        /// <summary>An override setting: the band's if set, else the layout's.</summary>
        internal T Setting<T>(Func<UltraGridOverride, T> get)
        {
            var own = get(Override);
            return Equals(own, default(T)) || own is Appearance a && !a.IsSet ? get(Layout.Override) : own;
        }
    }

    public class ColumnHeader
    {
        private readonly UltraGridColumn column;
        private int visiblePosition;
        internal ColumnHeader(UltraGridColumn column, int position)
        {
            this.column = column;
            visiblePosition = position;
            Caption = column.Key;
        }
        public string Caption { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();

        public int VisiblePosition
        {
            get { return visiblePosition; }
            set { visiblePosition = value; column.Band.Layout.Grid.LayoutChanged(); }
        }
    }

    /// <summary>A column of a band: a field of the bound table or an unbound column the code adds.</summary>
    public class UltraGridColumn
    {
        private bool hidden;
        private int width;
        private SortIndicator sortIndicator;

        internal UltraGridColumn(UltraGridBand band, string key, int index, Type dataType, bool bound)
        {
            IsBound = bound;
            Band = band;
            Key = key;
            Index = index;
            DataType = dataType;
            Header = new ColumnHeader(this, index);
        }

        public UltraGridBand Band { get; }
        public string Key { get; }
        internal int Index { get; }
        internal Type DataType { get; }
        internal bool IsBound { get; }
        public ColumnHeader Header { get; }
        public Appearance CellAppearance { get; set; } = new Appearance();
        public Activation CellActivation { get; set; }
        public ColumnStyle Style { get; set; }
        public IValueList ValueList { get; set; }
        public string Format { get; set; }
        public IFormatProvider FormatInfo { get; set; }
        public int MaxLength { get; set; }
        public object DefaultCellValue { get; set; }
        public ExcludeFromColumnChooser ExcludeFromColumnChooser { get; set; }

        public bool Hidden
        {
            get { return hidden; }
            set { hidden = value; Band.Layout.Grid.LayoutChanged(); }
        }

        public int Width
        {
            get { return width > 0 ? width : 100; }
            set { width = value; Band.Layout.Grid.LayoutChanged(); }
        }

        /// <summary>Setting it sorts the band's rows by this column.</summary>
        public SortIndicator SortIndicator
        {
            get { return sortIndicator; }
            set
            {
                sortIndicator = value;
                if (value == SortIndicator.Ascending || value == SortIndicator.Descending)
                    Band.Layout.Grid.SortBy(this, value == SortIndicator.Descending, false);
                else Band.Layout.Grid.Invalidate();
            }
        }

        internal void SetSortIndicator(SortIndicator value) => sortIndicator = value;

        internal bool IsCheckBox => Style == ColumnStyle.CheckBox || (Style == ColumnStyle.Default && DataType == typeof(bool));

        /// <summary>The text a value shows in this column: through the value list, else formatted.</summary>
        internal string TextOf(object value)
        {
            if (value == null || value is DBNull) return "";
            if (ValueList != null)
            {
                var text = ValueList.GetText(value);
                if (text != null) return text;
            }
            if (!string.IsNullOrEmpty(Format) && value is IFormattable f) return f.ToString(Format, FormatInfo);
            return Convert.ToString(value);
        }
    }

    public class ColumnsCollection : List<UltraGridColumn>
    {
        private readonly UltraGridBand band;
        internal ColumnsCollection(UltraGridBand band) { this.band = band; }

        public UltraGridColumn this[string key]
        {
            get
            {
                var column = this.FirstOrDefault(c => string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase));
                if (column == null) throw new ArgumentException("Key not found: " + key, nameof(key));
                return column;
            }
        }

        internal bool Exists(string key) => this.Any(c => string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase));

        /// <summary>Adds an unbound column; its cells keep their values in the rows.</summary>
        public UltraGridColumn Add(string key)
        {
            if (Exists(key)) throw new ArgumentException("Key already exists: " + key, nameof(key));
            var column = new UltraGridColumn(band, key, Count, typeof(object), false);
            Add(column);
            band.Layout.Grid.LayoutChanged();
            return column;
        }
    }

    public class FilterCondition
    {
        internal FilterCondition(FilterComparisionOperator op, object value) { ComparisionOperator = op; CompareValue = value; }
        private FilterComparisionOperator ComparisionOperator { get; }
        private object CompareValue { get; }

        /// <summary>
        /// Every condition compares the cell value and the compare value as text, ignoring case;
        /// the library compares them by the column's data type.
        /// </summary>
        internal bool Matches(object value)
        {
            bool equal = string.Equals(Convert.ToString(value), Convert.ToString(CompareValue), StringComparison.OrdinalIgnoreCase);
            return ComparisionOperator == FilterComparisionOperator.Equals ? equal : !equal;
        }
    }

    public class FilterConditionsCollection : List<FilterCondition>
    {
        private readonly UltraGridBand band;
        internal FilterConditionsCollection(UltraGridBand band) { this.band = band; }

        public FilterCondition Add(FilterComparisionOperator op, object compareValue)
        {
            var condition = new FilterCondition(op, compareValue);
            Add(condition);
            band.Layout.Grid.LayoutChanged();
            return condition;
        }
    }

    /// <summary>The filter on one column: a row passes when it meets any of the conditions.</summary>
    public class ColumnFilter
    {
        private readonly UltraGridBand band;
        internal ColumnFilter(UltraGridBand band, string key)
        {
            this.band = band;
            Key = key;
            FilterConditions = new FilterConditionsCollection(band);
        }

        internal string Key { get; }
        public FilterConditionsCollection FilterConditions { get; }

        public void ClearFilterConditions()
        {
            FilterConditions.Clear();
            band.Layout.Grid.LayoutChanged();
        }

        internal bool Passes(UltraGridRow row) =>
            FilterConditions.Count == 0 || FilterConditions.Any(c => c.Matches(row.Cells[Key].Value));
    }

    public class ColumnFiltersCollection
    {
        private readonly UltraGridBand band;
        private readonly Dictionary<string, ColumnFilter> filters = new Dictionary<string, ColumnFilter>(StringComparer.OrdinalIgnoreCase);
        internal ColumnFiltersCollection(UltraGridBand band) { this.band = band; }

        public ColumnFilter this[string key]
        {
            get
            {
                if (!filters.TryGetValue(key, out var filter)) filters[key] = filter = new ColumnFilter(band, key);
                return filter;
            }
        }

        internal bool Passes(UltraGridRow row) => filters.Values.All(f => f.Passes(row));
    }
}
