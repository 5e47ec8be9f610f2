Imports System.IO
Imports Microsoft.Win32
Imports Xunit
Imports BillQuick2009
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Reports (frmReports): the report list, the selection formula the filters make, memorized
''' reports, the right to read reports and the date shortcuts, on a database made from the schema
''' with the report folders that ship with the program.
''' </summary>
Public Class ReportsTests
    Implements IDisposable

    ''' <summary>
    ''' The form keeps its settings under this key. It is deleted before and after each test so no
    ''' saved layout or filter carries over.
    ''' </summary>
    Private Const FormKey As String = "SOFTWARE\BRINOMEX\BQ100\frmReports"
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqrpt" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The delete comes before the form first opens, so settings left by an earlier run cannot
        ' affect the list or the filters.
        Registry.CurrentUser.DeleteSubKeyTree(FormKey, False)
        AppPath = AppDomain.CurrentDomain.BaseDirectory
        gs_ReportDir = Path.Combine(AppPath, "Reports") & Path.DirectorySeparatorChar
        gs_DataProvider = "JET"
        gs_UserID = "SUPERVISOR"
        gb_NonMdi = True
        ' Fills the security arrays, including gi_ReportsSec, which the read-right test then
        ' changes.
        gp_fillSecurityArrays()
        gp_CreateDatabase(Path.Combine(dir, "rpt.mdb"))
        gf_AfterConnection60(Nothing, "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "rpt.mdb"))
        ' The report list is built after the connection opens, since it is a table in the new
        ' database.
        gp_UpdateReportListTable()
        ' Three employees are seeded for the employee filters and picks.
        gf_ExecuteQuery("INSERT INTO Employee (EmployeeID, EmpLName) VALUES ('EMP01', 'Archer')", Nothing)
        gf_ExecuteQuery("INSERT INTO Employee (EmployeeID, EmpLName) VALUES ('EMP02', 'Baker')", Nothing)
        gf_ExecuteQuery("INSERT INTO Employee (EmployeeID, EmpLName) VALUES ('EMP03', 'Cole')", Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms are closed from a copied list because closing removes them from OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        ' gb_SecurityOn is a shared global that the read-right test turns on, so it is reset here.
        gb_SecurityOn = False
        gp_cnGlobal(False)
        Registry.CurrentUser.DeleteSubKeyTree(FormKey, False)
        Directory.Delete(dir, True)
    End Sub

    Friend Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>Runs Action while each dialog it opens is answered: the name dialog with Name, a message with the button Answer.</summary>
    Friend Shared Sub Answering(ByVal Action As Action, Optional ByVal Name As String = "", Optional ByVal Answer As String = "OK")
        Dim tmr As New Timer With {.Interval = 100}
        Dim answered As New HashSet(Of Form)
        AddHandler tmr.Tick, Sub()
                                 ' The topmost modal form is answered once. A frmReportPanel first
                                 ' gets Name typed into it.
                                 Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                                 If f Is Nothing OrElse Not answered.Add(f) Then Exit Sub
                                 If TypeOf f Is frmReportPanel Then CType(f, frmReportPanel).txtName.Text = Name
                                 ' Unlike ClickTool, the caption must equal Answer exactly, with
                                 ' no ampersand stripping. The click is posted with BeginInvoke so
                                 ' the tick returns first.
                                 f.BeginInvoke(New Action(AddressOf AllControls(f).OfType(Of Button).First(Function(b) b.Text = Answer).PerformClick))
                             End Sub
        tmr.Start()
        Try
            Action()
        Finally
            tmr.Stop()
        End Try
    End Sub

    ''' <summary>A click on the toolbar button of that caption.</summary>
    Private Shared Sub ClickTool(ByVal f As Form, ByVal Caption As String)
        ' Searches the items of every ToolStrip nested in the form. First throws when no item has
        ' that caption.
        AllControls(f).OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Text.Replace("&", "") = Caption).PerformClick()
    End Sub

    ''' <summary>Shows Reports with the report of that group and name picked, as a click does.</summary>
    Private Shared Function OpenReport(ByVal Group As String, ByVal Report As String) As frmReports
        Dim f As frmReports = frmReports.DefInstance
        f.Show()
        ' The group row is found by the text of its first cell, then the report row inside that
        ' group's first child band.
        Dim row = f.gridFileList.Rows.First(Function(r) r.Cells(0).Text = Group).ChildBands(0).Rows.First(Function(r) r.Cells(0).Text = Report)
        ' Clearing the earlier selection, then activating and selecting the row, reproduces a
        ' user's pick.
        f.gridFileList.Selected.Rows.Clear()
        row.Activated = True
        row.Selected = True
        Return f
    End Function

    ''' <summary>Ticks the items of those IDs in the first discrete filter's list.</summary>
    Private Shared Sub PickItems(ByVal f As frmReports, ByVal ParamArray IDs() As String)
        ' Discrete mode is chosen, and the button inside txtDiscrete1 opens the drop-down list
        ' bound to Grid1.
        f.optDiscrete1.Checked = True
        AllControls(f.txtDiscrete1).OfType(Of Button).First().PerformClick()
        For Each dr As DataRow In CType(f.Grid1.DataSource, DataTable).Rows
            ' Rows whose first column matches one of the IDs get Sel set to -1.
            If IDs.Contains(dr(0)) Then dr("Sel") = -1
        Next
        ' Closing the drop-down ends the pick, and the text box then shows a count such as "1
        ' Items Selected".
        CType(f.Grid1.Parent, ToolStripDropDown).Close()
    End Sub

    ''' <summary>Previews and returns what the viewer shows of the report.</summary>
    Private Shared Function Preview(ByVal f As frmReports) As ReportDocument
        ClickTool(f, "Preview")
        ' The newest viewer is read, since Preview opens a new one.
        Return CType(Application.OpenForms.OfType(Of frmRptView).Last.CrystalReportViewer1.ReportSource, ReportDocument)
    End Function

    <Fact>
    Public Sub ReportList_FromTheDatabaseAndFromTheFolders()
        ' A report in a folder of its own is listed, and opens, as a custom report.
        Dim sFolder As String = Path.Combine(AppPath, "Reports", "Marketing")
        ' The extra folder and its copied report are created in the shipped Reports folder and
        ' deleted in Finally, so other tests see the usual list.
        Directory.CreateDirectory(sFolder)
        File.Copy(Path.Combine(AppPath, "Reports", "Client", "Client List.rpt"), Path.Combine(sFolder, "Campaigns.rpt"))
        Try
            gp_UpdateReportListTable()
            ' A report whose system flag is empty is listed, and so are all the others.
            gf_ExecuteQuery("UPDATE ReportList SET IsSystemReport = NULL WHERE ReportName = 'Campaigns'", Nothing)
            Assert.EndsWith("Campaigns.rpt", Preview(OpenReport("Custom", "Campaigns")).FileName)
            Dim f As frmReports = frmReports.DefInstance
            ' A function is used so the row is looked up again after the view changes.
            Dim timeExpense = Function() f.gridFileList.Rows.First(Function(r) r.Cells(0).Text = "TimeExpense").ChildBands(0).Rows(0)
            ' The file name is in the third cell in the default view and in the first cell in the
            ' legacy view.
            Assert.Equal("Time Expense Detail.rpt", timeExpense().Cells(2).Text)
            f.chkLegacyView.Checked = True
            ' The legacy view is expected to show 16 group rows.
            Assert.Equal(16, f.gridFileList.Rows.Count)
            Assert.Equal("Time Expense Detail.rpt", timeExpense().Cells(0).Text)
        Finally
            Directory.Delete(sFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Preview_DateRangeAndPickedItems_MakeTheSelectionFormula()
        Dim f As frmReports = OpenReport("TimeExpense", "Time Expense Detail")
        Dim sFile As String = Path.Combine(dir, "shown.txt")
        f.cmbField1.Text = "Time Expense Date"
        f.cmbDate1.Text = "Last Year"
        f.cmbField3.Text = "Employee ID"
        f.chk3.Checked = True
        PickItems(f, "EMP01", "EMP03")
        Dim rpt As ReportDocument = Preview(f)
        ' "Last Year" covers 1 January to 31 December of the previous year. The year is computed
        ' at run time, so the test holds in any year.
        Dim y As Integer = Today.Year - 1
        ' Conditions are wrapped in brackets and joined by two spaces and AND. Picked items go in
        ' through the parameter PARAM3 rather than being written into the formula.
        Assert.Equal("({TimeExpense.TEDate} >= Date(" & y & ", 1, 1) AND {TimeExpense.TEDate} <= Date(" & y & ", 12, 31))  AND ({Employee.EmployeeID} IN {?PARAM3})", _
                     rpt.DataDefinition.RecordSelectionFormula)
        ' The exported file is read back as lines and is expected to list the parameter values on
        ' one line.
        rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, sFile)
        Assert.Contains("    PARAM3 = EMP01, EMP03", File.ReadAllLines(sFile))
    End Sub

    <Fact>
    Public Sub RangeFilters_QuoteTextCompareFlagsAndAmountsAsNumbers()
        Dim f As frmReports = OpenReport("TimeExpense", "Time Expense Detail")
        ' A text range is expected with its bounds quoted.
        f.cmbField3.Text = "Employee ID" : f.cmbFrom3.Text = "EMP01" : f.cmbTo3.Text = "EMP02" : f.chk3.Checked = True
        ' A flag range entered as 0 to -1 is expected ordered as -1 to 0, unquoted.
        f.cmbField4.Text = "Activity Billable" : f.cmbFrom4.Text = "0" : f.cmbTo4.Text = "-1" : f.chk4.Checked = True
        ' Amounts are expected unquoted. opt5o joins the fifth condition with OR instead of AND.
        f.cmbField5.Text = "Time Expense Bill Rate" : f.cmbFrom5.Text = "100" : f.cmbTo5.Text = "150" : f.chk5.Checked = True
        f.opt5o.Checked = True
        Assert.Equal("({Employee.EmployeeID} >= 'EMP01' AND {Employee.EmployeeID} <= 'EMP02')  AND ({Activity.ActivityBillable} >= -1 AND {Activity.ActivityBillable} <= 0)" & _
                     "  OR ({TimeExpense.TEBillRate} >= 100 AND {TimeExpense.TEBillRate} <= 150)", Preview(f).DataDefinition.RecordSelectionFormula)
    End Sub

    <Fact>
    Public Sub MemorizedReport_SavesReloadsAndDeletes()
        Dim f As frmReports = OpenReport("TimeExpense", "Time Expense Detail")
        f.cmbField1.Text = "Time Expense Date"
        f.cmbDate1.Text = "Last Month"
        f.cmbField3.Text = "Employee ID"
        f.chk3.Checked = True
        PickItems(f, "EMP02")
        ' The name dialog opened by cmdNew is filled with "Staff" and confirmed with OK.
        Answering(Sub() f.cmdNew.PerformClick(), "Staff")
        ' Discrete picks are stored as "BQE_DISCRETE^" followed by the picked IDs.
        Assert.Equal("BQE_DISCRETE^EMP02", gf_ExecuteQueryScalar("SELECT Q3From FROM Query WHERE QueryName = 'Staff'", Nothing))
        ' Saving is expected to add the name as the first memorized report in the main menu.
        Assert.Equal("Staff", frmMain.DefInstance.MainMenu.Tools("mnuMemorizedReport0").SharedProps.Caption)

        f.Close()
        f = frmReports.DefInstance
        f.Show()
        ' Loading the memorized report restores the field, the date shortcut and the picks.
        f.fp_LoadQuery("Staff")
        Assert.Equal("Time Expense Date", f.cmbField1.Text)
        Assert.Equal("Last Month", f.cmbDate1.Text)
        Assert.Equal("1 Items Selected", f.txtDiscrete1.Text)
        ' Subtracting today's day number lands on the last day of the month before; on the 15th,
        ' for example, going back 15 days does this. "Last Month" runs from the 1st of that month
        ' to that day.
        Dim dEnd As Date = Today.AddDays(-Today.Day)
        Assert.Equal("({TimeExpense.TEDate} >= Date(" & dEnd.Year & ", " & dEnd.Month & ", 1) AND {TimeExpense.TEDate} <= Date(" & dEnd.Year & ", " & dEnd.Month & ", " & dEnd.Day & _
                     "))  AND ({Employee.EmployeeID} IN {?PARAM3})", Preview(f).DataDefinition.RecordSelectionFormula)

        ' Delete asks for confirmation, answered with Yes.
        Answering(Sub() f.cmdDelete.PerformClick(), Answer:="Yes")
        Assert.Equal("0", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Query", Nothing))
        Assert.Equal("", f.cmbQueryName.Text)
        ' With no memorized report left, the menu entry is expected disabled.
        Assert.False(frmMain.DefInstance.MainMenu.Tools("mnuMemorizedReports").SharedProps.Enabled)
    End Sub

    <Fact>
    Public Sub UserWithoutReadRight_GetsNoReportsScreen()
        ' Security is switched on for a non-supervisor user, and the first reports right is set to
        ' 0.
        gb_SecurityOn = True
        gs_UserID = "ANN"
        gi_ReportsSec(0) = 0
        ' Creating the default instance is expected to throw CustomException, with any box
        ' answered OK, and to leave no Reports form open.
        Answering(Sub() Assert.Throws(Of CustomException)(Function() frmReports.DefInstance))
        Assert.Empty(Application.OpenForms.OfType(Of frmReports))
    End Sub

    <Fact>
    Public Sub DateShortcuts_GiveTheirPeriod()
        Dim dFrom, dTo As Date
        ' Gives the first day of the current quarter: in month 8, (7 \ 3) * 3 + 1 = 7, so the
        ' quarter starts on 1 July.
        Dim dQuarter As New Date(Today.Year, ((Today.Month - 1) \ 3) * 3 + 1, 1)
        gp_selStaticDate("Last Quarter", dFrom, dTo)
        ' "Last Quarter" runs from three months before that first day to the day before it.
        Assert.Equal({dQuarter.AddMonths(-3), dQuarter.AddDays(-1)}, {dFrom, dTo})
        gp_selStaticDate("This Month to Date", dFrom, dTo)
        Assert.Equal({New Date(Today.Year, Today.Month, 1), Today}, {dFrom, dTo})
        ' The week is set to begin on Sunday before "Last Week" is asked for.
        gf_ExecuteQuery("INSERT INTO BQSTable (ParamName, ParamValue) VALUES ('WEEKWEEKBEGINDAY', 'SUNDAY')", Nothing)
        gp_selStaticDate("Last Week", dFrom, dTo)
        ' DayOfWeek counts Sunday as 0, so Today minus DayOfWeek is this week's Sunday. On a
        ' Wednesday (3), last week runs from 10 days ago to 4 days ago.
        Assert.Equal({Today.AddDays(-CInt(Today.DayOfWeek) - 7), Today.AddDays(-CInt(Today.DayOfWeek) - 1)}, {dFrom, dTo})
    End Sub

End Class
