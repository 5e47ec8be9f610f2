Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Xunit

''' <summary>
''' NoRowBorders_DrawFilter as a grid asks it for phases and paints with it.
''' </summary>
Public Class DrawFilterTests

    <Fact>
    Public Sub NoRowBorders_AsksForCellPhases_AndTheGridDrawsOnlyEachCellsRightBorder()
        Dim filter As IUIElementDrawFilter = New BQPTIntegration100.NoRowBorders_DrawFilter()
        Dim p As New UIElementDrawParams(New CellUIElement(Rectangle.Empty), Nothing, Color.Empty)
        ' GetPhasesToFilter returns a flags value, so for a cell element the expected result is
        ' the bitwise union of the two phases.
        Assert.Equal(DrawPhase.BeforeDrawSelectionOverlay Or DrawPhase.BeforeDrawElement, filter.GetPhasesToFilter(p))
        p = New UIElementDrawParams(New UIElement(Rectangle.Empty), Nothing, Color.Empty)
        ' Any other element type, here a plain UIElement, gets DrawPhase.None, so the grid draws
        ' it without calling the filter.
        Assert.Equal(DrawPhase.None, filter.GetPhasesToFilter(p))

        Dim table As New DataTable
        table.Columns.Add("Item")
        table.Rows.Add("Consulting")
        table.Rows.Add("Design")
        Using form As New Form With {.ClientSize = New Size(200, 120)}, bmp As New Bitmap(200, 120)
            Dim grid As New UltraGrid With {.Dock = DockStyle.Fill, .DrawFilter = filter, .DataSource = table}
            ' A fixed width of 100 pixels puts the cell's right border at x 99, the pixel checked
            ' at the end.
            grid.DisplayLayout.Bands(0).Columns(0).Width = 100
            form.Controls.Add(grid)
            ' The form is shown before DrawToBitmap so the grid has a handle and has laid out its
            ' rows.
            form.Show()
            grid.DrawToBitmap(bmp, New Rectangle(0, 0, 200, 120))
            ' The first row's cell: x 0 to 99, y h to 2h - 1, under the header row.
            Dim h As Integer = grid.Font.Height + 6
            ' Range(0, 99) yields x 0 to 98, which stops one pixel short of the border column.
            ' Range(h, h) covers the first row's h pixel rows. Distinct keeps one entry per colour
            ' found.
            Dim marks = Enumerable.Range(0, 99).SelectMany(Function(x) Enumerable.Range(h, h).Select(Function(y) bmp.GetPixel(x, y).ToArgb())).Distinct()
            Assert.Equal({SystemColors.Window.ToArgb()}, marks)
            ' The border is sampled halfway down the row; with h = 20, that is y 20 + 10 = 30.
            Assert.Equal(SystemColors.ControlLight.ToArgb(), bmp.GetPixel(99, h + h \ 2).ToArgb())
        End Using
    End Sub

End Class
