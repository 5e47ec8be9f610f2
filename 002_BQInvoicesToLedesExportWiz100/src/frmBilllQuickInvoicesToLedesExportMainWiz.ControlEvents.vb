' Handles the control events of the invoice export wizard form. Two radio buttons keep the chosen
' export format in _exportTo. Before the project combo drops down, the user is asked whether to
' save pending edits to the project settings. The Units, Amount, Adjustment and Total Amount
' editors are kept consistent with each other, and each option toggle is written through
' gp_WritetoReg under REGKEY as soon as it changes. bValueChanged is shared state: key and mouse
' handlers set it, and the BeforeDropDown handler reads and clears it, while optExpense chooses
' whether "E" or "F" is passed when settings are loaded or saved.
Option Explicit On 
Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' With no explicit values, LEDES1998B is 0 and K2XML is 1.
    ''' </summary>
    Enum ExportFormat As Integer
        LEDES1998B
        K2XML
    End Enum
#Region "controls events"
    ''' <summary>
    ''' Both radio handlers write _exportTo and each maps "unchecked" to the other format, so when
    ''' exactly one button is checked both handlers leave the same value.
    ''' </summary>
    Private Sub rd2kXML_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd2kXML.CheckedChanged
        If rd2kXML.Checked Then
            _exportTo = ExportFormat.K2XML
        Else
            _exportTo = ExportFormat.LEDES1998B
        End If
    End Sub
    Private Sub rd19998B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd19998B.CheckedChanged
        If rd19998B.Checked Then
            _exportTo = ExportFormat.LEDES1998B
        Else
            _exportTo = ExportFormat.K2XML
        End If
    End Sub
    ''' <summary>
    ''' Once a project is picked, its settings are loaded for expense mode ("E") or fee mode ("F"),
    ''' chosen by optExpense.
    ''' </summary>
    Private Sub ucmbProjectID_AfterCloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProjectID.AfterCloseUp
        fp_GetSummarizedProjectSettings(IIf(optExpense.Checked, "E", "F"))
    End Sub
    ''' <summary>
    ''' Runs before the list opens, so edits to the project now shown can be saved before another is
    ''' chosen. The prompt needs both bValueChanged and dsMapping.HasChanges, and the flag is
    ''' cleared whether the user answers Yes or No.
    ''' </summary>
    Private Sub ucmbProjectID_BeforeDropDown(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbProjectID.BeforeDropDown
        Try
            If bValueChanged Then
                If dsMapping.HasChanges Then
                    If MessageBox.Show("Do you want to save the changes to previous record", "BillQuick", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ' An empty mode string is passed here, whereas the save button passes "E"
                        ' or "F".
                        fp_SaveSummarizedProjectSettings("")
                    End If

                End If
                bValueChanged = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "BillQuick", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' Any failure while checking or saving cancels the drop-down, so the current project
            ' stays selected.
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' These column keys must exist in the combo's data source, or the indexer throws here.
    ''' </summary>
    Private Sub ucmbProjectID_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbProjectID.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("ProjectID").Header.Caption = "Project ID"
            .Columns("ProjectName").Header.Caption = "Project Name"
            .Columns("ClientID").Header.Caption = "Client ID"
            .Columns("ProjectConType").Header.Caption = "Project Type"
            .Columns("DueDate").Hidden = True
        End With
        gp_SetColorScheme(sender, False, True, True, True, 10)
    End Sub

    Private Sub btnSaveProjectEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveProjectEntry.Click
        fp_SaveSummarizedProjectSettings(IIf(optExpense.Checked, "E", "F"))
    End Sub
    Private Sub optExpense_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optExpense.CheckedChanged, optFee.CheckedChanged
    End Sub

    Private Sub chkFixedProjects_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFixedProjects.CheckedChanged
        fp_fillProjectCombo(chkFixedProjects.Checked)
    End Sub

    Private Sub uchkDisplayTimeKeeper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uchkDisplayTimeKeeper.CheckedChanged
        gp_WritetoReg(REGKEY, "TKFNAme", uchkDisplayTimeKeeper.Checked.ToString)
    End Sub
    ''' <summary>
    ''' Units × Amount + Adjustment; for example 3 × 50 + (−10) gives 140.
    ''' </summary>
    Private Function fp_CalTotal() As Double
        fp_CalTotal = txtUnits.Value * txtAmount.Value + txtAdjustmentAmount.Value
    End Function
    Private Sub txtAmount_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnits.AfterExitEditMode, txtAmount.AfterExitEditMode, txtAdjustmentAmount.AfterExitEditMode
        ' An emptied editor holds DBNull, which fp_CalTotal cannot multiply, so it is reset to 0
        ' before the total is computed.
        If sender.Value Is System.DBNull.Value Then
            sender.Value = 0.0 ' reset to default value 
        End If
        ' Recomputing here overwrites any total that was typed by hand.
        txtTotalAmount.Value = fp_CalTotal()
    End Sub
    ''' <summary>
    ''' A hand-typed total is kept, and the adjustment absorbs the difference. For example, with
    ''' units 2, amount 100 and a typed total of 180, the user is warned, the adjustment is cleared,
    ''' the computed value is 200, and the adjustment becomes −20.
    ''' </summary>
    Private Sub txtTotalAmount_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalAmount.AfterExitEditMode
        Dim dCalValue As Double
        Dim sMsg As String
        If sender.Value Is System.DBNull.Value Then
            sender.Value = 0.0 ' reset to default value 
        End If
        dCalValue = fp_CalTotal()
        sMsg = "You have manually changed Total Amount value."
        sMsg = sMsg & vbCrLf & "Please make sure that value is correctly calculated "
        sMsg = sMsg & vbCrLf & " based on Units x Amount +( Discount Amount)"
        ' A zero total skips the warning but still reaches the adjustment step below, which sets
        ' the adjustment to −(Units × Amount).
        If Not (txtTotalAmount.Value = 0) Then
            If dCalValue <> txtTotalAmount.Value Then

                MessageBox.Show(sMsg, "BillQuick", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
        End If
        ' The adjustment is cleared first so the difference is measured against Units × Amount
        ' alone.
        txtAdjustmentAmount.Value = 0
        dCalValue = fp_CalTotal()
        If Not (dCalValue = txtTotalAmount.Value) Then
            txtAdjustmentAmount.Value = txtTotalAmount.Value - dCalValue
        End If
    End Sub
#End Region

    Private Sub cmbProjectID_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProjectID.ValueChanged

    End Sub

    ''' <summary>
    ''' Any key in these editors, including Tab or arrow keys, marks the record as edited, but the
    ''' save prompt also needs dsMapping.HasChanges.
    ''' </summary>
    Private Sub txtAdjustmentAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnits.KeyDown, txtAmount.KeyDown, txtAdjustmentAmount.KeyDown, txtTaskCode.KeyDown, txtTotalAmount.KeyDown, txtDescription.KeyDown, txtTimeKeeperID.KeyDown, txtTKName.KeyDown, chkSuppressTE.KeyDown, chkSalesTax.KeyDown
        bValueChanged = True
    End Sub

    ''' <summary>
    ''' Mouse clicks mark the record here; keyboard toggling is marked by the KeyDown handler above.
    ''' </summary>
    Private Sub chkSuppressTE_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkSuppressTE.MouseClick, chkSalesTax.MouseClick
        bValueChanged = True
    End Sub

    ''' <summary>
    ''' Toggling this option rebuilds the grid.
    ''' </summary>
    Private Sub chkJtInvOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkJtInvOnly.CheckedChanged
        fp_fillGrid()
    End Sub

    ''' <summary>
    ''' Boolean options are stored as "True"/"False" strings under fixed key names in REGKEY.
    ''' </summary>
    Private Sub chkMapCustomSettings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMapCustomSettings.CheckedChanged
        gp_WritetoReg(REGKEY, "MapCustomSettings", chkMapCustomSettings.Checked.ToString)
    End Sub

    Private Sub chkSalesTaxasSeperate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSalesTaxasSeperate.CheckedChanged
        gp_WritetoReg(REGKEY, "chkSalesTaxasSeperate", chkSalesTaxasSeperate.Checked.ToString)
    End Sub

    ''' <summary>
    ''' Text options are stored trimmed and only on focus loss, so a value typed without leaving the
    ''' control is not yet stored.
    ''' </summary>
    Private Sub txtSeperator_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeperator.LostFocus
        gp_WritetoReg(REGKEY, "txtSeperator", txtSeperator.Text.Trim())
    End Sub

    Private Sub cmbClientMatterID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbClientMatterID.LostFocus
        gp_WritetoReg(REGKEY, "cmbClientMatterID", cmbClientMatterID.Text.Trim())
    End Sub

    Private Sub chkMapBQActCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMapBQActCode.CheckedChanged
        gp_WritetoReg(REGKEY, "chkMapBQActCode", chkMapBQActCode.Checked.ToString)
    End Sub

    Private Sub ChkActivityCodeTaskCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkActivityCodeTaskCode.CheckedChanged
        gp_WritetoReg(REGKEY, "ChkActivityCodeTaskCode", ChkActivityCodeTaskCode.Checked.ToString)
    End Sub

    ''' <summary>
    ''' Orders ID, Description and Billable and shows ExpBillable as a narrow check-box column
    ''' headed "B".
    ''' </summary>
    Private Sub cmbExpenseID_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbExpenseID.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("ExpID").Header.Caption = "ID"
            .Columns("ExpID").Width = 150
            .Columns("ExpID").Header.VisiblePosition = 1
            .Columns("ExpDescription").Header.Caption = "Description"
            .Columns("ExpDescription").Width = 250
            .Columns("ExpDescription").Header.VisiblePosition = 2
            .Columns("ExpBillable").Width = 30
            .Columns("ExpBillable").Header.VisiblePosition = 3

            .Columns("ExpBillable").Header.Caption = "B"

            .Columns("ExpBillable").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        End With
        gp_SetColorScheme(sender, False, True, True, True, 10)

    End Sub

    ''' <summary>
    ''' Saves the expense mappings through fp_savedataSet.
    ''' </summary>
    Private Sub cmdSaveExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveExp.Click
        fp_savedataSet()
    End Sub

    Private Sub chkMapBQExpCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMapBQExpCode.CheckedChanged
        gp_WritetoReg(REGKEY, "chkMapBQExpCode", chkMapBQExpCode.Checked.ToString)
    End Sub

    ''' <summary>
    ''' Relabels the first item of cmbClientMatterID to match client or project mode, and Invalidate
    ''' forces a redraw. An exception, such as an empty item list, is swallowed and the caption
    ''' stays as it was.
    ''' </summary>
    Private Sub optClient_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optClient.CheckedChanged
        Try
            If optClient.Checked Then

                cmbClientMatterID.Items(0).DisplayText = "Client ID"
                cmbClientMatterID.Invalidate()
            Else
                cmbClientMatterID.Items(0).DisplayText = "Project ID"
                cmbClientMatterID.Invalidate()
            End If
        Catch ex As Exception

        End Try


    End Sub
End Class
