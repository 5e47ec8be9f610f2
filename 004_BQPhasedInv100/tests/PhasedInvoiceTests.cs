/*
 * Each test builds its own Jet database in a fresh temporary folder from the BillQuick.sql schema,
 * seeds one project with three phases and their unbilled work, then drives the wizard form by
 * calling its toolbar handler directly instead of simulating mouse clicks. A timer closes every
 * message box the wizard raises and records its caption, so a test can check which refusal was
 * shown. Results are read back with SQL against the shared connection in mdlGProc, the same
 * connection the wizard itself uses.
 */
extern alias ledes;
using System;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Infragistics.Win.UltraWinGrid;
using Infragistics.Win.UltraWinToolbars;
using Xunit;
using BQPhasedInv100;
using OleDbConnection = ledes::System.Data.OleDb.OleDbConnection;

/// <summary>
/// The wizard driven through its toolbar on a database made from the schema: project P with the
/// phases P-1 and P-2 of client C1 and P-3 of client C2, and their unbilled time and expenses.
/// </summary>
public class PhasedInvoiceTests : IDisposable
{
    private readonly string dir = Path.Combine(Path.GetTempPath(), "bqphased" + Guid.NewGuid().ToString("N"));
    private readonly string connect;
    private readonly FrmPhasedInv wizard;
    /// <summary>
    /// A WinForms timer ticks on the UI thread, and the message loop of a modal box keeps running,
    /// so the tick still fires while a box waits for an answer.
    /// </summary>
    private readonly Timer answer = new Timer { Interval = 100 };
    /// <summary>
    /// Holds the caption of the last box closed; it stays empty when no box appears.
    /// </summary>
    private string answered = "";

