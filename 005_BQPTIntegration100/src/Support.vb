Option Strict Off
Option Explicit On
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' The sync settings' screen helpers: the look of tab controls, grids and combos, and combo keys.
''' </summary>
Module Support

    ''' <summary>
    ''' The program's tabs: Office 2003 tabs in one row, each sized to fit its text.
    ''' </summary>
    Public Sub gp_SetTabs(ByVal TabControl As UltraTabControl)
        TabControl.ViewStyle = UltraWinTabControl.ViewStyle.Office2003
        TabControl.TabLayoutStyle = UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
    End Sub

    ''' <summary>
    ''' The program's colours on a grid or combo (sender): blue headers, and the active row in
    ''' amber when HighlightActiveRow is set. RowSelectors shows the row selectors, AllowEdit lets
    ''' cells be edited, SortOnHeaderClick sorts by a clicked header; FontSize is the cell text size.
    ''' </summary>
    Public Sub gp_SetColorScheme(ByVal sender As Object, ByVal RowSelectors As Boolean, ByVal AllowEdit As Boolean, _
                                 ByVal SortOnHeaderClick As Boolean, ByVal HighlightActiveRow As Boolean, ByVal FontSize As Integer)
        Dim layout As UltraGridLayout = sender.DisplayLayout
        With layout.Override
            .HeaderAppearance.BackColor = Color.FromArgb(191, 219, 255)
            .RowSelectors = If(RowSelectors, DefaultableBoolean.True, DefaultableBoolean.False)
            .AllowUpdate = If(AllowEdit, DefaultableBoolean.True, DefaultableBoolean.False)
            .HeaderClickAction = If(SortOnHeaderClick, HeaderClickAction.SortSingle, HeaderClickAction.Select)
            If HighlightActiveRow Then .ActiveRowAppearance.BackColor = Color.FromArgb(255, 231, 162)
            .CellAppearance.FontData.SizeInPoints = FontSize
        End With
    End Sub

    ''' <summary>
    ''' The Down key opens a combo's list.
    ''' </summary>
    Public Sub gp_ddkeyup(ByVal e As KeyEventArgs, ByVal Combo As UltraCombo)
        If e.KeyCode = Keys.Down AndAlso Not Combo.IsDroppedDown Then Combo.ToggleDropdown()
    End Sub

End Module
