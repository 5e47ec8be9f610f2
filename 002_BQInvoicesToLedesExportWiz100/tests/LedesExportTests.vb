' Checks the invoice export wizard end to end against a throwaway Jet database. Each test gets its
' own temporary folder and a database built from the BillQuick.sql statements. It fills the
' database with AddInvoices, sets the wizard up through OpenWizard as the host would, and may save
' a code mapping with MapCodes before exporting through Finish. Finish and Click call the wizard's
' private handlers by reflection while a timer closes any modal form that opens, so no run waits
' on a user. Results are read back from the export file, the XML document or the wizard's
' controls, and Dispose removes the folder and the mapping file left in the program folder.
Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Xml
Imports Xunit
Imports BQInvoicesToLedesExportWiz100

''' <summary>
''' LEDES 1998B and LEDES 2000 XML files the wizard writes from invoices in a database made from the
''' schema, and its code mapping.
''' </summary>
Public Class LedesExportTests
    Implements IDisposable

    ''' <summary>
    ''' The Guid in the folder name keeps each test's files apart, since xUnit builds a fresh
    ''' instance for every test.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqledes" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connect As String
    ''' <summary>
    ''' This is declared after dir, so dir is already set when this initializer combines it; the
    ''' same holds for exportFile.
    ''' </summary>
    Private ReadOnly db As String = Path.Combine(dir, "ledes.mdb")
    ''' <summary>
    ''' The 2000 XML export writes beside this path, with the same name and an .xml extension.
    ''' </summary>
    Private ReadOnly exportFile As String = Path.Combine(dir, "export_01012009.lds")

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' These values are written first, so every test starts from the same two stored settings
        ' under REGKEY.
        gp_WritetoReg(REGKEY, "TKFNAme", "False")
        gp_WritetoReg(REGKEY, "txtSeperator", "")
        ' The handle File.Create returns is closed at once, so the file is not held open when the
        ' OleDb connection later opens it.
        File.Create(db).Close()
        connect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db
        Dim schema As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BillQuick.sql"))
        ' The split is on a semicolon that ends a line, because Multiline makes $ match at each
        ' line end. A semicolon inside a line does not split, and empty pieces such as the text
        ' after the last semicolon are skipped.
        For Each sStatement As String In Regex.Split(schema, ";\s*$", RegexOptions.Multiline)
            If sStatement.Trim <> "" Then Run(sStatement)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
        File.Delete(Path.Combine(Application.StartupPath, "LedesActCodeMapping.xml"))
    End Sub

    ''' <summary>
    ''' OleDb binds the ? placeholders by position, so the values must come in placeholder order;
    ''' the p0, p1 names only keep them distinct. Each call opens and closes its own connection.
    ''' </summary>
    Private Sub Run(ByVal sql As String, ByVal ParamArray values As Object())
        Using cn As New OleDbConnection(connect), cmd As New OleDbCommand(sql, cn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("p" & cmd.Parameters.Count, v)
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Invoice 1001 (time with item and main tax, an expense), joint invoice 1002 over two projects, and
    ''' 1003 of a project whose time the mapping summarizes, billed with cents after the whole amounts of the others.
    ''' </summary>
    Private Sub AddInvoices()
        Run("INSERT INTO Company (CoName, CoEmployerID) VALUES ('Smith & Jones LLP', '12-3456789')")
        Run("INSERT INTO Client (ClientID, ClientCompany, ClientOther3, ClientOther4, ClientOther5) VALUES ('ACME', 'Acme Corp', 'Joint work', 'ACME-CM', 'ACME-JOINT')")
        Run("INSERT INTO Client (ClientID, ClientCompany) VALUES ('GLOBEX', 'Globex Inc')")
        Run("INSERT INTO Project (ProjectID, ProjectName, ClientID, MSTNoItemTax, METNoItemTax) VALUES ('ACME:LIT', 'Acme v. Roadrunner', 'ACME', -1, 0)")
        Run("INSERT INTO Project (ProjectID, ProjectName, ClientID) VALUES ('ACME:PAT', 'Acme rocket patent', 'ACME')")
        Run("INSERT INTO Project (ProjectID, ProjectName, ClientID, ProjectOther1) VALUES ('GLOBEX:LEASE', 'Globex office lease', 'GLOBEX', 'GLOBEX-99')")
        Run("INSERT INTO Employee (EmployeeID, EmpFName, EmpLName, EmpTitle) VALUES ('JS', 'John', 'Smith', 'Partner')")
        Run("INSERT INTO Employee (EmployeeID, EmpFName, EmpLName, EmpTitle) VALUES ('MJ', 'Mary', 'Jones', 'Associate')")
        Dim t As Guid() = {Guid.NewGuid(), Guid.NewGuid(), Guid.NewGuid(), Guid.NewGuid()}
        Const sTrans As String = "INSERT INTO TransactionTable (TransactionID, TransactionInvNum, ClientID, ProjectID, EmployeeID, InvoiceDate, TransactionInvDateFrom, TransactionInvDateTo, " &
            "TransactionInvBillAmt, InvRetainerAmtApplied, TransactionJointInv, IsDraft, ServiceAmt, ServiceTaxAmt, MainServiceTaxAmt, ExpAmt, ExpTaxAmt, MainExpenseTaxAmt, TransactionInvDiscount) " &
            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0, ?, ?, ?, ?, 0, ?, 0)"
        ' Invoice 1001's bill of 1060 is made of 900 service (3 h at 200 plus 2 h at 150), 60 item
        ' tax, 45 main service tax, 50 expense (100 copies at 0.5) and 5 main expense tax.
        Run(sTrans, t(0), "1001", "ACME", "ACME:LIT", "JS", #1/31/2009#, #1/1/2009#, #1/31/2009#, 1060, DBNull.Value, 0, 900, 60, 45, 50, 5)
        ' Both rows of 1002 share one number and set TransactionJointInv to 1, and the 550
        ' expected on every joint line is their 150 plus 400.
        Run(sTrans, t(1), "1002", "ACME", "ACME:LIT", "MJ", #2/28/2009#, DBNull.Value, DBNull.Value, 150, DBNull.Value, 1, 150, 0, 0, 0, 0)
        Run(sTrans, t(2), "1002", "ACME", "ACME:PAT", "JS", #2/28/2009#, DBNull.Value, DBNull.Value, 400, DBNull.Value, 1, 400, 0, 0, 0, 0)
        ' 1003 bills 400.25 after a 100 retainer, and the exports expect 500.25, the two added
        ' together.
        Run(sTrans, t(3), "1003", "GLOBEX", "GLOBEX:LEASE", "JS", #3/31/2009#, DBNull.Value, DBNull.Value, 400.25, 100, 0, 400, 0, 0, 0, 0)
        Const sTime As String = "INSERT INTO TimeEntry (TEID, TransactionID, ProjectID, EmployeeID, ActivityID, TEDate, TEHours, TEBillRate, TETax1, TEDescription, TEBill, WUD, TETax2, TETax3) " &
            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, -1, 1, 0, 0)"
        ' The 10 in TETax1 on the 600 of research is the 60 of item tax in invoice 1001.
        Run(sTime, Guid.NewGuid(), t(0), "ACME:LIT", "JS", "RESEARCH", #1/5/2009#, 3, 200, 10, "Research on damages")
        Run(sTime, Guid.NewGuid(), t(0), "ACME:LIT", "MJ", "DRAFT", #1/12/2009#, 2, 150, 0, "Draft complaint")
        Run(sTime, Guid.NewGuid(), t(1), "ACME:LIT", "MJ", "DRAFT", #2/10/2009#, 1, 150, 0, "Draft joint letter")
        Run(sTime, Guid.NewGuid(), t(2), "ACME:PAT", "JS", "RESEARCH", #2/11/2009#, 4, 100, 0, "Patent search")
        Run(sTime, Guid.NewGuid(), t(3), "GLOBEX:LEASE", "JS", "RESEARCH", #3/10/2009#, 2, 200, 0, "Review lease")
        Run("INSERT INTO ExpenseLog (ELID, TransactionID, ProjectID, EmployeeID, ExpID, ELDate, ELUnits, ELCost, ELMarkup, ELBillable, WUD, ELTax1, ELTax2, ELTax3, ELDescription) " &
            "VALUES (?, ?, 'ACME:LIT', 'MJ', 'COPIES', ?, 100, 0.5, 0, -1, 1, 0, 0, 0, 'Copies of exhibits')", Guid.NewGuid(), t(0), #1/20/2009#)
    End Sub

    ''' <summary>
    ''' The wizard as the main window's command starts it, with the invoices chosen.
    ''' </summary>
    Private Function OpenWizard(ByVal Invoices As String) As frmBilllQuickInvoicesToLedesExportMainWiz
        Dim w As New frmBilllQuickInvoicesToLedesExportMainWiz
        w.gs_ConnectString = connect
        w.gs_DataProvider = "JET"
        w.gs_DBDir = db
        w.gs_InvoiceString = Invoices
        ' StartWizard runs before the fields below are set, so the export path and employer ID
        ' given here replace whatever it loads.
        w.StartWizard()
        w.ChkActivityCodeTaskCode.Checked = False
        w.txtLedesExportDatafile.Text = exportFile
        w.txtEmployerID.Text = "12-3456789"
        Return w
    End Function

    ''' <summary>
    ''' Maps ACME's RESEARCH and COPIES to L110 and E101, summarizes GLOBEX:LEASE, and saves them with the
    ''' activity page's Save button.
    ''' </summary>
    Private Sub MapCodes(ByVal w As frmBilllQuickInvoicesToLedesExportMainWiz)
        ' Each row is client, custom code and BillQuick code. Table1 holds activity codes and
        ' Table2 expense codes, as the read-back in the mapping test confirms.
        w.dsMapping.Tables("Table1").Rows.Add("ACME", "L110", "RESEARCH")
        w.dsMapping.Tables("Table2").Rows.Add("ACME", "E101", "COPIES")
        ' This row gives GLOBEX:LEASE a 500 fee with L100 and "Lease work", which the 1998B export
        ' shows as one fee line for 1003 in place of its time entry. Its fifth value is the
        ' SuppressTE flag checked later.
        w.dsMapping.Tables("Project").Rows.Add("GLOBEX:LEASE", Nothing, Nothing, Nothing, True, "F", 1, 500, 0, 500, "Use Billing End Date", "L100", "", "Lease work", "Custom 1", "GLOBEX-99", False, False, "")
        w.tabBQTSWizard.Tabs("kMapAC").Selected = True
        w.cmdSave.PerformClick()
    End Sub

    ''' <summary>
    ''' The Finish tool; the dialogs the export opens (progress, open file) are closed as they show.
    ''' </summary>
    Private Sub Finish(ByVal w As frmBilllQuickInvoicesToLedesExportMainWiz)
        ' cmdFinsh_Click is invoked with no arguments, so it is parameterless, while
        ' cmdBrowse_Click is given Nothing for its sender and e.
        Click(w, "cmdFinsh_Click", Nothing)
    End Sub

    ''' <summary>
    ''' Runs the wizard's handler; the dialogs it opens are closed (cancelled) as they show.
    ''' </summary>
    Private Sub Click(ByVal w As frmBilllQuickInvoicesToLedesExportMainWiz, ByVal handler As String, ByVal args As Object())
        ' A Windows Forms timer ticks on the UI thread, and a modal form keeps pumping messages
        ' there, so the tick runs while the dialog is up. The Using block stops the timer once the
        ' handler returns.
        Using tClose As New Timer With {.Interval = 50}
            AddHandler tClose.Tick, Sub()
                                        ' ToList copies the modal forms first, because closing one
                                        ' changes Application.OpenForms during the loop. Closing a
                                        ' modal form returns Cancel to its caller.
                                        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                            f.Close()
                                        Next
                                    End Sub
            tClose.Start()
            ' NonPublic is needed because the handlers are not public. An exception in a handler
            ' comes back wrapped in a TargetInvocationException.
            GetType(frmBilllQuickInvoicesToLedesExportMainWiz).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, args)
        End Using
    End Sub

    Private Function ExportLines() As String()
        ' Blank lines are dropped, so the indexes the tests use count only records.
        Return File.ReadAllLines(exportFile).Where(Function(l) l <> "").ToArray()
    End Function

    ''' <summary>
    ''' The fields are pipe-separated and each record ends with [], as LEDES 1998B lines do. For
    ''' example, 600 plus 90 tax gives 690, 300 plus 15 gives 315, and 50 plus 5 gives 55. The taxes
    ''' 90 and 15 add up to the 60 and 45 of service tax, and 690 + 315 + 55 = 1060.
    ''' </summary>
    Private ReadOnly invoice1001 As String() = {
        "20090131|1001|ACME|ACME:LIT|1060|20090101|20090131|Acme v. Roadrunner|1|F|3|90|690|20090105|||L110|JS|Research on damages|12-3456789|200|John Smith|PT|ACME[]",
        "20090131|1001|ACME|ACME:LIT|1060|20090101|20090131|Acme v. Roadrunner|2|F|2|15|315|20090112|||DRAFT|MJ|Draft complaint|12-3456789|150|Mary Jones|AS|ACME[]",
        "20090131|1001|ACME|ACME:LIT|1060|20090101|20090131|Acme v. Roadrunner|3|E|100|5|55|20090120||E101||MJ|Copies of exhibits|12-3456789|0.5|Mary Jones|AS|ACME[]"}

    <Fact>
    Public Sub Ledes1998B_ByInvoiceNumber_MapsCodesSummarizesAndJoins()
        AddInvoices()
        Dim w As frmBilllQuickInvoicesToLedesExportMainWiz = OpenWizard("1001 1002 1003")
        MapCodes(w)
        Finish(w)

        Dim lines As String() = ExportLines()
        ' The header comes first, then 1001's three lines, then 1002 and 1003 in invoice number
        ' order.
        Assert.StartsWith("LEDES1998B[]INVOICE_DATE|", lines(0))
        Assert.Equal(invoice1001, lines.Skip(1).Take(3))
        ' For the joint invoice, the matter comes from ACME's ClientOther5, the description from
        ' ClientOther3 and the last field from ClientOther4. With no billing period, both dates
        ' are the invoice date.
        Assert.Equal({
            "20090228|1002|ACME|ACME-JOINT|550|20090228|20090228|Joint work|1|F|1|0|150|20090210|||DRAFT|MJ|Draft joint letter|12-3456789|150|Mary Jones|AS|ACME-CM[]",
            "20090228|1002|ACME|ACME-JOINT|550|20090228|20090228|Joint work|2|F|4|0|400|20090211|||L110|JS|Patent search|12-3456789|100|John Smith|PT|ACME-CM[]",
            "20090331|1003|GLOBEX|GLOBEX-99|500.25|20090331|20090331|Globex office lease|1|F|1|0|500|20090331|L100||||Lease work|12-3456789|500|||GLOBEX[]"},
            lines.Skip(4))
    End Sub

    <Fact>
    Public Sub Ledes1998B_ByDateRange_TakesTheInvoicesOfTheRange()
        AddInvoices()
        ' With Nothing in place of invoice numbers, the date range picks the invoices, and only
        ' 1001 is dated in January 2009.
        Dim w As frmBilllQuickInvoicesToLedesExportMainWiz = OpenWizard(Nothing)
        MapCodes(w)
        w.chkInvDate.Checked = True
        w.ddtStartDate.DateTime = #1/1/2009#
        w.ddtEndDate.DateTime = #1/31/2009#
        ' An invoice whose project has no name is exported with an empty description.
        Run("UPDATE Project SET ProjectName = NULL WHERE ProjectID = 'ACME:LIT'")
        ' The project is changed after the wizard opened, so the expected output shows the export
        ' reading the database at Finish.
        Finish(w)

        ' Skip(1) passes the header, and the rest of the file must equal exactly the three 1001
        ' lines.
        Assert.Equal(invoice1001.Select(Function(l) l.Replace("Acme v. Roadrunner", "")), ExportLines().Skip(1))
    End Sub

    <Fact>
    Public Sub Ledes2000Xml_HasEveryClientWithItsInvoicesMattersFeesAndExpenses()
        AddInvoices()
        Dim w As frmBilllQuickInvoicesToLedesExportMainWiz = OpenWizard("1001 1002 1003")
        MapCodes(w)
        w.rd2kXML.Checked = True
        Finish(w)

        Dim xml As New XmlDocument
        xml.Load(Path.ChangeExtension(exportFile, ".xml"))
        Assert.Equal("Smith & Jones LLP", xml.SelectSingleNode("/LEDESXML/firm/lf_name").InnerText)
        Assert.Equal({"ACME", "GLOBEX"}, xml.SelectNodes("/LEDESXML/client/cl_id").Cast(Of XmlNode).Select(Function(n) n.InnerText))
        ' 1003 sits under GLOBEX, so ACME lists only 1001 and 1002.
        Assert.Equal({"1001", "1002"}, xml.SelectNodes("//client[cl_id='ACME']/invoice/inv_id").Cast(Of XmlNode).Select(Function(n) n.InnerText))
        Dim inv1001 As XmlNode = xml.SelectSingleNode("//invoice[inv_id='1001']")
        Assert.Equal("1060.00", inv1001("inv_total_net_due").InnerText)
        Assert.Equal("20090101", inv1001("inv_start_date").InnerText)
        ' Each line totals as in the 1998B file, taxes included, and the lines add up to the invoice.
        Assert.Equal({"20090105|JS|L110|3.00|200.00|690.00", "20090112|MJ|DRAFT|2.00|150.00|315.00"},
                     inv1001.SelectNodes("matter/fee").Cast(Of XmlNode).Select(Function(n) String.Join("|", n("charge_date").InnerText, n("tk_id").InnerText,
                         n("acca_activity").InnerText, n("units").InnerText, n("rate").InnerText, n("total_amount").InnerText)))
        Assert.Equal("E101", inv1001.SelectSingleNode("matter/expense/acca_expense").InnerText)
        Assert.Equal("55.00", inv1001.SelectSingleNode("matter/expense/total_amount").InnerText)
        ' 690 + 315 + 55 = 1060, the invoice's net due.
        Assert.Equal(1060, inv1001.SelectNodes("matter/*/total_amount").Cast(Of XmlNode).Sum(Function(n) CDbl(n.InnerText)))
        ' Unlike the 1998B lines, the XML keeps the joint invoice's two projects as separate
        ' matters under their own project IDs.
        Assert.Equal({"ACME:LIT", "ACME:PAT"}, xml.SelectNodes("//invoice[inv_id='1002']/matter/lf_matter_id").Cast(Of XmlNode).Select(Function(n) n.InnerText))
        Assert.Equal("Joint work", xml.SelectSingleNode("//invoice[inv_id='1002']/inv_desc").InnerText)
        Assert.Equal("500.25", xml.SelectSingleNode("//invoice[inv_id='1003']/inv_total_net_due").InnerText)
    End Sub

    <Fact>
    Public Sub Ledes2000Xml_ToAFolderThatIsGone_ShowsTheError()
        AddInvoices()
        Dim w As frmBilllQuickInvoicesToLedesExportMainWiz = OpenWizard("1001")
        w.rd2kXML.Checked = True
        ' The "gone" folder is never created, so the write fails and the finish page reports it
        ' instead of the handler throwing.
        w.txtLedesExportDatafile.Text = Path.Combine(dir, "gone", "export.lds")
        Finish(w)

        Assert.Equal("Error!", w.lblFinishMessage.Text)
    End Sub

    <Fact>
    Public Sub ExportFile_SavedNameTakesTodaysDate_CancelledBrowseKeepsTheFile()
        ' The saved file's name has no "_", its folder's has.
        gp_WritetoReg(REGKEY, "BQExportFileName", Path.Combine(dir, "my_docs", "export.lds"))
        Dim w As New frmBilllQuickInvoicesToLedesExportMainWiz With {.gs_ConnectString = connect, .gs_DataProvider = "JET", .gs_DBDir = db}
        w.StartWizard()
        Dim today As String = Path.Combine(dir, "my_docs", "export_" & Format(Now.Date, "MMddyyyy") & ".lds")
        Assert.Equal(today, w.txtLedesExportDatafile.Text)

        Directory.CreateDirectory(Path.Combine(dir, "my_docs"))
        File.WriteAllText(today, "LEDES1998B[]")
        Click(w, "cmdBrowse_Click", {Nothing, Nothing})
        ' Closing the browse must neither rewrite the existing file nor change the chosen path.
        Assert.Equal("LEDES1998B[]", File.ReadAllText(today))
        Assert.Equal(today, w.txtLedesExportDatafile.Text)
    End Sub

    <Fact>
    Public Sub CodeMapping_IsSavedReadBackAndKeyedByCodeAndClient()
        AddInvoices()
        MapCodes(OpenWizard(Nothing))

        ' A new clsDatasetGridmapping reads back what cmdSave stored, so these checks see the
        ' saved mapping rather than the wizard's dataset.
        Dim saved As New clsDatasetGridmapping
        Assert.Equal("L110", saved.CustomActivityCode("RESEARCH", "ACME"))
        ' An unmapped code, or a code mapped only for another client, comes back unchanged.
        Assert.Equal("DRAFT", saved.CustomActivityCode("DRAFT", "ACME"))
        Assert.Equal("RESEARCH", saved.CustomActivityCode("RESEARCH", "GLOBEX"))
        Assert.Equal("E101", saved.CustomExpenseCode("COPIES", "ACME"))
        Assert.True(CBool(saved.Tables("Project").Rows(0)("SuppressTE")))
        ' A second row for the same client and BillQuick code breaks a unique constraint even when
        ' its custom code differs.
        Assert.Throws(Of ConstraintException)(Sub() saved.Tables("Table1").Rows.Add("ACME", "L999", "RESEARCH"))
        Assert.Throws(Of ConstraintException)(Sub() saved.Tables("Table2").Rows.Add("ACME", "E999", "COPIES"))
    End Sub

End Class
