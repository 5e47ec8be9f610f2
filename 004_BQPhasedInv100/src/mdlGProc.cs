using System;
using System.Data;
using System.Data.Common;
using System.Drawing;
using Infragistics.Win.UltraWinGrid;

namespace BQPhasedInv100
{
    /// <summary>
    /// What the wizard takes from its host (the open database connection and the closing date) and
    /// the grid and journal helpers its form calls.
    /// </summary>
    public static class mdlGProc
    {
        /// <summary>The host's open database connection; the wizard closes it when the user cancels.</summary>
        public static DbConnection cnGlobal;

        /// <summary>The company's closing date: no invoice may be dated on or before it.</summary>
        public static string gs_ClosingDate = "01/01/1900";

        /// <summary>
        /// Gives a grid, or the drop-down of a combo, the program's colours: grey headers, a
        /// highlighted active row. The switches and numbers are the options of the shared scheme;
        /// the wizard's screens pass none of them on.
        /// </summary>
        public static void gp_SetColorScheme(object sender, bool pbOption1, bool pbOption2, bool pbOption3, bool pbOption4, int piOption5, int piOption6)
        {
            UltraGridLayout layout = sender is UltraCombo ? ((UltraCombo)sender).DisplayLayout : ((UltraGrid)sender).DisplayLayout;
            layout.Override.HeaderAppearance.BackColor = SystemColors.Control;
            layout.Override.HeaderAppearance.ForeColor = SystemColors.ControlText;
            layout.Override.ActiveRowAppearance.BackColor = SystemColors.Highlight;
            layout.Override.ActiveRowAppearance.ForeColor = SystemColors.HighlightText;
        }

        /// <summary>
        /// The program's grid behaviour: a header click sorts by that column, and scrolling is
        /// immediate and stops at the last row.
        /// </summary>
        public static void gp_SetGridlayout(InitializeLayoutEventArgs e)
        {
            e.Layout.Override.HeaderClickAction = HeaderClickAction.SortSingle;
            e.Layout.ScrollBounds = ScrollBounds.ScrollToFill;
            e.Layout.ScrollStyle = ScrollStyle.Immediate;
        }

        /// <summary>Keeps the listed columns (keys separated by commas) out of the grid's column chooser.</summary>
        public static void gp_SetColumnChooser(ref UltraGrid grid, string columnList)
        {
            foreach (string key in columnList.Split(','))
            {
                grid.DisplayLayout.Bands[0].Columns[key.Trim()].ExcludeFromColumnChooser = ExcludeFromColumnChooser.True;
            }
        }

        /// <summary>
        /// Takes back the journal of the grid's bills (column G holds each one's TransactionID): a
        /// transaction still without an invoice number is deleted and its time entries and expenses
        /// are freed for billing again. Invoiced transactions stay.
        /// </summary>
        public static void fp_DeleteJournalRecord(UltraGrid grid)
        {
            foreach (UltraGridRow row in grid.Rows)
            {
                object journalID = row.Cells["G"].Value;
                if (gf_ExecuteQuery("DELETE FROM TransactionTable WHERE TransactionID = ? AND TransactionInvNum = '0'", journalID) == 0)
                {
                    continue;
                }
                gf_ExecuteQuery("UPDATE TimeEntry SET TransactionID = NULL WHERE TransactionID = ?", journalID);
                gf_ExecuteQuery("UPDATE ExpenseLog SET TransactionID = NULL WHERE TransactionID = ?", journalID);
            }
        }

        /// <summary>Runs a statement on cnGlobal, its ? placeholders taking the values in order; returns the rows changed.</summary>
        internal static int gf_ExecuteQuery(string sql, params object[] values)
        {
            using (DbCommand cmd = fp_Command(sql, values))
            {
                return cmd.ExecuteNonQuery();
            }
        }

        /// <summary>The rows a query on cnGlobal returns, into the given table (a new one when null).</summary>
        internal static DataTable gf_GetDataTable(DataTable table, string sql, params object[] values)
        {
            table = table ?? new DataTable();
            using (DbCommand cmd = fp_Command(sql, values))
            using (DbDataReader reader = cmd.ExecuteReader())
            {
                table.Load(reader);
            }
            return table;
        }

        private static DbCommand fp_Command(string sql, object[] values)
        {
            DbCommand cmd = cnGlobal.CreateCommand();
            cmd.CommandText = sql;
            foreach (object value in values)
            {
                DbParameter parameter = cmd.CreateParameter();
                parameter.ParameterName = "p" + cmd.Parameters.Count;
                parameter.Value = value ?? DBNull.Value;
                cmd.Parameters.Add(parameter);
            }
            return cmd;
        }
    }
}
