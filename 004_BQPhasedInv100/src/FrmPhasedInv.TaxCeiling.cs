/*
 * Caps two tax amounts, held as strings, at ceilings stored on the form and takes each excess off
 * the bill amount, returning all three through ref parameters.
 */
#region Imports

using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.SqlClient;
using Infragistics.Win.UltraWinGrid;
using Infragistics.Win.UltraWinToolbars;
#endregion

namespace BQPhasedInv100
{
	public partial class FrmPhasedInv : System.Windows.Forms.Form
	{
		private void fp_ApplyTaxCeiling (ref string strMST, ref string strMET, ref string strBillAmt)
		{
			// A ceiling of zero or less leaves that tax uncapped; for example, MST 120 under
			// ceiling 100 turns a bill of 1000 into 980.
			if (decimal.Compare(this.decMSTCeil, 0.0M) > 0 && decimal.Compare(Convert.ToDecimal(strMST), this.decMSTCeil) > 0) {
				strBillAmt = decimal.Add(decimal.Subtract(Convert.ToDecimal(strBillAmt), Convert.ToDecimal(strMST)), this.decMSTCeil).ToString();
				strMST = this.decMSTCeil.ToString();
			}
			// This check works on the bill already lowered above, so both excesses are subtracted.
			if (decimal.Compare(this.decMETCeil, 0.0M) > 0 && decimal.Compare(Convert.ToDecimal(strMET), this.decMETCeil) > 0) {
				strBillAmt = decimal.Add(decimal.Subtract(Convert.ToDecimal(strBillAmt), Convert.ToDecimal(strMET)), this.decMETCeil).ToString();
				strMET = this.decMETCeil.ToString();
			}
		}
	}
}
