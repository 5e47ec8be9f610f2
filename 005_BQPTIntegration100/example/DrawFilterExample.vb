' A grid over a small table, drawn with the part's NoRowBorders_DrawFilter: each cell keeps only its right border.
Module DrawFilterExample
    Sub Main()
        Dim table As New DataTable
        table.Columns.Add("Item")
        table.Columns.Add("Hours", GetType(Integer))
        table.Rows.Add("Consulting", 12)
        table.Rows.Add("Design", 7)
        Dim grid As New Infragistics.Win.UltraWinGrid.UltraGrid With {.Dock = DockStyle.Fill}
        grid.DrawFilter = New BQPTIntegration100.NoRowBorders_DrawFilter()
        grid.DataSource = table
        Dim form As New Form With {.Text = "NoRowBorders_DrawFilter"}
        form.Controls.Add(grid)
        Application.Run(form)
    End Sub
End Module