    public PhasedInvoiceTests()
    {
        Directory.CreateDirectory(dir);
        string db = Path.Combine(dir, "phased.mdb");
        File.Create(db).Close();
        connect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + db;
        mdlGProc.cnGlobal = new OleDbConnection(connect);
        mdlGProc.cnGlobal.Open();
        mdlGProc.gs_ClosingDate = "01/01/1900";
        // Splits the script at semicolons that end a line, since Multiline makes $ match each line
        // end. The text after the final semicolon comes back as a blank piece.
        foreach (string statement in Regex.Split(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BillQuick.sql")), ";\\s*$", RegexOptions.Multiline))
        {
            if (statement.Trim() != "") Run(statement);
        }
        Run("INSERT INTO Employee (EmployeeID, EmpFName, EmpLName) VALUES ('E1', 'John', 'Smith')");
        Run("INSERT INTO Project (ProjectID, ProjectName, ClientID) VALUES ('P', 'Office', 'C1')");
        // Jet stores true as -1. Only P-1 carries a MainServiceTax of 10, so it is the only phase
        // taxed.
        Run("INSERT INTO Project (ProjectID, ClientID, ParentProjectID, ProjectIsPhase, MainServiceTax, MSTNoItemTax, METNoItemTax) "
            + "VALUES ('P-1', 'C1', 'P', -1, 10, 0, 0), ('P-2', 'C1', 'P', -1, 0, 0, 0), ('P-3', 'C2', 'P', -1, 0, 0, 0)");
        // Each entry is project, hours and rate: P-1 makes 200, P-2 makes 600 and P-3 makes 100.
        foreach (object[] te in new[] { new object[] { "P-1", 2, 100 }, new object[] { "P-2", 3, 200 }, new object[] { "P-3", 1, 100 } })
        {
            Run("INSERT INTO TimeEntry (TEID, ProjectID, TEHours, TEBillRate, TEDate, EmployeeID, ActivityID, TEDescription, TEBill, WUD, TETax1, TETax2, TETax3) "
                + "VALUES (?, ?, ?, ?, ?, 'E1', 'A1', 'Work', -1, 1, 0, 0, 0)", Guid.NewGuid(), te[0], te[1], te[2], DateTime.Today);
        }
        Run("INSERT INTO ExpenseLog (ELID, ProjectID, ELUnits, ELCost, ELMarkup, ELDate, ELBillable, ELTax1, ELTax2, ELTax3) VALUES (?, 'P-2', 1, 50, 10, ?, -1, 0, 0, 0)", Guid.NewGuid(), DateTime.Today);
        wizard = new FrmPhasedInv { fb_AllowToBill = true, fb_AllowRetainer = true, fb_AllowApplyDisc = true };
        wizard.Show();
        // Answers every message box the wizard shows, keeping its caption.
        answer.Tick += (s, e) =>
        {
            // The forms are copied into a list first, because closing a box removes it from
            // OpenForms while the loop is still running.
            foreach (Form box in Application.OpenForms.Cast<Form>().Where(f => f != wizard).ToList())
            {
                answered = box.Text;
                box.Close();
            }
        };
        answer.Start();
    }

    /// <summary>
    /// The connection is closed before the folder is deleted, because the open database file sits
    /// inside that folder.
    /// </summary>
    public void Dispose()
    {
        answer.Dispose();
        wizard.Dispose();
        mdlGProc.cnGlobal.Close();
        Directory.Delete(dir, true);
    }

    /// <summary>
    /// Parameters are unnamed, so they fill the ? placeholders by position.
    /// </summary>
    private void Run(string sql, params object[] values)
    {
        using (DbCommand cmd = mdlGProc.cnGlobal.CreateCommand())
        {
            cmd.CommandText = sql;
            foreach (object v in values)
            {
                DbParameter p = cmd.CreateParameter();
                p.Value = v;
                cmd.Parameters.Add(p);
            }
            cmd.ExecuteNonQuery();
        }
    }

    private DataTable Query(string sql)
    {
        DataTable table = new DataTable();
        using (DbCommand cmd = mdlGProc.cnGlobal.CreateCommand())
        {
            cmd.CommandText = sql;
            table.Load(cmd.ExecuteReader());
        }
        return table;
    }

    private void Click(string key) => wizard.TB_ToolClick(wizard.TB, new ToolClickEventArgs(wizard.TB.Tools[key], null));

    private string Page => wizard.TabPhasedInv.SelectedTab.Key;

    /// <summary>Chooses project P, leaves the given phases unticked and goes on to the bills.</summary>
    private void StepToBills(params string[] untick)
    {
        wizard.cmbProjectID.Value = "P";
        Click("kNext");
        Click("kNext");
        // Unticking ProjectIsPhase leaves that phase off the joint invoice.
        foreach (UltraGridRow phase in wizard.PhasedGrid.Rows.Where(r => untick.Contains(r.Cells["ProjectID"].Text)))
        {
            phase.Cells["ProjectIsPhase"].Value = false;
        }
        Click("kNext");
    }

    private decimal Bill(string projectID, string column) =>
        Convert.ToDecimal(((DataTable)wizard.JointGrid.DataSource).Select("ProjectID = '" + projectID + "'")[0][column]);

    [Fact]
    public void TwoPhases_MakeOneJointInvoice_ThatTheLedesExportFinds()
    {
        StepToBills("P-3");
        Click("kNext");
        Click("kFinish");

        DataTable rows = Query("SELECT ProjectID, TransactionInvNum, TransactionJointInv, TransactionInvBillAmt, MainServiceTaxAmt, ExpAmt FROM TransactionTable ORDER BY ProjectID");
        // P-1 bills 200 plus tax 20, which gives 220. P-2 bills 600 plus the expense of 50 marked
        // up by 10 percent (55), which gives 655.
        Assert.Equal(new[] { "P-1 1 1 220 20 0", "P-2 1 1 655 0 55" },
            rows.Rows.Cast<DataRow>().Select(r => string.Join(" ", r.ItemArray.Select(v => v is string ? v : Convert.ToDecimal(v).ToString("0.##")))));
        // The three time statuses come first, then the expense's. The unticked P-3 entry stays
        // blank, which leaves the double space.
        Assert.Equal("P P  P", string.Join(" ", Query("SELECT TEBillStatus FROM TimeEntry UNION ALL SELECT ELBilled FROM ExpenseLog").Rows.Cast<DataRow>().Select(r => r[0])));

        // 002 lists joint invoices (TransactionJointInv <> 0) by number.
        DataTable joint = Query("SELECT Max(transactionTable.TransactionInvNum) AS TransactionInvNum, Sum(transactionTable.TransactionInvBillAmt) AS TransactionInvBillAmt "
            + "FROM transactionTable WHERE (((transactionTable.TransactionInvNum)<>'0')) And (transactionTable.IsDraft=0 Or transactionTable.IsDraft Is Null) And "
            + "(transactionTable.PayID=\"\" Or transactionTable.PayID Is Null) AND (transactionTable.TransactionJointInv<>0) GROUP BY transactionTable.TransactionInvNum;");
        // Both phases share invoice 1, and their amounts sum to 220 + 655 = 875.
        Assert.Equal("1 875", joint.Rows[0][0] + " " + Convert.ToDecimal(joint.Rows[0][1]).ToString("0.##"));
    }

    [Theory]
    [InlineData("Message", "")]
    [InlineData("Warning", "P-2,P-3")]
    public void PhasesOfDifferentClientsOrFewerThanTwo_AreRefused(string message, string untick)
    {
        // Splitting "" gives a single empty key that matches no phase, so all three phases stay
        // ticked and the mix of clients C1 and C2 triggers "Message". Splitting "P-2,P-3" leaves
        // P-1 alone and triggers "Warning".
        StepToBills(untick.Split(','));

        Assert.Equal(message, answered);
        Assert.Equal("TabPage3", Page);
        Assert.Equal(0, Query("SELECT * FROM TransactionTable").Rows.Count);
    }

    [Fact]
    public void InvoiceDatedOnTheClosingDate_IsRefused()
    {
        // Today's date is passed as the closing date, so an invoice dated today falls on it.
        mdlGProc.gs_ClosingDate = DateTime.Today.ToString();
        StepToBills("P-3");
        Click("kNext");

        Assert.Equal("BillQuick Phased Invoice Wizard", answered);
        Assert.Equal("TabPage4", Page);
    }

    [Fact]
    public void MainServiceTax_IsCappedAtItsCeiling()
    {
        wizard.decMSTCeil = 5;
        StepToBills("P-3");

        // The tax drops from 20 to the ceiling of 5, so the billed amount falls by 15 to 205.
        Assert.Equal(220, Bill("P-1", "AmtBillable"));
        Assert.Equal(5, Bill("P-1", "MainServiceTaxAmt"));
        Assert.Equal(205, Bill("P-1", "AmtBilled"));
    }

    [Fact]
    public void GoingBackFromTheBills_TakesBackTheJournal()
    {
        StepToBills("P-3");
        // Reaching the bills has already journalled the P-1 and P-2 time entries.
        Assert.Equal(2, Query("SELECT * FROM TimeEntry WHERE TransactionID IS NOT NULL").Rows.Count);

        Click("kPrevious");

        Assert.Equal("TabPage3", Page);
        Assert.Equal(0, Query("SELECT * FROM TransactionTable").Rows.Count);
        Assert.Equal(0, Query("SELECT TEID FROM TimeEntry WHERE TransactionID IS NOT NULL UNION ALL SELECT ELID FROM ExpenseLog WHERE TransactionID IS NOT NULL").Rows.Count);
    }
}
