Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Xunit
Imports BQPTIntegration100
Imports BQPTIntegration100.BQSyncSettings
Imports BQPTIntegration100.MakeConnections

' The tests drive windows, which Mono's WinForms draws on one thread only, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The sync settings window over a database made from the schema and a company of the accounting
''' program's stand-in (a folder of CSV lists under PEACHTREE_DATAPATH).
''' </summary>
Public Class SyncSettingsTests
    Implements IDisposable

    ''' <summary>
    ''' The "N" format writes the GUID as 32 hex digits with no dashes. Each test instance therefore
    ''' gets its own folder and never shares files with another run.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqpt" & Guid.NewGuid().ToString("N"))
    Private ReadOnly company As String = Path.Combine(dir, "Acme")
    Private ReadOnly connection As New clsConnection

    ''' <summary>
    ''' xUnit builds a new instance for each fact, so every test starts with fresh CSV files and a
    ''' fresh database.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(company)
        ' Account 40500 is marked Active "No". The list test expects only 10000, 11000 and 40000
        ' in the income combo, and only 10000 in the cash combo.
        File.WriteAllLines(Path.Combine(company, "chart.csv"), {"Account ID,Account Description,Account Type,Active,Account Name",
            "10000,Petty Cash,0,Yes,Cash", "11000,Receivables,1,Yes,AR", "40000,Consulting,21,Yes,Income", "40500,Old Income,21,No,Old"})
        File.WriteAllLines(Path.Combine(company, "items.csv"), {"Item ID,Item Description,Item Class", "CONSULT,Consulting,6", "MILEAGE,Mileage,1"})
        ' Job 1001 has two rows, one per phase. The list test still expects each job ID to appear
        ' once.
        File.WriteAllLines(Path.Combine(company, "jobs.csv"), {"Job ID,Job Description,Phase ID", "1001,Town Hall,DESIGN", "1001,Town Hall,BUILD", "1002,Pier,DESIGN"})
        ' The variable is set for the whole process and points at the parent folder of the company
        ' folder.
        Environment.SetEnvironmentVariable("PEACHTREE_DATAPATH", dir)
        Dim db As String = Path.Combine(dir, "bq.mdb")
        ' Close releases the handle that File.Create returns before the connection uses the path.
        File.Create(db).Close()
        clsSyncSettings.gs_ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db
        connection.OpenBQConnection(True)
        Dim schema As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BillQuick.sql"))
        ' Multiline makes $ match at each line end, so the script is split only at semicolons that
        ' end a line. Blank pieces, such as the one after the last semicolon, are skipped.
        For Each sStatement As String In Regex.Split(schema, ";\s*$", RegexOptions.Multiline)
            If sStatement.Trim <> "" Then clsDatabaseLibrary.gf_ExecuteQueryScalar(sStatement, cnGlobal)
        Next
        ' Employee AA is the one the payroll settings are saved against in the restart test.
        clsDatabaseLibrary.gf_ExecuteQueryScalar("INSERT INTO Employee (EmployeeID, EmpFName, EmpLName, IsSub) VALUES ('AA', 'Ann', 'Adams', 0)", cnGlobal)
    End Sub

    ''' <summary>
    ''' Both connections are closed before the folder, which holds the database file, is deleted
    ''' recursively.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        connection.ClosePTConnection()
        connection.CloseBQConnection()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>The window as the host opens it, shown.</summary>
    Private Function OpenSettings() As clsSyncSettings
        ' The PT connection is opened for each window, and the restart test closes it between the
        ' two windows.
        connection.OpenPTConnection()
        Dim frm As New clsSyncSettings(cnGlobal, PTApplication)
        frm.Show()
        Return frm
    End Function

    ''' <summary>Clicks the toolbar button; message boxes it raises are answered with their first button.</summary>
    Private Shared Sub ClickTool(ByVal frm As Form, ByVal caption As String)
        ' A Windows Forms Timer ticks on the UI thread while messages are pumped, which includes a
        ' message box's modal loop. Every 300 ms, each open form other than frm gets its leftmost
        ' button clicked.
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, Sub()
                                    ' ToList copies OpenForms first, because a click that closes a
                                    ' form changes the collection.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f IsNot frm Then f.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First().PerformClick()
                                    Next
                                End Sub
        answer.Start()
        ' Only tool strips that are direct children of frm's own controls are searched.
        For Each strip As ToolStrip In frm.Controls.Cast(Of Control)().SelectMany(Function(c) c.Controls.OfType(Of ToolStrip)())
            For Each item As ToolStripItem In strip.Items
                ' The ampersand is stripped from each item's text, so an item captioned "&Save"
                ' matches "Save".
                If item.Text.Replace("&", "") = caption Then item.PerformClick()
            Next
        Next
        answer.Stop()
    End Sub

    <Fact>
    Public Sub ConnectedCompany_FillsListsFromItsExports()
        Using frm As clsSyncSettings = OpenSettings()
            frm.txtCoName.Text = company
            ' Open loads the combos from the company's CSV exports.
            frm.cmdOpen.PerformClick()

            Assert.Equal({"10000", "11000", "40000"}, frm.cmbActivityGLIncomeAcct.Rows.Select(Function(r) r.Cells(0).Text))
            Assert.Equal({"10000"}, frm.cmbPaymentCashAcct.Rows.Select(Function(r) r.Cells(0).Text))
            Assert.Equal({"CONSULT"}, frm.cmbG2a.Rows.Select(Function(r) r.Cells(0).Text))
            ' Choosing entry 5 of lstGetItems refills cmbG2a with jobs.
            frm.lstGetItems.SelectedIndex = 5
            Assert.Equal({"1001", "1002"}, frm.cmbG2a.Rows.Select(Function(r) r.Cells("Job ID").Text))
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettings_ShowAgainAfterRestart()
        Using frm As clsSyncSettings = OpenSettings()
            frm.txtCoName.Text = company
            frm.cmdOpen.PerformClick()
            frm.lstSendItems.SelectedIndex = 4
            frm.Opt2b.Checked = True
            frm.cmb2a.Text = "CITY"
            frm.lstGetItems.SelectedIndex = 0
            frm.optg2b.Checked = True
            frm.cmbG2a.Text = "CONSULT"
            frm.cmbActivityGLIncomeAcct.Text = "40000"
            ' The payroll controls are on the fifth tab (index 4), which is selected before they
            ' are set.
            frm.UltraTabControl1.SelectedTab = frm.UltraTabControl1.Tabs(4)
            frm.cmbEmpPayroll.Text = "AA"
            frm.cmbPayrollItems3.Text = "7"
            frm.cmbFlag.Text = "Flag2"
            ' Add records the row for AA before Save writes the settings.
            frm.cmdAdd.PerformClick()
            ClickTool(frm, "Save")
        End Using
        ' Closing the PT connection makes the second window open it afresh, as it would after a
        ' restart.
        connection.ClosePTConnection()

        Using frm As clsSyncSettings = OpenSettings()
            Assert.Equal(company, frm.txtCoName.Text)
            ' Each list entry shows its own option and combo, so the index is chosen again before
            ' those are checked.
            frm.lstSendItems.SelectedIndex = 4
            Assert.True(frm.Opt2b.Checked)
            Assert.Equal("CITY", frm.cmb2a.Text)
            frm.lstGetItems.SelectedIndex = 0
            Assert.Equal("CONSULT", frm.cmbG2a.Text)
            Assert.Equal("40000", frm.cmbActivityGLIncomeAcct.Text)
            frm.cmbEmpPayroll.Text = "AA"
            ' The employee's drop-down is opened and closed after AA is set. The test then expects
            ' AA's saved payroll item and flag to show.
            frm.cmbEmpPayroll.ToggleDropdown()
            frm.cmbEmpPayroll.ToggleDropdown()
            Assert.Equal("7", frm.cmbPayrollItems3.Text)
            Assert.Equal("Flag2", frm.cmbFlag.Text)
        End Using
    End Sub

End Class
