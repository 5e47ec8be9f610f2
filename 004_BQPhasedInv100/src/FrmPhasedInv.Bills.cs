/*
 * Runs a wizard that builds one joint invoice from the phases of a project. cmbProjectID offers
 * the projects that have phases, fp_FillPhasegrid lists the chosen project's phases in PhasedGrid,
 * and fp_GenerateBills turns each ticked phase into a bill row of JointGrid. For each bill it also
 * writes a journal row to TransactionTable and links the phase's unbilled time entries and
 * expenses of the period to that row. btnFinish_Click then gives the bills ticked B one shared
 * invoice number and marks their entries billed. A bill row and its journal row share one GUID,
 * held in column G, so JointGrid must be filled by fp_GenerateBills before Finish reads it back.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Infragistics.Win.UltraWinGrid;
using Infragistics.Win.UltraWinToolbars;

namespace BQPhasedInv100
{
    public partial class FrmPhasedInv : System.Windows.Forms.Form
    {
        /// <summary>The host's labels for projects: [0] is the singular label.</summary>
        public string[] gs_Project_NewLabels = { "Project" };

        /// <summary>The user's rights, set by the host: process invoices, apply retainers, apply discounts.</summary>
        public bool fb_AllowToBill, fb_AllowRetainer, fb_AllowApplyDisc;

        /// <summary>Ceilings of the main service tax and the main expense tax of one bill, set by the host; 0 means none.</summary>
        public decimal decMSTCeil, decMETCeil;

        /// <summary>JointGrid's columns, in the order it shows them.</summary>
        private const string JointColumns = "Bill,ProjectID,ClientID,InvDate,AmtBilled,Discount,Retainer,AmtNextDue,AmtBillable,Hrs,"
            + "ServiceAmt,ServiceTaxAmt,ExpAmt,ExpTaxAmt,Exp,PercentComplete,AmtPaid,AmtOwed,ContractType,ContractAmount,FixedFeeAmt,"
            + "ExtraAmount,ExtraAmountBilledtoDate,ExtraTaxAmount,ExtraExpAmount,ExtraExpTaxAmount,ExtraTaxAmtBilledToDate,"
            + "ExtraExpAmountBilledToDate,ExtraExpTaxAmtBilledToDate,RetainageAmt,RetainageTillDate,RetAvail,ClientRetAvail,ProjMgr,"
            + "ProjJointFlag,G,Description,Joint,Row,BillSched,BSDCounter,Memo,Memo2,RetApply,CliConID,MainServiceTaxAmt,"
            + "MainExpenseTaxAmt,TotalLabour,TotalExpense,ServiceAmtBilledtoDate,ExpAmtBilledtoDate,ServiceTaxAmtBilledToDate,WUD";
        /// <summary>
        /// Each list starts and ends with a comma so a key is matched as a whole name: ",Exp," is
        /// found in JointFlags but ",ExpAmt," is not, so ExpAmt stays decimal. Columns in no list
        /// become decimal, except InvDate, which is DateTime.
        /// </summary>
        private const string JointTexts = ",G,Description,ContractType,ProjMgr,BillSched,Memo,Memo2,CliConID,ClientID,ProjectID,";
        /// <summary>
        /// Columns of this list are typed bool in fp_GenerateBills; Bill is the B tick that
        /// btnFinish_Click selects on.
        /// </summary>
        private const string JointFlags = ",Bill,Joint,ProjJointFlag,RetApply,Exp,";
        /// <summary>
        /// In fp_GenerateBills, only these columns are left editable in JointGrid; every other
        /// column is set to NoEdit.
        /// </summary>
        private const string JointEditable = ",Bill,InvDate,Discount,Retainer,";

        /// <summary>A phase's unbilled time entries and expenses dated in the billing period.</summary>
        private const string TimeWhere = " WHERE ProjectID = ? AND TEDate >= ? AND TEDate < ? AND (TEBillStatus IS NULL OR TEBillStatus = '' OR TEBillStatus = 'N')";
        /// <summary>
        /// Both filters take the same three parameters in order: the phase's ProjectID, the first
        /// day of the period, and the day after its last day. Because that upper bound is
        /// exclusive, entries dated anywhere on the last day are still included.
        /// </summary>
        private const string ExpenseWhere = " WHERE ProjectID = ? AND ELDate >= ? AND ELDate < ? AND (ELBilled IS NULL OR ELBilled = '' OR ELBilled = 'N')";

        public FrmPhasedInv()
        {
            InitializeComponent();
            // The period starts by default on 1 January of the current year.
            dtpFromDate.Value = new DateTime(DateTime.Today.Year, 1, 1);
        }

        /// <summary>The projects that have phases, to choose from.</summary>
        private void FrmPhasedInv_Load(object sender, EventArgs e)
        {
            // The subquery keeps only projects named as ParentProjectID by some other project, so
            // projects without phases are not offered.
            cmbProjectID.DataSource = mdlGProc.gf_GetDataTable(null, "SELECT ProjectID, ProjectName FROM Project WHERE ProjectID IN (SELECT ParentProjectID FROM Project) ORDER BY ProjectID");
        }

        internal void TB_ToolClick(object sender, ToolClickEventArgs e)
        {
            // Keys come from the toolbar tools set up in InitializeComponent; a key not listed
            // here is ignored.
            switch (e.Tool.Key)
            {
                case "kHelp":
                    btnHelp_Click();
                    break;
                case "kCancel":
                    btnCancel_Click();
                    break;
                case "kGridFit":
                    btnGridFit_Click();
                    break;
                case "kPrevious":
                    btnPrevious_Click();
                    break;
                case "kNext":
                    btnNext_Click();
                    break;
                case "kFinish":
                    btnFinish_Click();
                    break;
            }
        }

        /// <summary>Lists the phases of the chosen project in PhasedGrid; only the tick (ProjectIsPhase) can be changed.</summary>
        private void fp_FillPhasegrid()
        {
            // gf_GetDataTable gets a table whose ProjectIsPhase column is already bool, and
            // fp_GenerateBills later reads that tick through Conversions.ToBoolean.
            DataTable phases = new DataTable();
            phases.Columns.Add("ProjectIsPhase", typeof(bool));
            PhasedGrid.DataSource = mdlGProc.gf_GetDataTable(phases, "SELECT ProjectIsPhase, ProjectID, ProjectName, ClientID FROM Project WHERE ParentProjectID = ? ORDER BY ProjectID", cmbProjectID.Value);
            foreach (UltraGridColumn column in PhasedGrid.DisplayLayout.Bands[0].Columns)
            {
                // Every column except the tick is made read-only, so the user can only choose
                // which phases to bill.
                column.CellActivation = column.Key == "ProjectIsPhase" ? Activation.AllowEdit : Activation.NoEdit;
            }
            PhasedGrid.DisplayLayout.Bands[0].Columns["ProjectIsPhase"].Header.Caption = "Bill";
        }

        /// <summary>
        /// Makes the bill of each ticked phase in JointGrid: the amounts of its unbilled time entries
        /// and expenses of the billing period, item taxes, the project's main taxes (capped by the
        /// ceilings) and what was billed and paid before. Each bill is written to the journal, a
        /// TransactionTable row without invoice number (its TransactionID in column G), with the
        /// entries it takes linked to it; fp_DeleteJournalRecord takes it back.
        /// </summary>
        private void fp_GenerateBills()
        {
            DataTable bills = new DataTable();
            foreach (string key in JointColumns.Split(','))
            {
                // Example: "InvDate" becomes DateTime, "Joint" bool, "Memo" string, and "Hrs"
                // decimal.
                DataColumn column = bills.Columns.Add(key, key == "InvDate" ? typeof(DateTime) : JointFlags.Contains("," + key + ",") ? typeof(bool)
                    : JointTexts.Contains("," + key + ",") ? typeof(string) : typeof(decimal));
                if (column.DataType == typeof(decimal))
                {
                    // A zero default lets decimal columns that no line below sets, such as
                    // Discount or Retainer, read as 0 rather than DBNull.
                    column.DefaultValue = 0m;
                }
            }
            // dateTo is one day after the chosen end date, to serve as the exclusive upper bound
            // in TimeWhere and ExpenseWhere; for example, an end date of 31 March gives entries
            // dated before 1 April.
            DateTime dateFrom = dtpFromDate.Value.Date, dateTo = dtpToDate.Value.Date.AddDays(1);
            foreach (UltraGridRow phase in PhasedGrid.Rows)
            {
                if (!Conversions.ToBoolean(phase.Cells["ProjectIsPhase"].Value))
                {
                    continue;
                }
                string projectID = phase.Cells["ProjectID"].Text;
                // Rows[0] expects the phase to exist in Project, which holds because PhasedGrid
                // was filled from that table.
                DataRow project = mdlGProc.gf_GetDataTable(null, "SELECT ProjectName, ProjectConType, EmployeeID, ClientID, MainServiceTax, MainExpenseTax, MSTNoItemTax, METNoItemTax FROM Project WHERE ProjectID = ?", projectID).Rows[0];
                decimal hours = 0, service = 0, serviceTax = 0, expense = 0, expenseTax = 0;
                DataTable entries = mdlGProc.gf_GetDataTable(null, "SELECT TEHours, TEBillRate, WUD, TETax1, TETax2, TETax3, TEBill FROM TimeEntry" + TimeWhere, projectID, dateFrom, dateTo);
                foreach (DataRow entry in entries.Rows)
                {
                    // Entries with a zero or null TEBill are left out of the bill's sums.
                    if (fp_Amount(entry["TEBill"]) == 0)
                    {
                        continue;
                    }
                    // A null WUD counts as 1. Example: 2 hours at a rate of 50 with WUD 1.1 give
                    // 110; with TETax1 5 and TETax2 2, the item tax is 110 × 7 / 100 = 7.70.
                    decimal amount = fp_Amount(entry["TEHours"]) * fp_Amount(entry["TEBillRate"]) * (entry["WUD"] is DBNull ? 1 : fp_Amount(entry["WUD"]));
                    hours += fp_Amount(entry["TEHours"]);
                    service += amount;
                    serviceTax += amount * (fp_Amount(entry["TETax1"]) + fp_Amount(entry["TETax2"]) + fp_Amount(entry["TETax3"])) / 100;
                }
                DataTable expenses = mdlGProc.gf_GetDataTable(null, "SELECT ELUnits, ELCost, ELMarkup, ELTax1, ELTax2, ELTax3, ELBillable FROM ExpenseLog" + ExpenseWhere, projectID, dateFrom, dateTo);
                foreach (DataRow entry in expenses.Rows)
                {
                    if (fp_Amount(entry["ELBillable"]) == 0)
                    {
                        continue;
                    }
                    // ELMarkup is a percentage on top of cost. Example: 3 units at 20 with a 10
                    // markup give 3 × 20 × 1.1 = 66.
                    decimal amount = fp_Amount(entry["ELUnits"]) * fp_Amount(entry["ELCost"]) * (1 + fp_Amount(entry["ELMarkup"]) / 100);
                    expense += amount;
                    expenseTax += amount * (fp_Amount(entry["ELTax1"]) + fp_Amount(entry["ELTax2"]) + fp_Amount(entry["ELTax3"])) / 100;
                }
                // The sums are rounded only after all entries are added, so each line keeps its
                // full precision until then.
                service = Math.Round(service, 2);
                serviceTax = Math.Round(serviceTax, 2);
                expense = Math.Round(expense, 2);
                expenseTax = Math.Round(expenseTax, 2);
                // The main taxes are charged on the amounts with their item taxes, unless the project leaves those out.
                decimal mainServiceTax = Math.Round((service + (fp_Amount(project["MSTNoItemTax"]) != 0 ? 0 : serviceTax)) * fp_Amount(project["MainServiceTax"]) / 100, 2);
                // Example: service 110, item tax 7.70 and MainServiceTax 10 give 11.77; if
                // MSTNoItemTax is non-zero, the base is 110 and the tax is 11.00.
                decimal mainExpenseTax = Math.Round((expense + (fp_Amount(project["METNoItemTax"]) != 0 ? 0 : expenseTax)) * fp_Amount(project["MainExpenseTax"]) / 100, 2);
                decimal billable = service + serviceTax + mainServiceTax + expense + expenseTax + mainExpenseTax;
                string strMST = mainServiceTax.ToString(), strMET = mainExpenseTax.ToString(), strBillAmt = billable.ToString();
                // The three amounts go to fp_ApplyTaxCeiling as strings and are read back with
                // Convert.ToDecimal. Whatever comes back fills MainServiceTaxAmt,
                // MainExpenseTaxAmt and AmtBilled, while AmtBillable keeps the sum computed above.
                fp_ApplyTaxCeiling(ref strMST, ref strMET, ref strBillAmt);
                // Journal rows carry invoice number '0', so they are not counted as billed before.
                // SUM over no rows gives NULL, which fp_Amount turns into 0.
                DataRow billed = mdlGProc.gf_GetDataTable(null, "SELECT SUM(ServiceAmt) AS ServiceAmt, SUM(ExpAmt) AS ExpAmt, SUM(ServiceTaxAmt) AS ServiceTaxAmt, SUM(TransactionInvBillAmt) AS BillAmt FROM TransactionTable WHERE ProjectID = ? AND TransactionInvNum <> '0' AND PayID IS NULL", projectID).Rows[0];
                decimal paid = fp_Amount(mdlGProc.gf_GetDataTable(null, "SELECT SUM(TransactionPayAmtApplied) FROM TransactionTable WHERE ProjectID = ? AND PayID IS NOT NULL", projectID).Rows[0][0]);

                DataRow bill = bills.NewRow();
                bill["G"] = Guid.NewGuid().ToString();
                bill["Bill"] = true;
                bill["Joint"] = true;
                bill["ProjJointFlag"] = true;
                bill["RetApply"] = false;
                // Exp is true when the period has any expense row at all, including those skipped
                // as not billable.
                bill["Exp"] = expenses.Rows.Count > 0;
                // Row is the 0-based position of the bill, because the count is taken before the
                // row is added.
                bill["Row"] = bills.Rows.Count;
                bill["WUD"] = 1m;
                bill["ProjectID"] = projectID;
                bill["ClientID"] = phase.Cells["ClientID"].Value;
                bill["Description"] = project["ProjectName"];
                bill["ContractType"] = project["ProjectConType"];
                bill["ProjMgr"] = project["EmployeeID"];
                bill["InvDate"] = dtpInvDate.Value.Date;
                bill["Hrs"] = hours;
                bill["ServiceAmt"] = bill["TotalLabour"] = service;
                bill["ServiceTaxAmt"] = serviceTax;
                bill["MainServiceTaxAmt"] = Convert.ToDecimal(strMST);
                bill["ExpAmt"] = bill["TotalExpense"] = expense;
                bill["ExpTaxAmt"] = expenseTax;
                bill["MainExpenseTaxAmt"] = Convert.ToDecimal(strMET);
                bill["AmtBillable"] = billable;
                bill["AmtBilled"] = Convert.ToDecimal(strBillAmt);
                bill["ServiceAmtBilledtoDate"] = fp_Amount(billed["ServiceAmt"]);
                bill["ExpAmtBilledtoDate"] = fp_Amount(billed["ExpAmt"]);
                bill["ServiceTaxAmtBilledToDate"] = fp_Amount(billed["ServiceTaxAmt"]);
                bill["AmtPaid"] = paid;
                // Example: 1,000 billed before and 600 paid give 400 owed; with this bill's 200,
                // AmtNextDue becomes 600.
                bill["AmtOwed"] = fp_Amount(billed["BillAmt"]) - paid;
                bill["AmtNextDue"] = (decimal)bill["AmtOwed"] + (decimal)bill["AmtBilled"];
                bills.Rows.Add(bill);

                // The journal row gets the GUID as TransactionID, invoice number '0' and IsDraft
                // -1. btnFinish_Click later finds it by that GUID.
                mdlGProc.gf_ExecuteQuery("INSERT INTO TransactionTable (TransactionID, TransactionInvNum, TransactionDate, InvoiceDate, TransactionInvDateFrom, TransactionInvDateTo, "
                    + "EmployeeID, ClientID, ProjectID, TransactionInvBillAmt, ServiceAmt, ServiceTaxAmt, MainServiceTaxAmt, ExpAmt, ExpTaxAmt, MainExpenseTaxAmt, IsDraft, LastUpdated) "
                    + "VALUES (?, '0', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, -1, ?)", bill["G"], bill["InvDate"], bill["InvDate"], dateFrom, dtpToDate.Value.Date,
                    bill["ProjMgr"], bill["ClientID"], projectID, bill["AmtBilled"], service, serviceTax, bill["MainServiceTaxAmt"], expense, expenseTax, bill["MainExpenseTaxAmt"], DateTime.Now);
                // Same filter as the query above, so the entries read for this bill get its
                // TransactionID, and btnFinish_Click can mark them billed through it.
                mdlGProc.gf_ExecuteQuery("UPDATE TimeEntry SET TransactionID = ?" + TimeWhere, bill["G"], projectID, dateFrom, dateTo);
                mdlGProc.gf_ExecuteQuery("UPDATE ExpenseLog SET TransactionID = ?" + ExpenseWhere, bill["G"], projectID, dateFrom, dateTo);
            }
            JointGrid.DataSource = bills;
            foreach (UltraGridColumn column in JointGrid.DisplayLayout.Bands[0].Columns)
            {
                column.CellActivation = JointEditable.Contains("," + column.Key + ",") ? Activation.AllowEdit : Activation.NoEdit;
                // Decimal columns show two places and InvDate shows a short date; the remaining
                // columns get no format.
                column.Format = column.Key == "InvDate" ? "d" : bills.Columns[column.Key].DataType == typeof(decimal) ? "0.00" : null;
            }
            JointGrid.DisplayLayout.Bands[0].Columns["Bill"].Header.Caption = "B";
        }

        /// <summary>
        /// Writes the joint invoice: the bills ticked B get the next invoice number and are marked
        /// joint, and their time entries and expenses are marked billed; the other bills are taken back.
        /// </summary>
        private void btnFinish_Click()
        {
            // This commits a pending cell edit, such as a B tick still in edit mode, to the
            // DataTable before Select reads it.
            JointGrid.UpdateData();
            // One number is taken for the whole run, so every ticked bill ends up on the same
            // invoice.
            string invoiceNumber = fp_NextInvoiceNumber();
            foreach (DataRow bill in ((DataTable)JointGrid.DataSource).Select("Bill = True"))
            {
                mdlGProc.gf_ExecuteQuery("UPDATE TransactionTable SET TransactionInvNum = ?, TransactionJointInv = 1, IsDraft = 0, TransactionDate = ?, InvoiceDate = ?, "
                    + "TransactionInvBillAmt = ?, TransactionInvDiscount = ?, InvRetainerAmtApplied = ?, LastUpdated = ? WHERE TransactionID = ?",
                    invoiceNumber, bill["InvDate"], bill["InvDate"], bill["AmtBilled"], bill["Discount"], bill["Retainer"], DateTime.Now, bill["G"]);
                // 'P' removes these entries from TimeWhere and ExpenseWhere, so a later run does
                // not bill them again.
                mdlGProc.gf_ExecuteQuery("UPDATE TimeEntry SET TEBillStatus = 'P' WHERE TransactionID = ?", bill["G"]);
                mdlGProc.gf_ExecuteQuery("UPDATE ExpenseLog SET ELBilled = 'P' WHERE TransactionID = ?", bill["G"]);
            }
            // This runs after the ticked journal rows have been given their invoice number.
            mdlGProc.fp_DeleteJournalRecord(JointGrid);
            MessageBox.Show("Joint invoice " + invoiceNumber + " has been created.", "BillQuick Phased Invoice Wizard", MessageBoxButtons.OK, MessageBoxIcon.Information);
            this.Close();
        }

        /// <summary>Fits JointGrid's columns into its width, or gives them back their own widths.</summary>
        private void btnGridFit_Click()
        {
            JointGrid.DisplayLayout.AutoFitStyle = JointGrid.DisplayLayout.AutoFitStyle == AutoFitStyle.ResizeAllColumns ? AutoFitStyle.None : AutoFitStyle.ResizeAllColumns;
        }

        /// <summary>One more than the highest numeric invoice number so far.</summary>
        private string fp_NextInvoiceNumber()
        {
            // Only values that parse as long count; the others are skipped. Example: {"0", "12",
            // "A3", "9"} gives "13", and an empty table gives "1".
            long last = 0, number;
            foreach (DataRow row in mdlGProc.gf_GetDataTable(null, "SELECT DISTINCT TransactionInvNum FROM TransactionTable").Rows)
            {
                if (long.TryParse(Convert.ToString(row[0]), out number) && number > last)
                {
                    last = number;
                }
            }
            return (last + 1).ToString();
        }

        private static decimal fp_Amount(object value)
        {
            // DBNull reads as 0, so nullable columns and empty SUM results add in as zero.
            return value is DBNull ? 0m : Convert.ToDecimal(value);
        }

        /// <summary>The value of KeyName under HKCU\SOFTWARE\BRINOMEX\AppName\SectionName, or DefaultValue when it is missing.</summary>
        private object gf_GetRegSetting(string AppName, string SectionName, string KeyName, string DefaultValue)
        {
            // When the subkey is missing, OpenSubKey returns null and DefaultValue is returned.
            // GetValue also returns DefaultValue when the key exists but KeyName does not.
            using (RegistryKey key = Registry.CurrentUser.OpenSubKey("SOFTWARE\\BRINOMEX\\" + AppName + "\\" + SectionName))
            {
                return key == null ? DefaultValue : key.GetValue(KeyName, DefaultValue);
            }
        }
    }
}
