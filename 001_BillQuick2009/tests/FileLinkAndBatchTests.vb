Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Xunit
Imports Infragistics.Win.UltraWinToolbars
Imports BillQuick2009

''' <summary>
''' A database made from the schema, and the dialogs' own handlers driven as the user drives them.
''' </summary>
Public MustInherit Class DialogTestBase
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own folder under the temp path, named with a hyphen-free GUID, so
    ''' tests never share a database file or attachment folder. Dispose deletes the folder
    ''' recursively.
    ''' </summary>
    Protected ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqlink" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The order matters here. The folder must exist before the database file is created in it, and
    ''' the connection to that file is opened before the provider and user globals are set. Every
    ''' later Sql call and every form relies on that open connection.
    ''' </summary>
    Protected Sub New()
        Directory.CreateDirectory(dir)
        ' AppPath is the test host's base directory, so code that resolves program files relative
        ' to it finds the ones copied beside the test assembly.
        AppPath = AppDomain.CurrentDomain.BaseDirectory
        gp_CreateDatabase(Path.Combine(dir, "links.mdb"))
        gf_AfterConnection60(Nothing, "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "links.mdb"))
        gs_DataProvider = "JET"
        gs_UserID = "SUPERVISOR"
    End Sub

    ''' <summary>
    ''' Forms are disposed from a copied list because disposing removes them from
    ''' Application.OpenForms. The global connection is closed next, which has to happen before the
    ''' folder holding the database file can be deleted.
    ''' </summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        gp_cnGlobal(False)
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Runs a statement on the global connection opened in the constructor. The derived tests use
    ''' it to seed rows.
    ''' </summary>
    Protected Shared Sub Sql(ByVal s As String)
        gf_ExecuteQuery(s, Nothing)
    End Sub

    ''' <summary>Calls the form's private handler; the message box it raises, if any, is answered with Answer.</summary>
    Protected Shared Sub Handle(ByVal f As Form, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs, Optional ByVal Answer As String = "")
        ' The timer ticks on the UI thread every 200 ms. A message box raised inside the handler
        ' runs its own message loop, so Tick still fires while Invoke below is blocked in that
        ' handler.
        Dim tAnswer As New Timer With {.Interval = 200}
        AddHandler tAnswer.Tick, Sub()
                                     ' Every open form except f is searched, so a button with the
                                     ' same caption on the dialog under test is never pressed. The
                                     ' ampersand is stripped, so a mnemonic caption such as "&Yes"
                                     ' matches "Yes".
                                     For Each b As Button In Application.OpenForms.Cast(Of Form)().Where(Function(m) m IsNot f).SelectMany(Function(m) m.Controls.OfType(Of Button)())
                                         ' The timer is stopped before the click, so a second box
                                         ' raised later is not answered with the same button.
                                         If b.Text.Replace("&", "") = Answer Then tAnswer.Stop() : b.PerformClick() : Exit For
                                     Next
                                 End Sub
        ' With no Answer the timer never starts. A handler that shows a box would then wait until
        ' someone closes it.
        If Answer <> "" Then tAnswer.Start()
        ' The private instance handler is found by name through reflection. A misspelt name makes
        ' GetMethod return Nothing and Invoke fail. Exceptions thrown by the handler arrive
        ' wrapped in TargetInvocationException.
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {sender, e})
        ' The timer is stopped again for the case where no box appeared, so it cannot answer a box
        ' raised by a later call.
        tAnswer.Stop()
    End Sub

    ''' <summary>
    ''' Builds the ToolClickEventArgs that the toolbar passes for the tool with that key, so a
    ''' command reaches the same handler a real click would.
    ''' </summary>
    Protected Shared Sub Tool(ByVal f As Form, ByVal handler As String, ByVal tb As UltraToolbarsManager, ByVal key As String, Optional ByVal Answer As String = "")
        Handle(f, handler, tb, New ToolClickEventArgs(tb.Tools(key), Nothing), Answer)
    End Sub

End Class

Public Class FileAttachmentTests
    Inherits DialogTestBase

    ''' <summary>
    ''' Both folders sit inside the per-test folder, so the base Dispose removes them along with it.
    ''' </summary>
    Private ReadOnly source As String = Path.Combine(dir, "source")
    Private ReadOnly sharedDir As String = Path.Combine(dir, "shared")

    Public Sub New()
        Directory.CreateDirectory(source)
        Directory.CreateDirectory(sharedDir)
        File.WriteAllText(Path.Combine(source, "report.txt"), "notes")
        ' Each test starts with no shared folder. The shared-copy test sets one itself.
        gs_SharedFolder = ""
    End Sub

    ''' <summary>
    ''' The form's registry key is deleted before the base disposal, so size and option settings
    ''' saved by one test do not carry into the next. False means a missing key is not an error.
    ''' </summary>
    Public Overrides Sub Dispose()
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\BRINOMEX\BQ100\frmFileAttachment", False)
        MyBase.Dispose()
    End Sub

    Private Function Open() As frmFileAttachment
        ' Every call opens the dialog for the same entry type and record ID. That is how links
        ' saved before a Close are found again on reopening.
        Dim f As New frmFileAttachment With {.EntryType = 3, .LinkedRecordID = "P-100"}
        f.Show()
        Return f
    End Function

    Private Sub Drop(ByVal f As frmFileAttachment, ByVal ParamArray files() As String)
        ' Passes a FileDrop data object carrying the given paths with the Copy effect, as a drag
        ' from the file system would. Any message the drop shows is answered with OK.
        Handle(f, "gridFileList_DragDrop", f.gridFileList, New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy), "OK")
    End Sub

    <Fact>
    Public Sub DroppedFile_IsDescribedSavedReopenedAndRemoved()
        Dim f As frmFileAttachment = Open()
        Drop(f, Path.Combine(source, "report.txt"))
        f.gridFileList.Rows(0).Cells("Description").Value = "Bob's notes"
        Tool(f, "TB_ToolClick", f.TB, "kSave", "OK")
        ' Saved again before the form closes, the link is updated, not added a second time.
        f.gridFileList.Rows(0).Cells("IsDirty").Value = -1
        ' Second save of the same row. The reopen below expects exactly one row, which is how the
        ' test checks that the link was updated rather than added again.
        Tool(f, "TB_ToolClick", f.TB, "kSave", "OK")
        f.Close()
        ' Reopening reads the links back, so the asserts that follow check what was saved, not
        ' what the closed grid still held.
        f = Open()
        Assert.Equal(1, f.gridFileList.Rows.Count)
        Assert.Equal("report.txt", f.gridFileList.Rows(0).Cells("FileName").Value)
        Assert.Equal(source, f.gridFileList.Rows(0).Cells("Location").Value)
        Assert.Equal("Bob's notes", f.gridFileList.Rows(0).Cells("Description").Value)
        f.gridFileList.Rows(0).Cells("Description").Value = "Survey notes"
        ' The row's IsDirty cell is set to -1 before saving, in the same way as at the earlier
        ' second save.
        f.gridFileList.Rows(0).Cells("IsDirty").Value = -1
        Tool(f, "TB_ToolClick", f.TB, "kSave", "OK")
        ' The database is read directly to confirm that the new description was written for this
        ' record and entry type.
        Assert.Equal("Survey notes", gf_ExecuteQueryScalar("SELECT Description FROM LinkedFiles WHERE LinkedRecordID = 'P-100' AND EntryType = 3", Nothing))
        f.gridFileList.ActiveRow = f.gridFileList.Rows(0)
        ' Remove asks for confirmation. Answering No must leave the link count at 1. The next call
        ' answers Yes and must empty both the table and the grid.
        Tool(f, "TB_ToolClick", f.TB, "kRemove", "No")
        ' The count is compared with the string "1", so the scalar helper is expected to return
        ' text.
        Assert.Equal("1", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM LinkedFiles", Nothing))
        Tool(f, "TB_ToolClick", f.TB, "kRemove", "Yes")
        Assert.Equal("0", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM LinkedFiles", Nothing))
        Assert.Equal(0, f.gridFileList.Rows.Count)
    End Sub

    <Fact>
    Public Sub Executables_AreRefused_AndSharedCopies_TakeAFreeName()
        ' An older file with the same name is placed in the shared folder first, so the copy is
        ' forced to take another name.
        File.WriteAllText(Path.Combine(sharedDir, "report.txt"), "older")
        gs_SharedFolder = sharedDir
        Dim f As frmFileAttachment = Open()
        ' With this box checked, a dropped file is copied into gs_SharedFolder and the link
        ' records the copy's name.
        f.chkUseSharedFolder.Checked = True
        ' Three paths are dropped, but only report.txt is expected to be linked. The two with
        ' executable extensions, including the upper-case .EXE, must be left out.
        Drop(f, Path.Combine(source, "setup.EXE"), Path.Combine(source, "report.txt"), Path.Combine(source, "run.bat"))
        Assert.Equal(1, f.gridFileList.Rows.Count)
        ' The free name puts a number before the extension. Because report.txt is taken,
        ' report1.txt is used.
        Assert.Equal("report1.txt", f.gridFileList.Rows(0).Cells("FileName").Value)
        ' The copy holds the source text, and the existing shared file keeps its own content.
        Assert.Equal("notes", File.ReadAllText(Path.Combine(sharedDir, "report1.txt")))
        Assert.Equal("older", File.ReadAllText(Path.Combine(sharedDir, "report.txt")))
    End Sub

    <Fact>
    Public Sub SizeAndSharedFolderOption_AreRestored()
        Dim f As frmFileAttachment = Open()
        ' The height and check box are changed before Close, so the form writes them to its
        ' registry key and the next Open reads them back.
        f.Height = 420
        f.chkUseSharedFolder.Checked = True
        f.Close()
        f = Open()
        Assert.Equal(420, f.Height)
        Assert.True(f.chkUseSharedFolder.Checked)
    End Sub

End Class

Public Class BatchChangeTests
    Inherits DialogTestBase

    Public Sub New()
        ' Two active projects and one Inactive one are inserted. The PO dialog is expected to list
        ' only the two active ones.
        Sql("INSERT INTO Project (ProjectID, ProjectName, ProjectStatus) VALUES ('P-100', 'Bridge', 'Active')")
        Sql("INSERT INTO Project (ProjectID, ProjectName, ProjectStatus) VALUES ('P-200', 'Annex', 'Active')")
        Sql("INSERT INTO Project (ProjectID, ProjectName, ProjectStatus) VALUES ('P-900', 'Closed', 'Inactive')")
        ' IsInActive -1 marks OLD as inactive. One active activity plus one active expense gives
        ' the two items expected in cmbItem.
        Sql("INSERT INTO Activity (ActivityID, ActivityDescription, IsInActive, AC_CostRate) VALUES ('DESIGN', 'Design', 0, 85)")
        Sql("INSERT INTO Activity (ActivityID, ActivityDescription, IsInActive, AC_CostRate) VALUES ('OLD', 'Retired', -1, 10)")
        Sql("INSERT INTO Expense (ExpID, ExpDescription, IsInActive, ExpCost) VALUES ('MILEAGE', 'Mileage', 0, 0.55)")
    End Sub

    Private Function Open(ByVal mode As frmPOVBBatchChng._OpenAs, Optional ByVal vendor As String = "") As frmPOVBBatchChng
        ' The connection, mode and vendor are set before Show, so they are in place when the form
        ' loads.
        Dim f As New frmPOVBBatchChng With {.myConn = cnGlobal, .OpenFrom = mode, .Vendor = vendor}
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub PurchaseOrder_ListsActiveProjectsAndItems_AndReturnsTheChosenValues()
        Dim f As frmPOVBBatchChng = Open(frmPOVBBatchChng._OpenAs.PO)
        Assert.Equal(2, f.cmbProject.Rows.Count)
        Assert.Equal(2, f.cmbItem.Rows.Count)
        ' The values are typed into the combos' Text, as a user types them, rather than being
        ' picked from the rows.
        f.cmbProject.Text = "P-200"
        f.cmbItem.Text = "MILEAGE"
        f.txtUnits.Text = "15"
        f.cmdOk.PerformClick()
        Assert.True(f.bChg)
        Assert.Equal("P-200", f.sProjectChg)
        Assert.Equal("MILEAGE", f.sitemChg)
        ' MILEAGE comes from the Expense table, and the test expects item type 0 for it.
        Assert.Equal(0, f.sItemTypeChg)
        Assert.Equal(15.0, f.sUnitsChg)
        ' No rate was typed, so the rate is expected back as 0.
        Assert.Equal(0.0, f.sRateChg)
        ' An item typed that is not in the list is returned as typed.
        f = Open(frmPOVBBatchChng._OpenAs.PO)
        ' PERMITS is in neither the Activity nor the Expense table.
        f.cmbItem.Text = "PERMITS"
        f.cmdOk.PerformClick()
        Assert.Equal("PERMITS", f.sitemChg)
    End Sub

    <Fact>
    Public Sub VendorBill_ReturnsTheFormattedMemoAndExtraWorkFlag()
        Dim f As frmPOVBBatchChng = Open(frmPOVBBatchChng._OpenAs.VB)
        ' The font size tool is expected to start at 10.
        Assert.Equal("10", CType(f.TBSpell.Tools("kFontSize"), ComboBoxTool).Text)
        f.txtMemo.Text = "North pier"
        ' The memo text is selected first, so the bold and size tools apply to it.
        f.txtMemo.SelectAll()
        CType(f.TBSpell.Tools("kBold"), StateButtonTool).Checked = True
        ' The RTF control word \fs28 expected below gives the size in half-points, so it stands
        ' for 14 points.
        CType(f.TBSpell.Tools("kFontSize"), ComboBoxTool).SelectedIndex = 3
        ' chkSetXtra asks for the extra-work flag to be changed and optXtraY sets its value. They
        ' come back as bXtraChange and bXtraValue.
        f.chkSetXtra.Checked = True
        f.optXtraY.Checked = True
        f.cmdOk.PerformClick()
        ' sMemo is expected to be RTF: \b turns bold on.
        Assert.Contains("\b", f.sMemo)
        Assert.Contains("\fs28", f.sMemo)
        Assert.True(f.bXtraChange)
        Assert.True(f.bXtraValue)
    End Sub

    <Fact>
    Public Sub UnbilledTimeAndExpense_ListsTheVendorsOpenEntries_AndReturnsTheTickedIDs()
        ' The first entry is the 6-hour row. Each 2-hour entry differs from it in one column: bill
        ' status NULL or 'B', not posted, another vendor, or already on a vendor bill. The later
        ' count shows which of these the dialog keeps.
        Dim sTE As String = "INSERT INTO TimeEntry (TEID, EmployeeID, ProjectID, ActivityID, TEHours, TEBillStatus, TEPosted, VendorBillID) VALUES "
        Sql(sTE & "('{11111111-1111-1111-1111-111111111111}', 'V1', 'P-100', 'DESIGN', 6, 'N', -1, NULL)")
        Sql(sTE & "('{22222222-2222-2222-2222-222222222222}', 'V1', 'P-100', 'DESIGN', 2, NULL, -1, NULL)")
        Sql(sTE & "('{33333333-3333-3333-3333-333333333333}', 'V1', 'P-100', 'DESIGN', 2, 'B', -1, NULL)")
        Sql(sTE & "('{44444444-4444-4444-4444-444444444444}', 'V1', 'P-100', 'DESIGN', 2, 'N', 0, NULL)")
        Sql(sTE & "('{55555555-5555-5555-5555-555555555555}', 'V2', 'P-100', 'DESIGN', 2, 'N', -1, NULL)")
        Sql(sTE & "('{66666666-6666-6666-6666-666666666666}', 'V1', 'P-100', 'DESIGN', 2, 'N', -1, '{99999999-9999-9999-9999-999999999999}')")
        ' Two posted mileage rows are inserted for the vendor, one with an empty billed flag and
        ' one marked 'Y'.
        Sql("INSERT INTO ExpenseLog (ELID, EmployeeID, ProjectID, ExpID, ELUnits, ELBilled, ELPosted) VALUES ('{77777777-7777-7777-7777-777777777777}', 'V1', 'P-200', 'MILEAGE', 120, '', -1)")
        Sql("INSERT INTO ExpenseLog (ELID, EmployeeID, ProjectID, ExpID, ELUnits, ELBilled, ELPosted) VALUES ('{88888888-8888-8888-8888-888888888888}', 'V1', 'P-200', 'MILEAGE', 80, 'Y', -1)")
        Dim f As frmPOVBBatchChng = Open(frmPOVBBatchChng._OpenAs.UNBILLEDTE, "V1")
        ' Three rows in all, time entries and expenses together, are expected for vendor V1.
        Assert.Equal(3, f.gridTEEL.Rows.Count)
        For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In f.gridTEEL.Rows
            ' Every row whose Units is not 2 is ticked. Only the 6-hour time entry and the
            ' 120-unit mileage row can then appear among the returned IDs.
            oRow.Cells("Selected").Value = oRow.Cells("Units").Value <> 2
        Next
        ' This toolbar's key for confirming is "Ok".
        Tool(f, "TBUnbilledTEEL_ToolClick", f.TBUnbilledTEEL, "Ok")
        ' IDs come back wrapped in single quotes, in the form an SQL IN list takes. With one
        ' ticked row of each kind there is no separator to check.
        Assert.Equal("'{11111111-1111-1111-1111-111111111111}'", f._TEIDsSelected)
        Assert.Equal("'{77777777-7777-7777-7777-777777777777}'", f._ELIDsSelected)
    End Sub

End Class
