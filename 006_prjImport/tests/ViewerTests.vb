Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Win32
Imports Xunit
Imports prjImport
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The record viewer as the main window opens it: a table chosen in frmImportExport, its records in
''' frmViewGrid, sent to a spreadsheet file, and the viewer's settings kept for the next time.
''' </summary>
Public Class ViewerTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqview" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connect As String

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' Settings are cleared both before and after each test, so values left from another run
        ' cannot change what the viewer restores.
        ClearSettings()
        Dim db As String = Path.Combine(dir, "view.mdb")
        File.Create(db).Close()
        connect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db
        Using cn As New OleDbConnection(connect)
            cn.Open()
            ' The Client table holds two rows, ACME and BETA, which the export test looks for in
            ' the file.
            For Each sql As String In {"CREATE TABLE Client (ClientID VARCHAR(65), ClientCompany VARCHAR(100))",
                                       "INSERT INTO Client VALUES ('ACME', 'Acme Builders')", "INSERT INTO Client VALUES ('BETA', 'Beta Designs')"}
                Using cmd As New OleDbCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ClearSettings()
        Directory.Delete(dir, True)
    End Sub

    Private Shared Sub ClearSettings()
        ' Passing False stops DeleteSubKeyTree from throwing when the key is missing.
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\BRINOMEX\BQ100\frmImportExport", False)
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\BRINOMEX\BQ100\frmViewGrid", False)
    End Sub

    Private Shared Function OpenViewer(ByVal caller As frmImportExport) As frmViewGrid
        Dim fView As New frmViewGrid
        ' An empty table is enough here, because this test checks only the viewer's settings.
        fView.gridDataSource = New DataTable
        fView.callingForm = caller
        fView.Show()
        ' DoEvents lets the viewer's load and show handlers run before the test reads its state.
        Application.DoEvents()
        Return fView
    End Function

    ''' <summary>Closes the message boxes that open while the form is in use.</summary>
    Private Shared Sub CloseMessages(ByVal sender As Object, ByVal e As EventArgs)
        ' The forms are copied with ToList first, because closing one changes OpenForms during the
        ' loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then f.Close()
        Next
    End Sub

    <Fact>
    Public Sub ChosenTable_ShowsInViewerAndGoesToSpreadsheet()
        ' Starting one second early keeps a file written within the same second as Now among the
        ' matches.
        Dim started As Date = Now.AddSeconds(-1)
        Using fImport As New frmImportExport, tmr As New Timer With {.Interval = 200}
            ' Every 200 ms the timer closes any open message boxes. One of these is the box
            ' gp_SendToExcel shows when no program opens the file.
            AddHandler tmr.Tick, AddressOf CloseMessages
            tmr.Start()
            fImport.gs_ConnectString = connect
            fImport.Show()
            ' Setting SelectedItem raises SelectedIndexChanged, which loads the records and
            ' enables View before the click.
            fImport.cmbTables.SelectedItem = "Client"
            fImport.cmdView.PerformClick()
            Application.DoEvents()
            Dim fView As frmViewGrid = Application.OpenForms.OfType(Of frmViewGrid).Single()
            Assert.True(fImport.isViewOpen)
            Assert.Equal(2, fView.grdView.Rows.Count)

            fView.ContextMenuStrip.Items(0).PerformClick()
            ' gp_SendToExcel names the file after the form's caption plus a timestamp. Single
            ' throws unless exactly one file matching the pattern has been written since started.
            Dim sFile As String = Directory.GetFiles(Path.GetTempPath(), "Selected Records *.xls").Single(Function(f) File.GetLastWriteTime(f) >= started)
            Dim sSheet As String = File.ReadAllText(sFile)
            File.Delete(sFile)
            ' The file is read as plain text, and cell values are matched between the > and < of
            ' their markup.
            Assert.Contains(">Acme Builders<", sSheet)
            Assert.Contains(">BETA<", sSheet)

            fView.Close()
            Assert.False(fImport.isViewOpen)
            Assert.True(fImport.cmdView.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ViewerSettings_AreRestoredNextTime()
        Using fImport As New frmImportExport
            Dim fView As frmViewGrid = OpenViewer(fImport)
            fView.SetBounds(120, 80, 760, 480)
            ' Checking the kAutofit tool switches the grid to ResizeAllColumns at once, before any
            ' reopening.
            CType(fView.TB.Tools("kAutofit"), StateButtonTool).Checked = True
            Assert.Equal(Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns, fView.grdView.DisplayLayout.AutoFitStyle)
            fView.TB.Toolbars(0).DockedPosition = DockedPosition.Bottom
            fView.Close()

            ' The second viewer has the same caller. Its bounds, tool state, auto-fit and toolbar
            ' docking must come back from the settings the first viewer saved.
            fView = OpenViewer(fImport)
            Assert.Equal(New System.Drawing.Rectangle(120, 80, 760, 480), fView.Bounds)
            Assert.True(CType(fView.TB.Tools("kAutofit"), StateButtonTool).Checked)
            Assert.Equal(Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns, fView.grdView.DisplayLayout.AutoFitStyle)
            Assert.Equal(DockedPosition.Bottom, fView.TB.Toolbars(0).DockedPosition)
            fView.Close()
        End Using
    End Sub

End Class
