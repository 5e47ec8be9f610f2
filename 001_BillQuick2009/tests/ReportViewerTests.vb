Imports System.IO
Imports System.Reflection
Imports Xunit
Imports BillQuick2009
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' The report viewer's commands (frmRptView) on the placeholder reports that ship with the program,
''' over a database made from the schema holding invoice 1001 of project P-100.
''' </summary>
Public Class ReportViewerTests
    Inherits DialogTestBase

    ''' <summary>
    ''' Both folders are the ones beside the test host, and each ends in a separator so file names
    ''' can be appended directly.
    ''' </summary>
    Public Sub New()
        gs_ReportDir = Path.Combine(AppPath, "Reports") & Path.DirectorySeparatorChar
        gs_InvoiceDir = Path.Combine(AppPath, "Invoices") & Path.DirectorySeparatorChar
        gb_NonMdi = True
        ' The report list is rebuilt before the rows below are added. The closing test reads
        ' ReportList by file name.
        gp_UpdateReportListTable()
        ' The project names its invoice template. The double-click test expects the invoice
        ' viewer's caption to be this file's name.
        Sql("INSERT INTO Project (ProjectID, ProjectInvoiceFile) VALUES ('P-100', 'Hourly Invoices\Hourly Invoice.rpc')")
        ' Invoice 1001 gets two time entries and one expense, and invoice 1002 gets one time
        ' entry. These give the counts of 2 and 1 the drill-down test expects after filtering to
        ' 1001.
        Sql("INSERT INTO TransactionTable (TransactionID, TransactionInvNum, ProjectID) VALUES ('{11111111-1111-1111-1111-111111111111}', '1001', 'P-100')")
        Sql("INSERT INTO TransactionTable (TransactionID, TransactionInvNum, ProjectID) VALUES ('{22222222-2222-2222-2222-222222222222}', '1002', 'P-100')")
        Sql("INSERT INTO TimeEntry (TEID, ProjectID, TEDate, TEHours, TransactionID) VALUES ('{A0000000-0000-0000-0000-000000000001}', 'P-100', #03/02/2009#, 4, '{11111111-1111-1111-1111-111111111111}')")
        Sql("INSERT INTO TimeEntry (TEID, ProjectID, TEDate, TEHours, TransactionID) VALUES ('{A0000000-0000-0000-0000-000000000002}', 'P-100', #03/10/2009#, 3, '{11111111-1111-1111-1111-111111111111}')")
        Sql("INSERT INTO TimeEntry (TEID, ProjectID, TEDate, TEHours, TransactionID) VALUES ('{A0000000-0000-0000-0000-000000000003}', 'P-100', #03/06/2009#, 2, '{22222222-2222-2222-2222-222222222222}')")
        Sql("INSERT INTO ExpenseLog (ELID, ProjectID, ELDate, ELCost, TransactionID) VALUES ('{B0000000-0000-0000-0000-000000000001}', 'P-100', #03/05/2009#, 60, '{11111111-1111-1111-1111-111111111111}')")
    End Sub

    ''' <summary>Previews AR Aging (invoice line, Payments subreport) for invoice 1001 in the viewer.</summary>
    Private Shared Function Preview() As frmRptView
        ' Previews ("PV") the aging report with a selection formula limited to invoice 1001. The
        ' remaining arguments are left empty, zero, False or Nothing.
        gp_PrintReportNET("PV", Path.Combine(AppPath, "Reports", "Aging", "AR Aging.rpt"), "{TransactionTable.TransactionInvNum} = '1001'", 0, Nothing, Nothing, "", False, "", False, Nothing, "")
        ' Last takes the newest viewer, because drill-downs open further viewers on top of earlier
        ' ones.
        Return Application.OpenForms.OfType(Of frmRptView).Last
    End Function

    Private Shared Function Report(ByVal f As frmRptView) As ReportDocument
        ' The viewer's ReportSource is cast back to the loaded ReportDocument, so tests can
        ' inspect sort fields, report objects and subreports.
        Return CType(f.CrystalReportViewer1.ReportSource, ReportDocument)
    End Function

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        ' Yields each child followed by all of its descendants, recursively, so labels and buttons
        ' nested at any depth are found.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>A click (two for a double-click) on the report object showing that text.</summary>
    Private Shared Sub ClickItem(ByVal f As frmRptView, ByVal Text As String, Optional ByVal Clicks As Integer = 1)
        ' Last is taken, so where several labels show the same text, the one that comes last in
        ' the depth-first walk is clicked.
        Dim lbl As Label = AllControls(f).OfType(Of Label).Last(Function(l) l.Text = Text)
        ' OnMouseDown is protected, so it is reached through reflection. Clicks is passed as the
        ' click count, with 2 standing for a double-click.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lbl, {New MouseEventArgs(MouseButtons.Left, Clicks, 0, 0, 0)})
    End Sub

    ''' <summary>Runs Action while the modal dialogs it opens are answered in turn: Fill, then a click on the next of Answers.</summary>
    Private Shared Sub Answering(ByVal Action As Action, ByVal Answers As String(), Optional ByVal Fill As Action(Of Form) = Nothing)
        ' The timer ticks every 100 ms while Action sits blocked inside a modal dialog's message
        ' loop.
        Dim tmr As New Timer With {.Interval = 100}
        ' Each modal form is answered once. Without this set, a dialog still closing would be
        ' clicked again on the next tick and consume the next answer.
        Dim answered As New HashSet(Of Form)
        Dim iNext As Integer = 0
        AddHandler tmr.Tick, Sub()
                                 ' The topmost dialog is taken as the last modal form in
                                 ' OpenForms.
                                 Dim d As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                                 ' Once every answer is used, further dialogs are left alone.
                                 If d Is Nothing OrElse iNext >= Answers.Length OrElse Not answered.Add(d) Then Exit Sub
                                 If Fill IsNot Nothing Then Fill(d)
                                 ' First throws when no button carries that caption, which fails
                                 ' the test inside the tick.
                                 Dim b As Button = AllControls(d).OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = Answers(iNext))
                                 iNext += 1
                                 ' The click is posted with BeginInvoke, so the tick handler
                                 ' returns before the dialog closes and Action resumes, rather
                                 ' than nesting the click inside the tick.
                                 d.BeginInvoke(New Action(AddressOf b.PerformClick))
                             End Sub
        tmr.Start()
        Try
            Action()
        Finally
            ' The timer is stopped in Finally, so a failing Action does not leave it running into
            ' the next test.
            tmr.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SortDescending_SortsByTheFieldChosen()
        Dim f As frmRptView = Preview()
        ' The second entry of the sort-field list is chosen before sorting descending.
        CType(f.TB.Tools("kCmbSort"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = 1
        Tool(f, "TB_ToolClick", f.TB, "kSortD")
        Assert.Equal(SortDirection.DescendingOrder, Report(f).DataDefinition.SortFields(0).SortDirection)
        ' After a descending sort, the descending button is expected disabled and the ascending
        ' one enabled.
        Assert.False(f.TB.Tools("kSortD").SharedProps.Enabled)
        Assert.True(f.TB.Tools("kSort").SharedProps.Enabled)
    End Sub

    <Fact>
    Public Sub ModifyItemFont_ChangesOnlyTheObjectClickedInTheSubreport()
        Dim f As frmRptView = Preview()
        ' The double-click opens the Payments subreport, and the single click then selects its
        ' title object.
        ClickItem(f, "[Subreport Payments]", 2)
        ClickItem(f, "Payments Received")
        ' Fill sets the font dialog to 14-point monospace before OK is pressed.
        Answering(Sub() Tool(f, "TB_ToolClick", f.TB, "kModifyFont"), {"OK"}, Sub(d) f.FontDialog1.Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 14))
        Dim oTitle As TextObject = Report(f).Subreports("Payments").ReportDefinition.ReportObjects("Title")
        Assert.Equal(14, oTitle.Font.SizeInPoints)
        ' The main report's Invoice object is expected to keep 10 points, so only the clicked
        ' subreport object changed.
        Assert.Equal(10, CType(Report(f).ReportDefinition.ReportObjects("Invoice"), TextObject).Font.SizeInPoints)
    End Sub

    <Fact>
    Public Sub EmailAsExcel_LeavesTheMessageWithTheReportInTheOutbox()
        ' XDG_DATA_HOME points at the test folder, where the sent message is expected in an Outbox
        ' folder. The variable is cleared at the end.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", dir)
        Dim f As frmRptView = Preview()
        Tool(f, "TB_ToolClick", f.TB, "kMSExcel")
        ' Single requires exactly one email form to be open.
        Dim fMail As frmGlobalEmail = Application.OpenForms.OfType(Of frmGlobalEmail).Single
        Assert.Equal("AR Aging", fMail.utxtSubject.Text)
        fMail.txtTo.Text = "ann@example.com"
        fMail.txtMessage.Text = "The aging of invoice 1001."
        fMail.cmdSend.PerformClick()
        Dim sMessage As String = File.ReadAllText(Directory.GetFiles(Path.Combine(dir, "Outbox")).Single)
        Assert.Contains("To: ann@example.com", sMessage)
        Assert.Contains("The aging of invoice 1001.", sMessage)
        ' The attachment name is expected to come from the report title plus .xls.
        Assert.Contains("filename=""AR Aging.xls""", sMessage)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Nothing)
    End Sub

    <Fact>
    Public Sub DoubleClicks_OpenTheInvoiceThenItsTimeAndExpenses()
        ' A double-click on the invoice number in the aging preview opens that invoice in a new
        ' viewer, captioned with the project's invoice file name.
        ClickItem(Preview(), "Invoice 1001", 2)
        Dim fInvoice As frmRptView = Application.OpenForms.OfType(Of frmRptView).Last
        Assert.Equal("Hourly Invoice.rpc", fInvoice.Text)
        ClickItem(fInvoice, "Professional Services", 2)
        ' FilteredInRowCount counts the rows left after filtering. Invoice 1001 has two time
        ' entries and one expense.
        Assert.Equal(2, frmTimeCard.DefInstance.gridTE.Rows.FilteredInRowCount)
        ClickItem(fInvoice, "Expenses", 2)
        Assert.Equal(1, frmExpLog.DefInstance.gridEl.Rows.FilteredInRowCount)
        ClickItem(fInvoice, "Account Summary", 2)
        Assert.Equal("Account Transaction", Application.OpenForms.OfType(Of frmRptView).Last.Text)
    End Sub

    <Fact>
    Public Sub ClosingAChangedReport_SavesItAsACustomReportWithItsSecurity()
        ' A security row ties AR Aging to EMP01. The saved custom report is expected to receive a
        ' matching row.
        Sql("INSERT INTO ReportControl (ReportControlID, ReportID, EmployeeID) SELECT '{D0000000-0000-0000-0000-000000000001}', ReportID, 'EMP01' FROM ReportList WHERE ReportFileName = 'AR Aging.rpt'")
        Dim f As frmRptView = Preview()
        ' The report folder is switched only after the preview, so the original is loaded from the
        ' shipped folder and the custom copy is saved under the test folder.
        gs_ReportDir = dir & Path.DirectorySeparatorChar
        CType(f.TB.Tools("kCmbSort"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = 1
        Tool(f, "TB_ToolClick", f.TB, "kSortD")
        ' Closing a changed report asks whether to save; the answer is Yes. The save dialog then
        ' gets a report name and file name before OK.
        Answering(Sub() f.Close(), {"Yes", "OK"}, Sub(d)
                                                      If TypeOf d Is frmSaveReport Then CType(d, frmSaveReport).txtReportName.Text = "Aging by Invoice" : CType(d, frmSaveReport).txtFileName.Text = "Aging by Invoice"
                                                  End Sub)
        ' The new ReportList row is expected in the Custom group, with .rpt added to the typed
        ' file name.
        Dim sNewID As String = gf_ExecuteQueryScalar("SELECT ReportID FROM ReportList WHERE ReportName = 'Aging by Invoice' AND ReportFileName = 'Aging by Invoice.rpt' AND ReportGroup = 'Custom'", Nothing)
        Assert.Equal("EMP01", gf_ExecuteQueryScalar("SELECT EmployeeID FROM ReportControl WHERE ReportID = '" & sNewID & "'", Nothing))
        Dim rpt As New ReportDocument
        ' The saved file is reloaded from disk to confirm that the descending sort was written
        ' into it.
        rpt.Load(Path.Combine(dir, "Saved Reports", "Aging by Invoice.rpt"))
        Assert.Equal(SortDirection.DescendingOrder, rpt.DataDefinition.SortFields(0).SortDirection)
    End Sub

End Class
