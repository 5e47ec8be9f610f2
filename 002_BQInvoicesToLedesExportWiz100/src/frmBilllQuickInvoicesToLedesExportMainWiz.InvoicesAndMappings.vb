' Exports the invoices selected in a grid to LEDES records and maintains the per-client activity
' and expense code mappings used for that export. The export loop walks the selected rows of
' gridInvoices. For each invoice it builds one ccLEDES object from the row's cells, the Project
' table in dsMapping and a few database lookups, then hands each transaction to the ccLEDES add
' methods either as detail lines or as a summary. The target file is picked through
' cmdBrowse_Click, which creates it empty, and pf_WriteData writes a file holding only the header
' line. The invoice grid is filled with unpaid, non-draft transactions and preselected from
' gs_InvoiceString, while the two mapping grids are bound to dsMapping tables, filtered by the
' chosen client and written back to dsMapping's XML file after rows are deleted.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form

#Region "Function "

#Region "Ledes Export Datafile - Invoice Number Selected"
    ''' <summary>
    ''' Converts every selected invoice row, one at a time, while a progress form shows how far the
    ''' loop has got. A new ccLEDES object is made per invoice, pointed at the file named in
    ''' txtLedesExportDatafile. Invoice-level fields are set first, and the line items are added
    ''' afterwards.
    ''' </summary>
    Private Sub fp_InvoiceNumSelected()
        Try

            Dim i, NumItems As Integer

            Dim TransRow As UltraGridRow
            Dim TransRows() As DataRow

            Dim oLedes As ccLEDES
            Dim sGetProjectName As String
            Dim sGetClientMattID, sSql As String

            Dim bSendFlatFeeAsSeperate As Boolean
            Dim bSendExpensesAsSeperate As Boolean

            Dim projRows() As DataRow
            Dim sProjID As String
            Dim sTransProjectID As String
            Dim projRowsTrans() As DataRow

            Try

                NumItems = 0

                ' The selected-row count becomes the progress bar maximum and the total shown in
                ' the progress label.
                i = gridInvoices.Selected.Rows.Count

                ' 10.0.9.5 start add
                msgForm.DefInstance.Visible = True
                msgForm.DefInstance.Text = "Converting to LEDES™ Format...."
                msgForm.DefInstance.pbProg.Maximum = i
                msgForm.DefInstance.cmdCancel.Visible = False
                Dim totalinvoicesToexport As Integer = i
                ' 10.0.9.5 end

                For Each TransRow In gridInvoices.Selected.Rows

                    ' 10.0.9.5 start - add
                    msgForm.DefInstance.txtProg.Text = CStr(totalinvoicesToexport) & "/" & CStr(NumItems)
                    ' The bar and the label both use NumItems, the count of invoices finished
                    ' before this one, so with three rows selected the label reads 3/0, then 3/1,
                    ' then 3/2; DoEvents lets the form repaint inside the loop.
                    msgForm.DefInstance.pbProg.Value = NumItems
                    System.Windows.Forms.Application.DoEvents()
                    ' 10.0.9.5 end

                    oLedes = New ccLEDES(txtLedesExportDatafile.Text)

                    bSendFlatFeeAsSeperate = False
                    bSendExpensesAsSeperate = False

                    With oLedes
                        ' The invoice date is required here; CDate throws on a null cell, and the
                        ' error reaches the caller.
                        .INVOICE_DATE = .cf_PadDate(CDate(TransRow.Cells("InvoiceDate").Value)) ' 10.0.8.1
                        .BQActivityIDAsTaskID = ChkActivityCodeTaskCode.Checked
                        .INVOICE_NUMBER = CStr(TransRow.Cells("TransactionInvNum").Value)
                        .CLIENT_ID = CStr(TransRow.Cells("ClientID").Value)

                        ' 10.0.6.8 - set the Matter ID...
                        TransRows = dsMapping.Tables("Project").Select("ProjectID='" + TransRow.Cells("ProjectID").Value + "'")
                        ' A Project mapping row replaces the grid's ProjectID with its
                        ' MapProjectIDTo value; without one, the raw ProjectID becomes the matter
                        ' ID.
                        If TransRows.Length > 0 Then
                            .LAW_FIRM_MATTER_ID = TransRows(0)("MapProjectIDTo").ToString
                        Else
                            .LAW_FIRM_MATTER_ID = TransRow.Cells("ProjectID").Value
                        End If


                        ' This call must come after the matter ID is set, because fp_MapClientItem
                        ' receives that mapped ID along with the client ID and the combo text, and
                        ' it returns a query that the next line runs to get the client-matter ID.
                        sGetClientMattID = fp_MapClientItem(Me.cmbClientMatterID.Text.Trim, .CLIENT_ID, .LAW_FIRM_MATTER_ID) ' 10.0.6.5

                        sClientMatterID = gf_ExecuteQueryScalar(sGetClientMattID, cnGlobal)
                        Dim tInvBillAmt As Double
                        ' The total is the bill amount plus the retainer applied, with a null read
                        ' as zero: a bill of 900 with 100 of retainer gives 1000, and a null
                        ' retainer gives 900.
                        tInvBillAmt = IIf(IsDBNull(TransRow.Cells("TransactionInvBillAmt").Value), 0, TransRow.Cells("TransactionInvBillAmt").Value)
                        tInvBillAmt += IIf(IsDBNull(TransRow.Cells("InvRetainerAmtApplied").Value), 0, TransRow.Cells("InvRetainerAmtApplied").Value)
                        .INVOICE_TOTAL = tInvBillAmt


                        ' A missing from or to date falls back to the invoice date, so an invoice
                        ' with neither reports a one-day period on its invoice date.
                        .BILLING_START_DATE = .cf_PadDate(CDate(IIf(IsDBNull(TransRow.Cells("TransactionInvDateFrom").Value), TransRow.Cells("InvoiceDate").Value, TransRow.Cells("TransactionInvDateFrom").Value))) ' 10.0.8.1
                        .BILLING_END_DATE = .cf_PadDate(CDate(IIf(IsDBNull(TransRow.Cells("TransactionInvDateTo").Value), TransRow.Cells("InvoiceDate").Value, TransRow.Cells("TransactionInvDateTo").Value))) ' 10.0.8.1


                        ' Quotes in the project ID are doubled so the value stays inside the SQL
                        ' string literal.
                        sGetProjectName = "SELECT ProjectName FROM Project WHERE ProjectID='" & Replace(Convert.ToString(TransRow.Cells("ProjectID").Value), "'", "''") & "'"

                        .INVOICE_DESCRIPTION = Convert.ToString(gf_genericScalarExecute(sGetProjectName, gs_ConnectString))

                        .LINE_ITEM_NUMBER = "0"

                        .LAW_FIRM_ID = Me.txtEmployerID.Text

                        ' The timekeeper name and ID both come from EmployeeID; a null gives an
                        ' empty string for both.
                        .TIMEKEEPER_NAME = IIf(IsDBNull(TransRow.Cells("EmployeeID").Value), "", TransRow.Cells("EmployeeID").Value)
                        .TIMEKEEPER_ID = .TIMEKEEPER_NAME
                        .CLIENT_MATTER_ID = sClientMatterID

                        ' The sales-tax checkbox is copied into bSendTaxSepforRegMode for each
                        ' invoice; this method does not read it.
                        bSendTaxSepforRegMode = chkSalesTaxasSeperate.Checked

                        ' 10.0.9.3 joint invoice for child if needed
                        sTransProjectID = ""
                        ' TransactionJointInv is "0" for an ordinary invoice, and any other value
                        ' takes the joint-invoice path; sTransProjectID is then reused to hold
                        ' each child transaction's ProjectID.
                        sTransProjectID = CStr(TransRow.Cells("TransactionJointInv").Value)

                        If (sTransProjectID <> "0") Then
                            ' A joint invoice takes its matter ID, client-matter ID and
                            ' description from the client record that owns the row's project,
                            ' replacing the values set above; a failed lookup gives an empty
                            ' string.
                            .LAW_FIRM_MATTER_ID = gf_GetClientFieldforJtInv("ClientOther5", CStr(TransRow.Cells("ProjectID").Value))
                            .CLIENT_MATTER_ID = gf_GetClientFieldforJtInv("ClientOther4", CStr(TransRow.Cells("ProjectID").Value))
                            .INVOICE_DESCRIPTION = gf_GetClientFieldforJtInv("ClientOther3", CStr(TransRow.Cells("ProjectID").Value))
                            ' Every unpaid transaction that carries this invoice number is read,
                            ' so each child transaction adds its own lines to the one invoice.
                            sSql = "SELECT TransactionTable.TransactionID,TransactionTable.ProjectID FROM TransactionTable WHERE TransactionInvNum=?"
                            sSql = sSql + " AND PayID is NULL;"
                            Dim rdrChildrenTrans As OleDbDataReader = Nothing
                            Dim oCmd As OleDbCommand = Nothing
                            oCmd = New OleDbCommand(sSql, cnGlobal)
                            ' OleDb binds parameters by their position at the ? placeholder; the
                            ' name given here plays no part in the matching.
                            oCmd.Parameters.AddWithValue("@TransactionInvNum", Convert.ToString(TransRow.Cells("TransactionInvNum").Value))
                            rdrChildrenTrans = oCmd.ExecuteReader()

                            ' Build the TE string if "SuppressTE" is True for a given ProjectID
                            While rdrChildrenTrans.Read()
                                sTransProjectID = CStr(rdrChildrenTrans("ProjectID"))
                                projRowsTrans = Nothing
                                ' Detail lines (time entries, then expenses) are added when the
                                ' Project table is empty or has no row for the child's project; a
                                ' row with SuppressTE set produces summarized lines instead.
                                If dsMapping.Tables("Project").Rows.Count > 0 Then
                                    projRowsTrans = dsMapping.Tables("Project").[Select]("ProjectID='" + sTransProjectID + "'")
                                    If (projRowsTrans.Length = 0) Then
                                        projRowsTrans = Nothing
                                        .cp_AddTimeEntryData((rdrChildrenTrans("TransactionID")), gs_ConnectString)
                                        ' Exp's
                                        .cp_AddExpense((rdrChildrenTrans("TransactionID")), gs_ConnectString)
                                    Else

                                        If projRowsTrans(0)("SuppressTE") = True Then
                                            ' Before summarizing, CLIENT_MATTER_ID goes back to
                                            ' the value from the client-matter query, replacing
                                            ' the joint-invoice client field, and it stays that
                                            ' way for the later children of this invoice.
                                            .CLIENT_MATTER_ID = sClientMatterID
                                            projRowsTrans = dsMapping.Tables("Project").[Select]("ProjectID='" + sTransProjectID + "'")
                                            .cp_AddSumerizedData((rdrChildrenTrans("TransactionID")), gs_ConnectString, projRowsTrans(0))
                                            ' 10.0.6.6
                                            bSendTaxSep = chkSalesTaxasSeperate.Checked
                                            If (bSendTaxSep = True) Then
                                                .cp_AddSumerizedSalesTaxData((rdrChildrenTrans("TransactionID")), gs_ConnectString, projRowsTrans(0))
                                            End If
                                        Else
                                            .cp_AddTimeEntryData((rdrChildrenTrans("TransactionID")), gs_ConnectString)
                                            ' Exp's
                                            .cp_AddExpense((rdrChildrenTrans("TransactionID")), gs_ConnectString)
                                        End If
                                    End If
                                Else
                                    .cp_AddTimeEntryData((rdrChildrenTrans("TransactionID")), gs_ConnectString)
                                    ' Exp's
                                    .cp_AddExpense((rdrChildrenTrans("TransactionID")), gs_ConnectString)
                                End If
                            End While
                            ' The reader is closed before the next invoice runs more queries on
                            ' cnGlobal.
                            rdrChildrenTrans.Close()
                        Else ' JI is zero - NOT joint invoice
                            ' For an ordinary invoice, the same three-way choice as the joint path
                            ' is applied once, to this row's own TransactionID and ProjectID.
                            sProjID = CStr(TransRow.Cells("ProjectID").Value)
                            projRows = Nothing
                            If dsMapping.Tables("Project").Rows.Count > 0 Then
                                projRows = dsMapping.Tables("Project").[Select]("ProjectID='" + sProjID + "'")

                                If (projRows.Length = 0) Then
                                    projRows = Nothing
                                    .cp_AddTimeEntryData((TransRow.Cells("TransactionID").Value), gs_ConnectString)
                                    ' Exp's
                                    .cp_AddExpense((TransRow.Cells("TransactionID").Value), gs_ConnectString)
                                Else
                                    If projRows(0)("SuppressTE") = True Then 'SuppressTE - For "Summerized" 
                                        .CLIENT_MATTER_ID = sClientMatterID
                                        projRows = dsMapping.Tables("Project").[Select]("ProjectID='" + sProjID + "'")
                                        .cp_AddSumerizedData((TransRow.Cells("TransactionID").Value), gs_ConnectString, projRows(0))
                                        ' 10.0.6.6
                                        bSendTaxSep = chkSalesTaxasSeperate.Checked
                                        If (bSendTaxSep = True) Then
                                            .cp_AddSumerizedSalesTaxData((TransRow.Cells("TransactionID").Value), gs_ConnectString, projRows(0))
                                        End If
                                    Else
                                        .cp_AddTimeEntryData((TransRow.Cells("TransactionID").Value), gs_ConnectString)
                                        ' Exp's
                                        .cp_AddExpense((TransRow.Cells("TransactionID").Value), gs_ConnectString)
                                    End If
                                End If

                            Else
                                .cp_AddTimeEntryData((TransRow.Cells("TransactionID").Value), gs_ConnectString)
                                ' Exp's
                                .cp_AddExpense((TransRow.Cells("TransactionID").Value), gs_ConnectString)
                            End If
                        End If

                        ' This count of finished invoices feeds the progress label and bar on the
                        ' next pass.
                        NumItems = NumItems + 1
                    End With
                Next

            Catch ex As Exception
                ' The error is rethrown unchanged for the caller to handle.
                Throw
            End Try

        Finally
            ' Runs on success and on error, so the progress form is hidden and closed whether the
            ' loop finished or threw.
            msgForm.DefInstance.Visible = False
            msgForm.DefInstance.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Reads one column, named by sField, from the Client record that owns the given project,
    ''' through the Project-to-Client join. Quotes in the project ID are doubled, so P'1 becomes
    ''' 'P''1', while the field name is inserted as given. Any exception returns an empty string.
    ''' </summary>
    Private Function gf_GetClientFieldforJtInv(ByVal sField As String, ByVal sProjectID As String) As String
        Dim sSql As String

        Try
            sSql = "SELECT Client." & sField & " FROM Project INNER JOIN Client ON Project.ClientID = Client.ClientID"
            sSql = sSql & " WHERE (((Project.ProjectID)='" & Replace(sProjectID, "'", "''") & "'));"

            Return gf_ExecuteQueryScalar(sSql, cnGlobal)

        Catch ex As Exception
            Return String.Empty
        End Try

    End Function

    Private Function pf_WriteData(ByVal txtFile As String) As Boolean

        Dim sLedesHeader As String
        ' The header is one text line: the format name followed by [], then 24 field names, each
        ' followed by | except the last, which is followed by [] to close the record.
        sLedesHeader = "LEDES1998B[]INVOICE_DATE|INVOICE_NUMBER|CLIENT_ID|LAW_FIRM_MATTER_ID|"
        sLedesHeader = sLedesHeader & "INVOICE_TOTAL|BILLING_START_DATE|BILLING_END_DATE|INVOICE_DESCRIPTION|LINE_ITEM_NUMBER|"
        sLedesHeader = sLedesHeader & "EXP/FEE/INV_ADJ_TYPE|LINE_ITEM_NUMBER_OF_UNITS|LINE_ITEM_ADJUSTMENT_AMOUNT|LINE_ITEM_TOTAL|"
        sLedesHeader = sLedesHeader & "LINE_ITEM_DATE|LINE_ITEM_TASK_CODE|LINE_ITEM_EXPENSE_CODE|LINE_ITEM_ACTIVITY_CODE|"
        sLedesHeader = sLedesHeader & "TIMEKEEPER_ID|LINE_ITEM_DESCRIPTION|LAW_FIRM_ID|LINE_ITEM_UNIT_COST|TIMEKEEPER_NAME|"
        sLedesHeader = sLedesHeader & "TIMEKEEPER_CLASSIFICATION|CLIENT_MATTER_ID[]"

        Dim strBuilder As New Text.StringBuilder()
        strBuilder.Append(sLedesHeader)

        Dim sw As IO.StreamWriter

        ' CreateText creates the file or empties an existing one, so any rows already in it are
        ' lost. The function returns True whenever no exception occurs, and exceptions reach the
        ' caller.
        sw = IO.File.CreateText(txtFile)
        sw.WriteLine(strBuilder)
        sw.Flush()
        sw.Close()

        Return True

    End Function


    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Try
            Dim sLedesExportDataFile As String

            ' A failed dialog returns Nothing, which equals String.Empty in a VB string
            ' comparison, so both a cancel and an error keep the previous strBQExpFile.
            sLedesExportDataFile = fnGetLedesExportDataFile()
            If sLedesExportDataFile <> String.Empty Then
                strBQExpFile = sLedesExportDataFile
            End If

            ' When a path is known, whether new or kept from before, it is shown and the wizard's
            ' next step is enabled.
            If (strBQExpFile <> String.Empty) Then

                If (strBQExpFile <> "") Then

                    txtLedesExportDatafile.Text = strBQExpFile
                    Me.UT.Tools.Item("knext").SharedProps.Enabled = True

                Else
                    MessageBox.Show("Unable to open data file " & strBQExpFile & vbLf & "Not a Ledes export file", "Mesaage", MessageBoxButtons.OK)
                    Me.UT.Tools.Item("kNext").SharedProps.Enabled = False
                    Exit Sub

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Message")
        End Try
    End Sub


    Private Function fnGetLedesExportDataFile() As String
        Try

            dlgOpen.FileName = strBQExpFile
            dlgOpen.DefaultExt = ".lds"
            dlgOpen.Title = "Select BillQuick Invoices to LEDES Export File"
            dlgOpen.Filter = "Ledes Export File(*.LDS)|*.LDS"
            ' With CheckFileExists off, a new file name can be typed, and AddExtension adds the
            ' .lds default when no extension is given.
            dlgOpen.CheckFileExists = False
            dlgOpen.AddExtension = True
            ' A cancelled dialog returns an empty name and leaves every file as it was.
            If dlgOpen.ShowDialog() <> DialogResult.OK Then Return String.Empty
            ' The chosen file is created, or emptied if it already exists, as soon as the dialog
            ' is confirmed, before any export runs.
            IO.File.CreateText(dlgOpen.FileName).Close()
            Return dlgOpen.FileName
        Catch ex As Exception
            ' After the message, the function ends without a Return, so it gives Nothing.
            MessageBox.Show(ex.Message, "Message")
        End Try
    End Function

    Private Sub txtInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInv.KeyDown
        ' Keys pressed in the search box are passed on to the invoice grid's navigation helper.
        KeysNavigate(gridInvoices, e.KeyCode)
    End Sub

    Private Sub txtInv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInv.TextChanged
        ' Each change to the text filters the invoice drop-down grid again.
        gp_SearchFilterDropDown(Me.txtInv, gridInvoices)
    End Sub


    Private Sub gridInvoices_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridInvoices.KeyDown

        ' Enter or Tab accepts the active row: the text of its first cell goes into the search box
        ' and the drop-down grid is hidden.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            Me.txtInv.Text = gridInvoices.ActiveRow.Cells(0).Text
            gridInvoices.Visible = False
        End If
    End Sub


    Private Sub gridInvoices_AfterSortChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BandEventArgs) Handles gridInvoices.AfterSortChange
        ' An empty grid has no Rows(0), so the scroll is skipped.
        If gridInvoices.Rows.Count < 1 Then
            Exit Sub
        End If
        gridInvoices.ActiveRowScrollRegion.ScrollRowIntoView(gridInvoices.Rows(0))
    End Sub
    ''' <summary>
    ''' Loads the unpaid invoices into lg_gridInvoices, then selects the rows of gridInvoices whose
    ''' invoice numbers appear in gs_InvoiceString.
    ''' </summary>
    Private Sub fp_fillGridWithExternalInvoices()

        ' A failing statement is skipped and the method goes on, so a failed query or a missing
        ' column leaves the grids partly filled with no message.
        On Error Resume Next
        ' 10.0.9.0
        Dim sTempString As String() ' 10.0.9.1 added "()"
        Dim iCount As Integer
        Dim iCounter As Integer
        Dim sQuery As String
        Dim dtExtInvoices As DataTable
        Dim iLastCount As Integer
        Dim iFirstCount As Integer

        ' 10.0.8.1 - remove lock for invoices
        If gs_DataProvider = "JET" Then
            ' Both queries list non-draft transactions with a nonzero invoice number and no
            ' payment, ordered by invoice number; the SQL Server form converts PayID to text so it
            ' can test for an empty value.
            sQuery = "SELECT DISTINCT(TransactionInvNum),* FROM TransactionTable WHERE TransactionInvNum <> '0' AND (IsDraft = 0 OR IsDraft Is Null) AND (PayID =" & Chr(34) & Chr(34) & " OR PayID IS NULL) ORDER BY TransactionInvNum;"

        ElseIf (gs_DataProvider = "SQL") Then
            sQuery = "SELECT  ( TransactionInvNum),* FROM TransactionTable WHERE TransactionInvNum <> '0' AND (IsDraft = 0 OR IsDraft Is Null) AND (CONVERT(VARCHAR(40),PayID) is NULL  OR CONVERT(VARCHAR(40),PayID)='' ) ORDER BY TransactionInvNum;"
        End If
        dtExtInvoices = New DataTable
        dtExtInvoices = gf_genericQueryExecute(sQuery, gs_ConnectString)
        ' The results are bound to lg_gridInvoices, while the matching below reads the rows of
        ' gridInvoices.
        lg_gridInvoices.DataSource = dtExtInvoices

        Application.DoEvents()
        ' gs_InvoiceString holds the invoice numbers to preselect, split on gs_Seperator; empty
        ' pieces, such as one after a trailing separator, are skipped.
        sTempString = gs_InvoiceString.Split(gs_Seperator)
        iLastCount = sTempString.Length
        iFirstCount = gridInvoices.Rows.Count
        For i As Integer = 0 To iFirstCount - 1
            For j As Integer = 0 To iLastCount - 1
                If sTempString.GetValue(j).ToString = "" Then
                    Continue For
                End If
                ' With tokens A and C and rows A, B, C in that order, row 0 is selected and lg row
                ' 0 deleted (iCounter becomes 1), then row 2 is selected and lg row 1, which now
                ' holds C, is deleted. This depends on both grids listing their rows in the same
                ' order.
                If gridInvoices.Rows.Item(i).Cells("TransactionInvNum").Value = (CStr(sTempString.GetValue(j))) Then
                    gridInvoices.Rows.Item(i).Selected = True
                    ' The matching row is also deleted from lg_gridInvoices, whose later rows each
                    ' delete moves up one (iCounter counts them); False suppresses the delete prompt.
                    lg_gridInvoices.Rows.Item(i - iCounter).Delete(False)
                    iCounter = iCounter + 1
                End If
            Next
        Next
        ' The summary text appears only when two or more rows are selected; with one or none, the
        ' search box keeps its text.
        If gridInvoices.Selected.Rows.Count > 1 Then
            txtInv.Text = CStr(gridInvoices.Selected.Rows.Count) & " Items Selected"
        End If
        Exit Sub
    End Sub

    Private Sub lg_gridInvoices_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles lg_gridInvoices.InitializeLayout
        gp_SetColorScheme(sender, True, False, False, False, 10)
    End Sub
    Private Sub cmbClientID_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbClientID.InitializeLayout, cmbExpClientID.InitializeLayout

        ' Both client combos share this handler, so each must have these four columns.
        Dim colLoc As UltraGridBand = e.Layout.Bands(0)
        colLoc.Columns("ClientID").Header.Caption = "ID"
        colLoc.Columns("ClientFName").Header.Caption = "First name"
        colLoc.Columns("ClientLName").Header.Caption = "Last name"
        colLoc.Columns("ClientCompany").Header.Caption = "Company"
        colLoc = Nothing
        gp_SetColorScheme(sender, False, True, True, True, 10)
    End Sub

    Private Sub fp_getDatasetGridmapping()
        ' The activity grid shows Table1 and the expense grid shows Table2, both from the same
        ' dsMapping that fp_savedataSet writes.
        gridMapping.DataSource = dsMapping.Tables("Table1")
        gridExpenseMapping.DataSource = dsMapping.Tables("Table2")
    End Sub
    Private Sub gridMapping_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMapping.AfterRowsDeleted
        ' Deleting rows writes the mapping dataset to its file at once.
        fp_savedataSet()
    End Sub
    Private Sub gridMapping_BeforeRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowInsertEventArgs) Handles gridMapping.BeforeRowInsert
        ' New rows take the client chosen in the combo, because the ClientID column is hidden and
        ' cannot be typed into.
        e.Band.Columns("ClientID").DefaultCellValue = cmbClientID.Text
    End Sub
    Private Sub gridExpenseMapping_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridExpenseMapping.AfterRowsDeleted
        fp_savedataSet()
    End Sub
    Private Sub gridExpenseMapping_BeforeRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowInsertEventArgs) Handles gridExpenseMapping.BeforeRowInsert
        e.Band.Columns("ClientID").DefaultCellValue = cmbExpClientID.Text
    End Sub
    Private Sub gridMapping_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridMapping.InitializeLayout
        Dim Band As UltraGridBand
        gp_SetColorScheme(sender, True, True, True, True, 10)
        Band = e.Layout.Bands(0)
        ' ClientID is hidden because the grid is filtered by client. Activity ID comes first, with
        ' a drop-down filled from cmbActivityID, followed by the custom ID.
        Band.Columns("ClientID").Hidden = True
        Band.Columns("LEDESActID").Header.Caption = "Custom ID"
        Band.Columns("LEDESActID").Header.VisiblePosition = 1

        Band.Columns("ActivityID").Header.Caption = "Activity ID"
        Band.Columns("ActivityID").ValueList = cmbActivityID
        Band.Columns("ActivityID").Header.VisiblePosition = 0

        Band = Nothing

        Dim oOvr As UltraGridOverride
        oOvr = e.Layout.Override
        ' Users can select several rows, sort on several columns, edit a cell by clicking it,
        ' delete rows (which triggers a save) and add rows through a fixed row at the top.
        oOvr.SelectTypeRow = SelectType.Extended
        oOvr.HeaderClickAction = HeaderClickAction.SortMulti
        oOvr.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
        oOvr.RowSelectors = DefaultableBoolean.True
        oOvr.AllowUpdate = DefaultableBoolean.True
        oOvr.CellClickAction = CellClickAction.Edit
        oOvr.AllowDelete = DefaultableBoolean.True
        oOvr.AllowAddNew = AllowAddNew.FixedAddRowOnTop
        oOvr.TipStyleScroll = TipStyle.Show
        oOvr = Nothing

    End Sub
    Private Sub gridExpenseMapping_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridExpenseMapping.InitializeLayout
        Dim Band As UltraGridBand
        ' Uses the same layout as the activity grid, with expense IDs from cmbExpenseID in the
        ' first column.
        gp_SetColorScheme(sender, True, True, True, True, 10)
        Band = e.Layout.Bands(0)
        Band.Columns("ClientID").Hidden = True
        Band.Columns("LEDESActID").Header.Caption = "Custom ID"
        Band.Columns("LEDESActID").Header.VisiblePosition = 1

        Band.Columns("ExpenseID").Header.Caption = "Expense ID"
        Band.Columns("ExpenseID").ValueList = cmbExpenseID
        Band.Columns("ExpenseID").Header.VisiblePosition = 0

        Band = Nothing

        Dim oOvr As UltraGridOverride
        oOvr = e.Layout.Override
        oOvr.SelectTypeRow = SelectType.Extended
        oOvr.HeaderClickAction = HeaderClickAction.SortMulti
        oOvr.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
        oOvr.RowSelectors = DefaultableBoolean.True
        oOvr.AllowUpdate = DefaultableBoolean.True
        oOvr.CellClickAction = CellClickAction.Edit
        oOvr.AllowDelete = DefaultableBoolean.True
        oOvr.AllowAddNew = AllowAddNew.FixedAddRowOnTop
        oOvr.TipStyleScroll = TipStyle.Show
        oOvr = Nothing

    End Sub
    Private Sub fp_savedataSet()
        ' Writes only when the dataset reports changes, and includes the schema so the file can be
        ' read back with its column types; bValueChanged is then cleared.
        If (dsMapping.HasChanges = True) Then
            dsMapping.WriteXml(dsMapping.SetPath, XmlWriteMode.WriteSchema)
            bValueChanged = False
        End If
    End Sub
    Private Sub fp_getClientMappingDetail(ByVal sClientID As String)
        Try
            ' Clearing first replaces the previous client filter, so the grid shows only rows
            ' whose ClientID equals the given ID; errors are ignored.
            Me.gridMapping.DisplayLayout.Bands(0).ColumnFilters("ClientID").ClearFilterConditions()
            Me.gridMapping.DisplayLayout.Bands(0).ColumnFilters("ClientID").FilterConditions.Add(FilterComparisionOperator.Equals, sClientID)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub fp_getClientExpMappingDetail(ByVal sClientID As String)
        Try
            Me.gridExpenseMapping.DisplayLayout.Bands(0).ColumnFilters("ClientID").ClearFilterConditions()
            Me.gridExpenseMapping.DisplayLayout.Bands(0).ColumnFilters("ClientID").FilterConditions.Add(FilterComparisionOperator.Equals, sClientID)


        Catch ex As Exception

        End Try
    End Sub
    Private Sub cmbClientID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbClientID.KeyDown, cmbExpClientID.KeyDown
        ' The Delete key is marked as handled, so the combo does not act on it.
        If (e.KeyData = Keys.Delete) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub cmbClientID_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles cmbClientID.RowSelected
        Try
            ' Choosing a client filters the activity mapping grid to that client; if there is no
            ' active row or no ClientID cell, the error is ignored.
            fp_getClientMappingDetail(CStr(Me.cmbClientID.ActiveRow.Cells("ClientID").Value))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbExpClientID_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles cmbExpClientID.RowSelected
        Try
            ' Choosing a client filters the expense mapping grid to that client, and any error is
            ' ignored.
            fp_getClientExpMappingDetail(CStr(Me.cmbExpClientID.ActiveRow.Cells("ClientID").Value))
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
