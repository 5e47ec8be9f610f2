/*
 * Drives a five-tab wizard that builds a joint invoice from several phased projects. btnNext_Click
 * and btnPrevious_Click branch on the key of the selected tab to move one step forward or back.
 * Moving forward validates that step's input first. Each move toggles the toolbar's kPrevious,
 * kNext, kFinish and kGridFit tools, shows or hides a step marker (B, C, D, E), and moves the bold
 * font from one step label to the next. Advancing from the third tab generates bills into
 * JointGrid through fp_GenerateBills. Stepping back from the fourth tab, or cancelling, calls
 * mdlGProc.fp_DeleteJournalRecord on JointGrid first.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Infragistics.Win.UltraWinTabControl;
using Infragistics.Win.UltraWinGrid;
using Infragistics.Win.UltraWinToolbars;
using Infragistics.Win;

namespace BQPhasedInv100
{
    public partial class FrmPhasedInv : System.Windows.Forms.Form
    {
        /// <summary>
        /// Lays out the project drop-down: applies the shared colour scheme, then sets ID and Name
        /// captions and order. Both ProjectID and ProjectName must exist in band 0, because the
        /// column indexer is keyed by name.
        /// </summary>
        private void cmbProjectID_InitializeLayout(object sender, Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs e)
        {
            mdlGProc.gp_SetColorScheme(sender, false, false, false, false, 10, 0);
            var band = e.Layout.Bands[0];
            band.Columns["ProjectID"].Header.Caption = "ID";
            band.Columns["ProjectID"].Header.VisiblePosition = 0;
            // Sizing the ID column to the combo's own width lets the ID fill the closed control,
            // while the wider Name column is seen only in the dropped-down list.
            band.Columns["ProjectID"].Width = cmbProjectID.Width;
            band.Columns["ProjectName"].Header.Caption = "Name";
            band.Columns["ProjectName"].Header.VisiblePosition = 1;
            band.Columns["ProjectName"].Width = 250;
            band = null;
            // Runs after the per-column settings, so any shared layout rules it applies come last.
            mdlGProc.gp_SetGridlayout(e);
        }

        /// <summary>
        /// Reports whether any value appears more than once in a one-dimensional array, using the
        /// elements' own equality, so string matches are case-sensitive. An empty array returns
        /// false because the loop body never runs. Any exception is swallowed and the method
        /// returns false. This covers a null element, which Hashtable rejects as a key, and a
        /// multi-dimensional array, which rejects GetValue with one index.
        /// </summary>
        public bool fp_CheckArrayDuplicateValues(Array arr)
        {
            bool containsDuplicates = false;
            try
            {
                // Twice the element count as initial capacity means the table never has to grow
                // while every element is added.
                var seen = new Hashtable(checked(arr.Length * 2));
                int lastIndex = checked(arr.Length - 1);
                for (int index = 0; index <= lastIndex; index = checked(index + 1))
                {
                    object value = arr.GetValue(index);
                    if (seen.Contains(value))
                    {
                        containsDuplicates = true;
                        // The first repeat is enough to decide the result, so the scan stops
                        // there.
                        break;
                    }

                    // The value is only a marker; the key alone records that this element has been
                    // seen.
                    seen.Add(value, null);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }

            return containsDuplicates;
        }

        /// <summary>
        /// Returns true only when every element equals the first one, compared as strings with a
        /// binary, case-sensitive comparison. For ["A","A","B"], client is "A", matchCount reaches
        /// 2, and UBound+1 is 3, so the result is false. An empty array never enters the loop and
        /// returns false.
        /// </summary>
        public bool fp_AreClientsSame(Array pArray)
        {
            bool clientsMatch = false;
            var checkedClients = new System.Collections.Generic.List<string>();
            foreach (object item in pArray)
            {
                string client = Conversions.ToString(item);
                // On the first pass the list is always empty, so this branch always runs for the
                // first element. Because of the break below, the list never holds more than that
                // one value.
                if (!checkedClients.Contains(client))
                {
                    checkedClients.Add(client);
                    int matchCount = 0;
                    foreach (object other in pArray)
                    {
                        string otherClient = Conversions.ToString(other);
                        if (Operators.CompareString(client, otherClient, false) == 0)
                        {
                            matchCount = checked(matchCount + 1);
                        }
                    }

                    // UBound of dimension 1 plus one is the element count. The clients all match
                    // only if every element matched the first.
                    clientsMatch = checked(Information.UBound(pArray, 1) + 1) == matchCount;
                    // Comparing the first element against all the others decides the answer, so
                    // later elements are never used as the reference.
                    break;
                }
            }

            return clientsMatch;
        }

        /// <summary>
        /// Advances the wizard one tab based on the current tab key. Each branch either moves to
        /// the next tab or shows a message and leaves the user on the current tab. From the fifth
        /// tab nothing happens, because no branch handles it.
        /// </summary>
        private void btnNext_Click()
        {
            string gridSettings;
            int numberOfBills;
            string[] clients;
            string clientList;
            System.Data.DataRow[] billRows, closedRows;
            System.Data.DataTable jointTable;
            string activeTabKey = TabPhasedInv.SelectedTab.Key;
            if (Operators.CompareString(activeTabKey, "TabPage1", false) == 0)
            {
                // A blank or all-space project ID blocks the move. The phase grid is filled only
                // after the tab has switched.
                if (Operators.CompareString(cmbProjectID.Text.Trim(), "", false) != 0)
                {
                    TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage2"];
                    TB.Tools["kPrevious"].SharedProps.Enabled = true;
                    TB.Tools["kNext"].SharedProps.Enabled = true;
                    fp_FillPhasegrid();
                }
                else
                {
                    System.Windows.Forms.MessageBox.Show("Select the Project ID", "Warning", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);
                    cmbProjectID.Focus();
                    return;
                }

                // Marks step two as current: shows its marker, returns the welcome label to
                // regular weight and bolds the billing-period label.
                B.Visible = true;
                lblWelcome.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                lblBillingPeriod.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            }
            else if (Operators.CompareString(activeTabKey, "TabPage2", false) == 0)
            {
                // The billing-period step has no validation; Next always moves on to phase
                // selection.
                TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage3"];
                C.Visible = true;
                lblBillingPeriod.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                lblSelectPhases.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            }
            else if (Operators.CompareString(activeTabKey, "TabPage3", false) == 0)
            {
                // Moving focus off the grid before UpdateData helps make sure a checkbox still
                // being edited is written to its cell before the cells are read.
                Label2.Focus();
                numberOfBills = 0;
                PhasedGrid.UpdateData();
                int lastRow = checked(PhasedGrid.Rows.Count - 1);
                for (int row = 0; row <= lastRow; row = checked(row + 1))
                {
                    // ProjectIsPhase acts as the selection checkbox. Each checked row becomes one
                    // bill in the joint invoice.
                    if (Conversions.ToBoolean(PhasedGrid.Rows[row].Cells["ProjectIsPhase"].Value))
                    {
                        numberOfBills = checked(numberOfBills + 1);
                    }
                }

                // The client check needs at least two selected rows. With one or none, the count
                // test below rejects the step anyway.
                if (numberOfBills > 1)
                {
                    clientList = "";
                    int lastClientRow = checked(PhasedGrid.Rows.Count - 1);
                    for (int row = 0; row <= lastClientRow; row = checked(row + 1))
                    {
                        if (Conversions.ToBoolean(PhasedGrid.Rows[row].Cells["ProjectIsPhase"].Value))
                        {
                            // Client IDs are trimmed and upper-cased before joining, so "c1 " and
                            // "C1" count as the same client. For example, two such rows give
                            // "C1:C1:".
                            clientList = clientList + PhasedGrid.Rows[row].Cells["ClientID"].Text.Trim().ToUpper() + ":";
                        }
                    }

                    // Drops the trailing colon so Split gives no empty last entry: "C1:C1:"
                    // becomes "C1:C1", which splits to ["C1","C1"]. At least two rows were
                    // appended, so a colon is always present here.
                    clientList = clientList.Remove(clientList.LastIndexOf(":"), 1);
                    clients = clientList.Split(':');
                    System.Array.Sort<string>(clients);
                    // Joint invoices may combine only phases of one client. A mismatch keeps the
                    // user on the phase-selection tab.
                    if (!fp_AreClientsSame(clients))
                    {
                        // The message takes its singular label from gs_Project_NewLabels[0] and
                        // adds an "s".
                        System.Windows.Forms.MessageBox.Show("You cannot create Joint Invoice of Phased " + gs_Project_NewLabels[0] + "s with different Clients. \r\n", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                        clients = null;
                        TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage3"];
                        return;
                    }

                    clients = null;
                }

                PhasedGrid.Refresh();
                // Both operands of the non-short-circuit & are evaluated. Bills are generated only
                // after the fourth tab is selected. DoEvents then lets the UI repaint before the
                // column setup below.
                if (PhasedGrid.Rows.Count >= 2 & numberOfBills >= 2)
                {
                    TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage4"];
                    fp_GenerateBills();
                    System.Windows.Forms.Application.DoEvents();
                }
                else
                {
                    // Rejects the step when fewer than two phases are checked, such as one checked
                    // row out of many.
                    numberOfBills = 0;
                    System.Windows.Forms.MessageBox.Show("Please select at least two phased projects to create the phased joint Invoice", "Warning", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);
                    TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage3"];
                    return;
                }

                PhasedGrid.Refresh();
                D.Visible = true;
                lblSelectPhases.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                lblBillingDetails.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
                // Without retainer or discount permission, those JointGrid columns stay visible
                // but read-only.
                if (!fb_AllowRetainer)
                {
                    JointGrid.DisplayLayout.Bands[0].Columns["Retainer"].CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit;
                }

                if (!fb_AllowApplyDisc)
                {
                    JointGrid.DisplayLayout.Bands[0].Columns["Discount"].CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit;
                }

                // A comma-separated list of JointGrid column keys handed to the shared
                // column-chooser setup.
                gridSettings = "G,Description,ContractType,AmtPaid,AmtOwed,";
                gridSettings += "Joint,ProjMgr,Row,BillSched,BSDCounter,Memo,Memo2,RetApply,ProjJointFlag,";
                gridSettings += "CliConID,MainServiceTaxAmt,MainExpenseTaxAmt,TotalLabour,";
                gridSettings += "TotalExpense,ServiceAmtBilledtoDate,ExpAmtBilledtoDate,ClientID,WUD";
                mdlGProc.gp_SetColumnChooser(ref JointGrid, gridSettings);
                // These columns are kept out of the column chooser, so the user cannot hide them
                // through it.
                JointGrid.DisplayLayout.Bands[0].Columns["ProjectID"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["Exp"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["ServiceAmt"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["ExpAmt"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["InvDate"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["Bill"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["AmtBilled"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["PercentComplete"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                JointGrid.DisplayLayout.Bands[0].Columns["ServiceTaxAmtBilledToDate"].ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True;
                var band = JointGrid.DisplayLayout.Bands[0];
                // Each column's visibility is read from a setting under the form's name plus
                // "\ShowHideCols". If nothing is stored, the default string shown is used, and
                // "True" hides the column. This lets a user's show/hide choices carry across
                // sessions.
                band.Columns["Discount"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "Discount", "True"));
                band.Columns["Retainer"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "Retainer", "False"));
                band.Columns["AmtNextDue"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "AmtNextDue", "False"));
                band.Columns["PercentComplete"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "PercentComplete", "False"));
                band.Columns["Bill"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "Bill", "False"));
                band.Columns["AmtBillable"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "AmtBillable", "True"));
                band.Columns["AmtBilled"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "AmtBilled", "False"));
                band.Columns["Hrs"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "Hrs", "True"));
                band.Columns["ServiceTaxAmt"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ServiceTaxAmt", "True"));
                band.Columns["ExpTaxAmt"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExpTaxAmt", "True"));
                band.Columns["ContractAmount"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ContractAmount", "False"));
                band.Columns["ExtraAmount"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraAmount", "False"));
                band.Columns["ExtraAmountBilledtoDate"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraAmountBilledtoDate", "False"));
                band.Columns["RetainageAmt"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "RetainageAmt", "False"));
                band.Columns["RetainageTillDate"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "RetainageTillDate", "False"));
                band.Columns["FixedFeeAmt"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "FixedFeeAmt", "False"));
                band.Columns["RetAvail"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "RetAvail", "False"));
                band.Columns["ClientRetAvail"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ClientRetAvail", "False"));
                band.Columns["ExtraTaxAmount"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraTaxAmount", "True"));
                band.Columns["ExtraExpAmount"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraExpAmount", "True"));
                band.Columns["ExtraExpTaxAmount"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraExpTaxAmount", "True"));
                band.Columns["ExtraTaxAmtBilledToDate"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraTaxAmtBilledToDate", "True"));
                band.Columns["ExtraExpAmountBilledToDate"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraExpAmountBilledToDate", "True"));
                band.Columns["ExtraExpTaxAmtBilledToDate"].Hidden = Conversions.ToBoolean(gf_GetRegSetting("BQ100", this.Name + "\\ShowHideCols", "ExtraExpTaxAmtBilledToDate", "True"));
                // Internal columns are always hidden, whatever the stored settings say. Any column
                // the settings loop above also touched is overridden here.
                band.Columns["G"].Hidden = true;
                band.Columns["Description"].Hidden = true;
                band.Columns["Joint"].Hidden = true;
                band.Columns["Row"].Hidden = true;
                band.Columns["BillSched"].Hidden = true;
                band.Columns["BSDCounter"].Hidden = true;
                band.Columns["Memo"].Hidden = true;
                band.Columns["RetApply"].Hidden = true;
                band.Columns["CliConID"].Hidden = true;
                band.Columns["MainServiceTaxAmt"].Hidden = true;
                band.Columns["MainExpenseTaxAmt"].Hidden = true;
                band.Columns["TotalLabour"].Hidden = true;
                band.Columns["TotalExpense"].Hidden = true;
                band.Columns["WUD"].Hidden = true;
                band.Columns["Memo2"].Hidden = true;
                band.Columns["ServiceAmtBilledtoDate"].Hidden = true;
                band.Columns["ExpAmtBilledtoDate"].Hidden = true;
                band.Columns["ServiceTaxAmtBilledtoDate"].Hidden = true;
                band = null;
                // Grid fitting is offered only while the billing-details tab is showing; leaving
                // that tab in either direction disables it.
                TB.Tools["kGridFit"].SharedProps.Enabled = true;
            }
            else if (Operators.CompareString(activeTabKey, "TabPage4", false) == 0)
            {
                // As on the phase tab, focus leaves the grid before its data source is read.
                Label3.Focus();
                // Users without billing permission get a message and stay on the billing-details
                // tab.
                if (!fb_AllowToBill)
                {
                    System.Windows.Forms.MessageBox.Show("You don't have proper permission to process the invoice(s).", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                }
                else
                {
                    jointTable = (System.Data.DataTable)JointGrid.DataSource;
                    // The filter runs on JointGrid's bound DataTable, so it sees the Bill checkbox
                    // values that were written back to the table.
                    billRows = jointTable.Select("Bill = True");
                    if (billRows.Length < 1)
                    {
                        System.Windows.Forms.MessageBox.Show("None of the 'B' Columns are checked for processing", "Message", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                    }
                    else
                    {
                        // This checks every row in the table, not only rows marked for billing.
                        // Any row dated on or before the closing date blocks the step. The closing
                        // date is turned into a date, then back into a string, to form the filter
                        // literal.
                        closedRows = jointTable.Select("InvDate <= '" + Conversions.ToString(Conversions.ToDate(mdlGProc.gs_ClosingDate)) + "'");
                        if (closedRows.Length > 0)
                        {
                            System.Windows.Forms.MessageBox.Show("Invoice(s) cannot have date equal or older than the closing date.", "BillQuick Phased Invoice Wizard", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                        }
                        else
                        {
                            // With rows present, the wizard moves to the final tab, where only
                            // Finish and Previous are available. An empty grid keeps the
                            // billing-details tab selected.
                            if (JointGrid.Rows.Count > 0)
                            {
                                TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage5"];
                                TB.Tools["kNext"].SharedProps.Enabled = false;
                                TB.Tools["kFinish"].SharedProps.Enabled = true;
                                TB.Tools["kPrevious"].SharedProps.Enabled = true;
                            }
                            else
                            {
                                TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage4"];
                            }

                            // These marker, font and grid-fit changes run whenever validation
                            // passes, even when the grid was empty and the tab did not change.
                            E.Visible = true;
                            lblBillingDetails.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                            lblFinish2.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
                            TB.Tools["kGridFit"].SharedProps.Enabled = false;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Moves back one tab. The first tab has no branch, so Previous does nothing there.
        /// </summary>
        private void btnPrevious_Click()
        {
            string activeTabKey = TabPhasedInv.SelectedTab.Key;
            if (Operators.CompareString(activeTabKey, "TabPage2", false) == 0)
            {
                // Back at the start, Previous and Finish are disabled and only Next remains.
                TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage1"];
                TB.Tools["kNext"].SharedProps.Enabled = true;
                TB.Tools["kPrevious"].SharedProps.Enabled = false;
                TB.Tools["kFinish"].SharedProps.Enabled = false;
                B.Visible = false;
                lblBillingPeriod.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                lblWelcome.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            }
            else if (Operators.CompareString(activeTabKey, "TabPage3", false) == 0)
            {
                // kPrevious is left as it was, which is enabled on this tab.
                TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage2"];
                TB.Tools["kNext"].SharedProps.Enabled = true;
                C.Visible = false;
                lblSelectPhases.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                lblBillingPeriod.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            }
            else if (Operators.CompareString(activeTabKey, "TabPage4", false) == 0)
            {
                // Journal records made for JointGrid are deleted before returning to phase
                // selection. Pressing Next again from that tab calls fp_GenerateBills anew.
                mdlGProc.fp_DeleteJournalRecord(JointGrid);
                TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage3"];
                D.Visible = false;
                lblBillingDetails.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                lblSelectPhases.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
                TB.Tools["kGridFit"].SharedProps.Enabled = false;
            }
            else if (Operators.CompareString(activeTabKey, "TabPage5", false) == 0)
            {
                // Leaving the final tab swaps Finish back to Next and re-enables grid fitting for
                // the billing-details tab.
                TabPhasedInv.SelectedTab = TabPhasedInv.Tabs["TabPage4"];
                TB.Tools["kNext"].SharedProps.Enabled = true;
                TB.Tools["kFinish"].SharedProps.Enabled = false;
                E.Visible = false;
                lblFinish2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
                lblBillingDetails.Font = new System.Drawing.Font("Arial", 8.5f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
                TB.Tools["kGridFit"].SharedProps.Enabled = true;
            }
        }

        /// <summary>
        /// Opens a help topic by ID in the compiled help file in the executable's directory,
        /// anchored to the active control.
        /// </summary>
        private void btnHelp_Click()
        {
            try
            {
                // Cuts ExecutablePath at its last directory separator, so a path like a\b\app.exe
                // gives a\b.
                string programDirectory = System.Windows.Forms.Application.ExecutablePath.Substring(0, System.Windows.Forms.Application.ExecutablePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar));
                string helpFilePath = programDirectory + "\\BILLQUICK10.chm";
                System.Windows.Forms.Help.ShowHelp(this.ActiveControl, helpFilePath, System.Windows.Forms.HelpNavigator.TopicId, "281");
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                // Any failure, such as a missing help file, is shown with its message and stack
                // trace instead of being thrown.
                System.Windows.Forms.MessageBox.Show(ex.Message + "\r\n(" + ex.StackTrace + ")\r\n", "Error Message from Phased Invoice BtnHelp", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Asks for confirmation, with No as the default button; answering No leaves the wizard
        /// open and unchanged.
        /// </summary>
        private void btnCancel_Click()
        {
            if (System.Windows.Forms.MessageBox.Show("Are you sure you want to Exit ?", "Message", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.No)
            {
            }
            else
            {
                // Journal records tied to JointGrid are deleted before the shared connection
                // mdlGProc.cnGlobal is closed. Then the form is disposed and closed.
                mdlGProc.fp_DeleteJournalRecord(JointGrid);
                mdlGProc.cnGlobal.Close();
                this.Dispose();
                this.Close();
            }
        }
    }
}
