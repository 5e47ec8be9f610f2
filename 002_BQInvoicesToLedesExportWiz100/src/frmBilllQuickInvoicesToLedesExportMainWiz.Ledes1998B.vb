' Exports BillQuick invoices to a LEDES 1998B file as the final wizard step, and manages the
' controls that choose which invoices go into it. The export writes the target path with
' pf_WriteData, then runs either the date-range routine or the invoice-number routine depending on
' chkInvDate. The date-range routine builds one ccLEDES record per matching invoice row and adds
' its time entries and expenses. Two check boxes act as opposite modes, and an invoice grid is
' shown or hidden by a toggle button. Hiding the grid copies its selection into txtInv. ff_MaxDate
' and ff_MinDate return the invoice date bounds, with fallbacks of one year ahead or back.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb

Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The success labels and the open-file dialog are reached only if both pf_WriteData and the
    ''' chosen export routine return without throwing. Any exception switches the labels to the
    ''' error state and shows the message together with its stack trace.
    ''' </summary>
    Private Sub ExportLedes1998B()

        Try

            pf_WriteData(txtLedesExportDatafile.Text)

            'Export to LEDES Format 1998B
            If chkInvDate.Checked = True Then
                fp_SendDateSelected()
            Else : fp_InvoiceNumSelected()
            End If

            Dim strLedes1998BFile As String
            Dim strMessage As String

            strLedes1998BFile = txtLedesExportDatafile.Text

            lblFinishMessage.Text = "Done!"
            lblDoneMessage.Text = "BillQuick Invoices has been exported sucessfully to LEDES 1998B Format. You can close the wizard by clicking on cancel button."
            lblDoneMessage.Visible = True
            lblFinishMessageBody.Visible = False

            lblBQExportDataFilePath.Visible = True
            strMessage = "BillQuick Invoices has been exported sucessfully to LEDES 1998B Format. Export file is saved at " & vbNewLine & txtLedesExportDatafile.Text

            ' Lets the updated labels paint before the modal dialog below blocks this form.
            Application.DoEvents()
            With frmOpenApp.DefInstance
                .strPath = txtLedesExportDatafile.Text
                .lblOpenFile.Text = txtLedesExportDatafile.Text
                .ShowDialog()
            End With
            Application.DoEvents()
            ' Runs only after the frmOpenApp dialog is dismissed, so the wizard stays open until
            ' then.
            Me.Close()

        Catch ex As Exception
            lblFinishMessage.Text = "Error!"
            lblDoneMessage.Text = "BillQuick Invoices has not been exported sucessfully."
            lblDoneMessage.Visible = False
            lblFinishMessageBody.Visible = True

            lblBQExportDataFilePath.Visible = False
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the two mode check boxes opposite. Checking this box sets chkInvNo to False, and that
    ''' handler sets chkInvDate back to True. Because it is already True, no further event is raised
    ''' and the exchange stops. Errors, such as a missing image file, are swallowed after the
    ''' earlier lines have already run.
    ''' </summary>
    Private Sub chkInvDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInvDate.CheckedChanged
        Try
            If chkInvDate.Checked = True Then
                ddtStartDate.Enabled = True
                ddtEndDate.Enabled = True
                cmdInvShow.Enabled = False
                txtInv.Enabled = False
                chkInvNo.Checked = False
                gridInvoices.Visible = False
                cmdInvShow.Image = System.Drawing.Image.FromFile(Application.StartupPath & "\Misc\bottom.gif")
            Else
                ddtStartDate.Enabled = False
                ddtEndDate.Enabled = False
                cmdInvShow.Enabled = True
                txtInv.Enabled = True
                chkInvNo.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of chkInvDate_CheckedChanged, but without a Try, so errors here reach the caller.
    ''' This handler does not reset the button image.
    ''' </summary>
    Private Sub chkInvNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInvNo.CheckedChanged
        If chkInvNo.Checked = False Then
            ddtStartDate.Enabled = True
            ddtEndDate.Enabled = True
            cmdInvShow.Enabled = False
            txtInv.Enabled = False
            chkInvDate.Checked = True
            gridInvoices.Visible = False

        Else
            ddtStartDate.Enabled = False
            ddtEndDate.Enabled = False
            cmdInvShow.Enabled = True
            txtInv.Enabled = True
            chkInvDate.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' MAX returns NULL when TransactionTable has no rows or no invoice dates, and the method then
    ''' returns one year from now. For example, an empty table run today gives today's date next
    ''' year.
    ''' </summary>
    Private Function ff_MaxDate() As Date

        Dim sSQL As String
        Dim sDate As Object
        sSQL = "Select max(InvoiceDate) from TransactionTable;"
        sDate = gf_genericScalarExecute(sSQL, gs_ConnectString)
        If IsDBNull(sDate) = False Then
            ff_MaxDate = CDate(sDate)
        Else
            ff_MaxDate = Now.AddYears(1)
        End If

    End Function
    ''' <summary>
    ''' Same pattern as ff_MaxDate, using MIN and a fallback of one year before now.
    ''' </summary>
    Private Function ff_MinDate() As Date

        Dim sSQL As String
        Dim sDate As Object
        sSQL = "Select min(InvoiceDate) from TransactionTable;"
        sDate = gf_genericScalarExecute(sSQL, gs_ConnectString)
        If IsDBNull(sDate) = False Then
            ff_MinDate = CDate(sDate)
        Else
            ff_MinDate = Now.AddYears(-1)

        End If

    End Function


    ''' <summary>
    ''' Toggles the grid. The button Tag records the state: "&lt;" means hidden and "&gt;" means
    ''' shown, and the matching "U" or "D" is passed to gp_ToggleFilterButton. The grid is brought
    ''' to the front before it is shown so it overlays the neighbouring controls.
    ''' </summary>
    Private Sub cmdInvShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInvShow.Click
        If gridInvoices.Visible = True Then
            gridInvoices.Visible = False
            gridInvoices.SendToBack()
            cmdInvShow.Tag = "<"
            gp_ToggleFilterButton(cmdInvShow, "U")
            Application.DoEvents()
        Else
            gridInvoices.BringToFront()
            gridInvoices.Visible = True
            cmdInvShow.Tag = ">"
            gp_ToggleFilterButton(cmdInvShow, "D")
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the grid is hidden, passing its selection into txtInv through
    ''' gp_PopulateFilter. This also happens when the check-box handlers hide the grid. Errors are
    ''' swallowed.
    ''' </summary>
    Private Sub gridInvoices_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridInvoices.VisibleChanged
        Try
            If gridInvoices.Visible = True Then
            Else
                gp_PopulateFilter(gridInvoices, txtInv)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub gridInvoices_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridInvoices.InitializeLayout

        gp_SetColorScheme(sender, True, True, True, True, 10)
        fp_SetGridlayout(e)

        ' Widens the single visible column to the grid width minus 5, so it fills the grid without
        ' a horizontal scroll.
        gridInvoices.DisplayLayout.Bands(0).Columns(0).Width = gridInvoices.Width - 5

        gridInvoices.DisplayLayout.Bands(0).ColHeadersVisible = False

        ' sender is typed as Object, so this access is late-bound.
        With sender.DisplayLayout.Override.ActiveRowAppearance
            .FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        End With


    End Sub
    ''' <summary>
    ''' Makes the grid read-only with row selection, and hides every column except index 0.
    ''' </summary>
    Private Sub fp_SetGridlayout(ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)

        e.Layout.Bands(0).Columns(0).Header.Caption = "Invoices"
        With e.Layout.Override
            .AllowDelete = DefaultableBoolean.False
            .AllowUpdate = DefaultableBoolean.False
            .CellClickAction = CellClickAction.RowSelect
            .HeaderAppearance.TextHAlign = HAlign.Left
            .HeaderClickAction = HeaderClickAction.SortSingle

            .RowSelectors = DefaultableBoolean.False
        End With

        For i As Integer = 0 To gridInvoices.DisplayLayout.Bands(0).Columns.Count - 1

            If (i <> 0) Then
                e.Layout.Bands(0).Columns(i).Hidden = True

            End If
        Next

    End Sub
    ''' <summary>
    ''' Exceptions inside the inner Try are passed on to ExportLedes1998B. The
    ''' Finally still hides and closes the progress form.
    ''' </summary>
    Private Sub fp_SendDateSelected()

        Try

            Dim adoRsBillMast As DataTable
            Dim i As Integer
            Dim iTotalProg As Integer
            Dim iProg As Integer
            Dim iRowCount As Integer
            Dim sSQL As String
            Dim dTransAmt As Double
            Dim ledesExport As ccLEDES
            Dim sClientMtr As String

            Try

                adoRsBillMast = New DataTable

                'Load variable sSQL with the SQL command...
                sSQL = "SELECT *, Project.ProjectName FROM TransactionTable Left Join Project On Project.ProjectID = TransactionTable.ProjectID WHERE "

                ' Both branches keep only rows where TransactionInvNum is not '0', IsDraft is not
                ' -1, and PayID is null or empty, ordered by invoice number. SQL Server gets ISO
                ' date strings and compares PayID through CONVERT to VARCHAR. Jet gets #-delimited
                ' US-format dates.
                If gs_DataProvider.ToUpper = "SQL" Then
                    sSQL = sSQL & " InvoiceDate BETWEEN '" & gf_ConvertDateToISOFormat(CDate(ddtStartDate.Value)) & "' AND '" & gf_ConvertDateToISOFormat(CDate(ddtEndDate.Value)) & "' AND TransactionInvNum <> '0' AND (IsDraft <>-1) AND (CONVERT(VARCHAR(40),PayID) is NULL  OR CONVERT(VARCHAR(40),PayID)='' )  order by TransactionInvNum;;"

                ElseIf gs_DataProvider.ToUpper = "JET" Then
                    sSQL = sSQL & " InvoiceDate BETWEEN #" & MakeUSDATE(CDate(ddtStartDate.Value), False) & "# AND #" & MakeUSDATE(CDate(ddtEndDate.Value), False) & "# AND TransactionInvNum <> '0' AND (IsDraft <>-1) AND (PayID =" & Chr(34) & Chr(34) & " OR PayID IS NULL)  order by TransactionInvNum;"
                End If

                'Set the Master BillMast Recordset to the SQL string above...
                adoRsBillMast = gf_genericQueryExecute(sSQL, gs_ConnectString)

                ' The progress bar's Maximum is the row count. The label shows the count done
                ' before each row, so 12 invoices show "0/12" through "11/12".
                iProg = 0
                iTotalProg = adoRsBillMast.Rows.Count

                ' The cancel button is hidden, so the loop cannot be stopped partway.
                msgForm.DefInstance.cmdCancel.Visible = False
                msgForm.DefInstance.Visible = True
                msgForm.DefInstance.Text = "Converting to LEDES™ Format...."
                msgForm.DefInstance.pbProg.Maximum = iTotalProg
                msgForm.DefInstance.cmdCancel.Visible = False

                iRowCount = iTotalProg
                For i = 0 To iRowCount - 1

                    msgForm.DefInstance.txtProg.Text = "" & CStr(iProg) & "/" & CStr(iRowCount)
                    ' Keeps the progress form repainting during the loop.
                    System.Windows.Forms.Application.DoEvents()
                    msgForm.DefInstance.pbProg.Value = iProg
                    ' A new ccLEDES is created for each invoice row, always with the same target
                    ' file path.
                    ledesExport = New ccLEDES(txtLedesExportDatafile.Text)
                    ledesExport.BQActivityIDAsTaskID = ChkActivityCodeTaskCode.Checked

                    ledesExport.INVOICE_DATE = ledesExport.cf_PadDate(CDate(adoRsBillMast.Rows(i)("InvoiceDate")))
                    ledesExport.INVOICE_NUMBER = CStr(adoRsBillMast.Rows(i)("TransactionInvNum"))
                    ' The qualified column name is tried first. If the DataTable has no column by
                    ' that name, the indexer throws and the plain name is used instead. A null
                    ' value becomes an empty string.
                    Try
                        ledesExport.CLIENT_ID = IIf(IsDBNull(adoRsBillMast.Rows(i)("TransactionTable.ClientID")) = True, "", adoRsBillMast.Rows(i)("TransactionTable.ClientID"))
                    Catch ex As Exception
                        ledesExport.CLIENT_ID = IIf(IsDBNull(adoRsBillMast.Rows(i)("ClientID")) = True, "", adoRsBillMast.Rows(i)("ClientID"))

                    End Try

                    Try
                        ledesExport.LAW_FIRM_MATTER_ID = IIf(IsDBNull(adoRsBillMast.Rows(i)("TransactionTable.ProjectID")) = True, "", adoRsBillMast.Rows(i)("TransactionTable.ProjectID"))
                    Catch ex As Exception
                        ledesExport.LAW_FIRM_MATTER_ID = IIf(IsDBNull(adoRsBillMast.Rows(i)("ProjectID")) = True, "", adoRsBillMast.Rows(i)("ProjectID"))

                    End Try

                    ' fp_MapClientItem builds a query from the combo text and the two IDs. Its
                    ' scalar result, run on cnGlobal, is stored in the form-level sClientMatterID
                    ' rather than a local variable.
                    sClientMtr = fp_MapClientItem(Me.cmbClientMatterID.Text.Trim, ledesExport.CLIENT_ID, ledesExport.LAW_FIRM_MATTER_ID)

                    sClientMatterID = gf_ExecuteQueryScalar(sClientMtr, cnGlobal)

                    ' The invoice total is the billed amount plus any retainer applied, with nulls
                    ' counted as 0. For example, 1500 and 250 give 1750.
                    dTransAmt = IIf(IsDBNull(adoRsBillMast.Rows(i)("TransactionInvBillAmt")) = True, 0, adoRsBillMast.Rows(i)("TransactionInvBillAmt"))

                    dTransAmt = dTransAmt + IIf(IsDBNull(adoRsBillMast.Rows(i)("InvRetainerAmtApplied")) = True, 0, adoRsBillMast.Rows(i)("InvRetainerAmtApplied"))

                    ' The total is converted with CStr, so its format follows the current culture.
                    ' The billing start and end dates that follow fall back to InvoiceDate when
                    ' the from or to date is null.
                    ledesExport.INVOICE_TOTAL = CStr(dTransAmt)

                    ' Set Bill Start Date
                    ledesExport.BILLING_START_DATE = ledesExport.cf_PadDate(IIf(IsDBNull(adoRsBillMast.Rows(i)("TransactionInvDateFrom")) = True, adoRsBillMast.Rows(i)("InvoiceDate"), adoRsBillMast.Rows(i)("TransactionInvDateFrom")))

                    ' Set Bill End Date
                    ledesExport.BILLING_END_DATE = ledesExport.cf_PadDate(IIf(IsDBNull(adoRsBillMast.Rows(i)("TransactionInvDateTo")) = True, adoRsBillMast.Rows(i)("InvoiceDate"), adoRsBillMast.Rows(i)("TransactionInvDateTo")))

                    ledesExport.INVOICE_DESCRIPTION = IIf(IsDBNull(adoRsBillMast.Rows(i)("ProjectName")) = True, "", adoRsBillMast.Rows(i)("ProjectName"))

                    ledesExport.LINE_ITEM_NUMBER = "0"

                    ' The same law firm ID, taken from txtEmployerID, is applied to every invoice.
                    ledesExport.LAW_FIRM_ID = txtEmployerID.Text
                    ledesExport.CLIENT_MATTER_ID = sClientMatterID
                    ' Time entries and expenses are added separately. A failure in either is
                    ' passed on and stops the export.
                    ledesExport.cp_AddTimeEntryData(adoRsBillMast.Rows(i)("TransactionID"), gs_ConnectString)
                    ledesExport.cp_AddExpense(adoRsBillMast.Rows(i)("TransactionID"), gs_ConnectString)

                    ' The counter advances only after both the time-entry and expense calls
                    ' succeed.
                    iProg = iProg + 1
                Next
            Catch ex As Exception
                Throw
            End Try

        Finally
            msgForm.DefInstance.Visible = False
            msgForm.DefInstance.Close()
        End Try

    End Sub


End Class
