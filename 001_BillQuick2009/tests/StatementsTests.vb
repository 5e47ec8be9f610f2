Imports System.IO
Imports Microsoft.Win32
Imports Xunit
Imports BillQuick2009
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Statements (frmStatements) opened from the main window's Reports menu: the selection and group
''' formulas the criteria make, the statement report they preview, and the right to open it.
''' </summary>
Public Class StatementsTests
    Implements IDisposable

    ''' <summary>
    ''' Where frmStatements stores its state. Dispose deletes the whole subtree, so one test's
    ''' choices do not reach the next.
    ''' </summary>
    Private Const FormKey As String = "SOFTWARE\BRINOMEX\BQ100\frmStatements"
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqst" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(dir)
        AppPath = AppDomain.CurrentDomain.BaseDirectory
        ' A trailing separator is appended. The expected report paths below are built with
        ' Path.Combine from this same folder.
        gs_ReportDir = Path.Combine(AppPath, "Reports") & Path.DirectorySeparatorChar
        gs_DataProvider = "JET"
        gs_UserID = "SUPERVISOR"
        gb_NonMdi = True
        ' Filled after gs_UserID is set and before any menu item is used.
        gp_fillSecurityArrays()
        gp_CreateDatabase(Path.Combine(dir, "st.mdb"))
        gf_AfterConnection60(Nothing, "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "st.mdb"))
        gf_ExecuteQuery("INSERT INTO Client (ClientID, ClientCompany) VALUES ('ACME', 'Acme'), ('BRIGHT', 'Bright'), ('CEDAR', 'Cedar')", Nothing)
        gf_ExecuteQuery("INSERT INTO Project (ProjectID, ProjectName) VALUES ('P1', 'Warehouse'), ('P2', 'Clinic')", Nothing)
        gf_ExecuteQuery("INSERT INTO Employee (EmployeeID, EmpLName) VALUES ('EMP01', 'Archer'), ('EMP02', 'Baker')", Nothing)
        ' Left False so the menu handler called in OpenStatements acts on the tool click.
        frmMain.DefInstance.fb_IgnoreToolClick = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied with ToList first, because closing a form changes the collection
        ' being walked.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        ' The security test turns this on. Resetting it keeps later tests on the unsecured path.
        gb_SecurityOn = False
        gp_cnGlobal(False)
        Registry.CurrentUser.DeleteSubKeyTree(FormKey, False)
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Reports, Statements... in the main window; the Statements screen it opened, if any.</summary>
    Private Shared Function OpenStatements() As frmStatements
        With frmMain.DefInstance
            .Show()
            ' Calls the toolbar's handler directly with the args for mnuStatements, as a click on
            ' that tool would.
            .mnuView(.MainMenu, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(.MainMenu.Tools("mnuStatements"), Nothing))
        End With
        ' Returns Nothing when the menu opened no Statements screen, as happens when the user
        ' lacks the right.
        Return Application.OpenForms.OfType(Of frmStatements).LastOrDefault
    End Function

    ''' <summary>Ticks the items of those IDs in the drop-down check list of that editor.</summary>
    Private Shared Sub PickItems(ByVal f As frmStatements, ByVal List As Control, ByVal ParamArray IDs() As String)
        ' The first Button found under the editor opens its drop-down list of IDs.
        ReportsTests.AllControls(List).OfType(Of Button).First().PerformClick()
        For Each dr As DataRow In CType(f.Grid1.DataSource, DataTable).Rows
            ' The first column holds the ID. Setting Sel to -1 (Jet's True) ticks the row.
            If IDs.Contains(dr(0)) Then dr("Sel") = -1
        Next
        ' Grid1 is hosted in a ToolStripDropDown; closing it ends the pick.
        CType(f.Grid1.Parent, ToolStripDropDown).Close()
    End Sub

    ''' <summary>Previews; the lines the viewer shows of the report.</summary>
    Private Function Preview(ByVal f As frmStatements) As String()
        ReportsTests.AllControls(f).OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Text = "Preview").PerformClick()
        Dim rpt As ReportDocument = Application.OpenForms.OfType(Of frmRptView).Last.CrystalReportViewer1.ReportSource
        ' Exports the previewed report to a file and returns its lines. The first six list the
        ' report file, its tables, the formulas and the parameters.
        rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, Path.Combine(dir, "shown.txt"))
        Return File.ReadAllLines(Path.Combine(dir, "shown.txt"))
    End Function

    <Fact>
    Public Sub ClientStatement_AsOfDateChosenClientsBalanceAndAging()
        Dim f As frmStatements = OpenStatements()
        f.optStatDate.Checked = True
        ' The as-of option yields one upper bound, "<= Date(...)", on InvoiceDate.
        f.cmbStatDate.Value = New Date(2009, 3, 7)
        f.optClientFilter.Checked = True
        ' The ticked clients go into PARAM1 and are matched with IN, not written into the formula.
        PickItems(f, f.txtDiscrete1, "ACME", "CEDAR")
        f.chkBalanceCheck.Checked = True
        ' The balance is checked per invoice, so it lands in the group selection formula: billed
        ' minus retainage, less payments applied, must exceed 150.
        f.txtBalance.Text = "150"
        f.chkAging.Checked = True
        ' The aging value becomes "{@Age} > 45" in the record selection.
        f.txtAging.Text = "45"
        Assert.Equal({"Report: " & Path.Combine(gs_ReportDir, "Client", "Statement(by client).rpt"), "Tables: TransactionTable, Client, Project", _
                      "Record selection formula: ({TransactionTable.InvoiceDate} <=(Date(2009,03,07) )) AND ({TransactionTable.ClientID} IN {?PARAM1}) AND ({@Age} > 45 )", _
                      "Group selection formula: (sum({@InvBillAmtMinusRetainage},{TransactionTable.TransactionInvNum}) - " & _
                      "sum({TransactionTable.TransactionPayAmtApplied},{TransactionTable.TransactionInvNum}) > 150)", _
                      "Parameters:", "    PARAM1 = ACME, CEDAR"}, Preview(f).Take(6))
    End Sub

    <Fact>
    Public Sub ProjectStatement_RangeProjectsManagersAndStatus_UntickedListAddsNothing()
        Dim f As frmStatements = OpenStatements()
        ' The range option yields both bounds, ">=" on the from date and "<=" on the to date.
        f.OptStatRangeDate.Checked = True
        f.dateFrom1.Value = New Date(2009, 1, 1)
        f.dateTo1.Value = New Date(2009, 1, 31)
        ' The client filter is chosen but no client is ticked, so the expected formula has no
        ' ClientID clause and no PARAM1.
        f.optClientFilter.Checked = True
        f.optProjectFilter.Checked = True
        PickItems(f, f.txtDiscrete2, "P2")
        f.optManagerFilter.Checked = True
        PickItems(f, f.txtDiscrete3, "EMP01")
        ' Each status box adds an upper-cased comparison, on Client.Status and on
        ' Project.ProjectStatus.
        f.ChkActiveClients.Checked = True
        f.ChkInActiveProjects.Checked = True
        ' Choosing by project switches the report file to "Statement(by project).rpt".
        f.optProjectStat.Checked = True
        ' A ticked balance whose amount was cleared adds nothing.
        f.chkBalanceCheck.Checked = True
        f.txtBalance.Text = ""
        Assert.Equal({"Report: " & Path.Combine(gs_ReportDir, "Client", "Statement(by project).rpt"), "Tables: TransactionTable, Client, Project", _
                      "Record selection formula: ({TransactionTable.InvoiceDate} >=(Date(2009,01,01) ) AND {TransactionTable.InvoiceDate} <=(Date(2009,01,31) ))" & _
                      " AND ({TransactionTable.ProjectID} IN {?PARAM2}) AND ({Project.EmployeeID} IN {?PARAM3})" & _
                      " AND (ucase({Client.Status})='ACTIVE') AND (ucase({Project.ProjectStatus})='INACTIVE')", _
                      "Parameters:", "    PARAM2 = P2", "    PARAM3 = EMP01"}, Preview(f).Take(6))
    End Sub

    <Fact>
    Public Sub UserWithoutStatementsRight_GetsNoStatementsScreen()
        gb_SecurityOn = True
        gs_UserID = "ANN"
        ' Turns on security for a user other than SUPERVISOR and clears slot 4 of the reports
        ' rights array, so the menu opens no Statements form.
        gi_ReportsMenuStandardSec(4) = 0
        ReportsTests.Answering(Sub() Assert.Null(OpenStatements()))
    End Sub

End Class
