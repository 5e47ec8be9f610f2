Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Column sizing of the program's grids.
''' </summary>
Public Class clsCustomizeGridControl

    ''' <summary>
    ''' Makes each shown column of the first band as wide as its widest text, its header's caption
    ''' counted when IncludeHeader is set; the grid's auto fit is turned off.
    ''' </summary>
    Public Sub PerformBestFit(ByVal grdList As UltraGrid, ByVal IncludeHeader As Boolean)
        grdList.DisplayLayout.AutoFitStyle = AutoFitStyle.None
        For Each oColumn As UltraGridColumn In grdList.DisplayLayout.Bands(0).Columns
            If oColumn.Hidden Then Continue For
            Dim iWidth As Integer = If(IncludeHeader, TextRenderer.MeasureText(oColumn.Header.Caption & "", grdList.Font).Width, 0)
            For Each oRow As UltraGridRow In grdList.Rows
                iWidth = Math.Max(iWidth, TextRenderer.MeasureText(oRow.Cells(oColumn.Key).Text & "", grdList.Font).Width)
            Next
            oColumn.Width = iWidth + 12
        Next
    End Sub

End Class
