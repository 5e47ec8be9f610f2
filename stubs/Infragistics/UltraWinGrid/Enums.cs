// Stand-in for the Infragistics.Win.UltraWinGrid enumerations the code sets.
namespace Infragistics.Win.UltraWinGrid
{
    public enum ViewStyle { SingleBand, MultiBand }
    public enum ViewStyleBand { Vertical, Horizontal, OutlookGroupBy }
    public enum Scrollbars { Default, None, Horizontal, Vertical, Both, Automatic }
    public enum SortIndicator { Default, None, Ascending, Descending, Disabled }
    public enum AutoFitStyle { None, ResizeAllColumns, ExtendLastColumn }
    public enum Activation { AllowEdit, ActivateOnly, NoEdit, Disabled }
    public enum ColumnStyle { Default, Edit, CheckBox, DropDown, DropDownList, EmbeddableButton }
    public enum SelectType { Default, None, Single, Extended, SingleAutoDrag, ExtendedAutoDrag }
    public enum HeaderClickAction { Default, Select, SortSingle, SortMulti }
    public enum CellClickAction { Default, Edit, RowSelect, CellSelect, EditAndSelectText }
    public enum ScrollBounds { ScrollToLastItem, ScrollToFill }
    public enum ScrollStyle { Deferred, Immediate }
    public enum UpdateMode { OnRowChange, OnCellChange, OnUpdate, OnRowChangeOrLostFocus, OnCellChangeOrLostFocus }
    public enum AllowAddNew { Default, No, Yes, TemplateOnBottom, TemplateOnTop, FixedAddRowOnTop }
    public enum ExcludeFromColumnChooser { Default, True, False }
    public enum TipStyle { Default, Show, Hide }
    /// <summary>
    /// Only these two operators are defined here; the library's enum also has comparisons such as
    /// LessThan and Like.
    /// </summary>
    public enum FilterComparisionOperator { Equals, NotEquals }
    public enum GridEventIds { AfterSelectChange }

    /// <summary>Actions PerformAction carries out; 44 commits the cell being edited.</summary>
    public enum UltraGridAction { DeleteRows = 37, ExitEditMode = 44 }
}
