' Keeps memorized report queries and the report folder for this form. Saving copies every filter
' control into the "Qry" row that matches the typed query name, then writes it back through
' OleDbDataAdapter1. A blank name, New and Save As each open a modal frmReportPanel that works on
' the same dSet and adapter. Browsing for a folder changes gs_ReportDir and g_ListfromDB, then
' refills the report grid. These routines share dSet, OleDbDataAdapter1, fs_ReportWanted,
' gs_ReportDir and g_ListfromDB with the rest of the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Partial Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates the first stored query whose name matches the trimmed combo text. A blank name is
    ''' handed to fp_NewQ instead. If no row matches, nothing is written and no message is shown.
    ''' </summary>
    Private Sub fp_SaveQuery()

        Dim qRows() As DataRow
        Dim sQueryName As String

        sQueryName = Trim(cmbQueryName.Text) & ""

        If sQueryName = "" Then
            fp_NewQ()
            Exit Sub
        Else

            If sQueryName <> "" Then
                ' gf_CleanString is applied to the name before it goes inside the quoted
                ' DataTable.Select filter expression.
                qRows = dSet.Tables("Qry").Select("QueryName='" & gf_CleanString(sQueryName) & "'")

                If qRows.Length > 0 Then
                    qRows(0).BeginEdit()
                    qRows(0).Item("QueryName") = Trim(cmbQueryName.Text) & ""
                    qRows(0).Item("QueryString") = Trim(txtQuery.Text) & ""
                    ' CInt on a Boolean gives -1 for True and 0 for False, so the On and And flags
                    ' are stored as -1 or 0.
                    qRows(0).Item("QueryAppend") = CInt(chkAppend.Checked)
                    qRows(0).Item("Q1On") = CInt(chk1.Checked)
                    qRows(0).Item("Q1And") = CInt(opt1a.Checked)
                    qRows(0).Item("Q1Field") = Trim(cmbField1.Text) & ""
                    ' Dates are stored as text from CStr, so their format follows the current
                    ' culture.
                    qRows(0).Item("Q1From") = CStr(dateFrom1.Value)
                    qRows(0).Item("Q1To") = CStr(dateTo1.Value)

                    qRows(0).Item("Q2On") = CInt(chk2.Checked)
                    qRows(0).Item("Q2And") = CInt(opt2a.Checked)
                    qRows(0).Item("Q2Field") = Trim(cmbField2.Text) & ""
                    qRows(0).Item("Q2From") = CStr(dateFrom2.Value)
                    qRows(0).Item("Q2To") = CStr(dateTo2.Value)

                    qRows(0).Item("Q3On") = CInt(chk3.Checked)
                    qRows(0).Item("Q4On") = CInt(chk4.Checked)
                    qRows(0).Item("Q5On") = CInt(chk5.Checked)
                    qRows(0).Item("Q6On") = CInt(chk6.Checked)

                    qRows(0).Item("Q3And") = CInt(opt3a.Checked)
                    qRows(0).Item("Q4And") = CInt(opt4a.Checked)
                    qRows(0).Item("Q5And") = CInt(opt5a.Checked)
                    qRows(0).Item("Q6And") = CInt(opt6a.Checked)

                    qRows(0).Item("Q3Field") = Trim(cmbField3.Text) & ""
                    qRows(0).Item("Q4Field") = Trim(cmbField4.Text) & ""
                    qRows(0).Item("Q5Field") = Trim(cmbField5.Text) & ""
                    qRows(0).Item("Q6Field") = Trim(cmbField6.Text) & ""

                    'BILQUIK-273 - Code to save discrete selection,range selection criteria as applicable
                    qRows(0).Item("Q3From") = Trim(cmbFrom3.Text) & ""
                    qRows(0).Item("Q4From") = Trim(cmbFrom4.Text) & ""
                    qRows(0).Item("Q5From") = Trim(cmbFrom5.Text) & ""
                    qRows(0).Item("Q6From") = Trim(cmbFrom6.Text) & ""

                    qRows(0).Item("Q3To") = Trim(cmbTo3.Text) & ""
                    qRows(0).Item("Q4To") = Trim(cmbTo4.Text) & ""
                    qRows(0).Item("Q5To") = Trim(cmbTo5.Text) & ""
                    qRows(0).Item("Q6To") = Trim(cmbTo6.Text) & ""

                    'BILQUIK-500 - Logic to save discrete selection and rangeselection options, if any
                    With Me
                        ' Criteria 3 to 6 pair with discrete controls 1 to 4. A From value gets a
                        ' mode prefix when the range text is set or the discrete box no longer
                        ' shows "SELECT ITEMS" (any case). For example, with optRange1 checked and
                        ' cmbFrom3 set to "A100", the result is "BQE_RANGE^A100". Otherwise the
                        ' prefix is "BQE_DISCRETE^" followed by fp_MakeDiscreteFilterString(1).
                        ' When both are untouched, the value stays empty.
                        If qRows(0).Item("Q3From") <> "" Or txtDiscrete1.Text.ToUpper() <> "SELECT ITEMS" Then
                            If optRange1.Checked Then
                                qRows(0).Item("Q3From") = "BQE_RANGE^" & qRows(0).Item("Q3From")
                            Else
                                qRows(0).Item("Q3From") = "BQE_DISCRETE^" & .fp_MakeDiscreteFilterString(1)
                            End If
                        End If
                        If qRows(0).Item("Q4From") <> "" Or txtDiscrete2.Text.ToUpper() <> "SELECT ITEMS" Then
                            If optRange2.Checked Then
                                qRows(0).Item("Q4From") = "BQE_RANGE^" & qRows(0).Item("Q4From")
                            Else
                                qRows(0).Item("Q4From") = "BQE_DISCRETE^" & .fp_MakeDiscreteFilterString(2)
                            End If
                        End If
                        If qRows(0).Item("Q5From") <> "" Or txtDiscrete3.Text.ToUpper() <> "SELECT ITEMS" Then
                            If optRange3.Checked Then
                                qRows(0).Item("Q5From") = "BQE_RANGE^" & qRows(0).Item("Q5From")
                            Else
                                qRows(0).Item("Q5From") = "BQE_DISCRETE^" & .fp_MakeDiscreteFilterString(3)
                            End If
                        End If
                        If qRows(0).Item("Q6From") <> "" Or txtDiscrete4.Text.ToUpper() <> "SELECT ITEMS" Then
                            If optRange4.Checked Then
                                qRows(0).Item("Q6From") = "BQE_RANGE^" & qRows(0).Item("Q6From")
                            Else
                                qRows(0).Item("Q6From") = "BQE_DISCRETE^" & .fp_MakeDiscreteFilterString(4)
                            End If
                        End If
                    End With

                    ' For a database report list, the report name comes from the third cell of the
                    ' grid's active row. For a folder list, it comes from fs_ReportWanted.
                    If g_ListfromDB = True Then 'P042
                        qRows(0).Item("QueryReport") = gridFileList.ActiveRow.Cells(2).Text.Trim
                    Else
                        qRows(0).Item("QueryReport") = Trim(fs_ReportWanted) & ""
                    End If
                    qRows(0).Item("QSand") = CInt(optQSa.Checked)
                    qRows(0).Item("QSOn") = CInt(optQSo.Checked)
                    qRows(0).Item("Q1DateRange") = cmbDate1.Text
                    qRows(0).Item("Q2DateRange") = cmbDate2.Text
                    qRows(0).EndEdit()
                    ' The adapter update, the success message and the refresh of the main form's
                    ' memorized-report list run only when the dataset reports modified rows.
                    If dSet.HasChanges(DataRowState.Modified) Then
                        OleDbDataAdapter1.Update(dSet.Tables("Qry"))
                        MessageBox.Show("Query Settings saved Successfully", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        frmMain.DefInstance.fp_AddMemorizedReports()
                    End If
                    qRows = Nothing
                End If
                Exit Sub
            Else
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles saving when no query name was typed. It flags fs_SaveType as "NEW" and opens the
    ''' panel in "Save" mode.
    ''' </summary>
    Private Sub fp_NewQ()
        Dim pVBform As frmReportPanel
        fs_SaveType = "NEW"

        pVBform = New frmReportPanel 'J044P2387 - 10082010
        With pVBform
            .dataSource = dSet
            .callingForm = "frmReports"
            .newStatus = "Save"
            .dataAdapter = OleDbDataAdapter1
            .errMessage = "Cannot change"

            ' The dialog's top edge sits at this form's vertical midpoint, and it is centred
            ' horizontally. For example, Left 100, Width 800 and a panel width of 300 give 100 +
            ' 400 - 150 = 350.
            .dialogTop = Me.Top + (Me.Height / 2)
            .dialogLeft = Me.Left + (Me.Width / 2) - (pVBform.Width / 2)
        End With
        pVBform.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        pVBform.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the same panel in "SaveAs" mode with the same data source, adapter and placement.
    ''' </summary>
    Private Sub cmdSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveAs.Click
        'J044P2387 - 10082010
        Dim pVBform As New frmReportPanel
        With pVBform
            .dataSource = dSet
            .callingForm = "frmReports"
            .newStatus = "SaveAs"
            .dataAdapter = OleDbDataAdapter1
            .errMessage = "Cannot change"

            .dialogTop = Me.Top + (Me.Height / 2)
            .dialogLeft = Me.Left + (Me.Width / 2) - (pVBform.Width / 2)
        End With
        pVBform.ShowDialog(Me)
        pVBform.Dispose()
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        ' A report must already be chosen before it can be memorized.
        If fs_ReportWanted = "" Then
            MessageBox.Show("Please select a report to memorize", "Memorize Report", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Dim pVBform As New frmReportPanel
        With pVBform
            .dataSource = dSet
            .callingForm = "frmReports"
            .newStatus = "New"
            .dataAdapter = OleDbDataAdapter1
            .errMessage = "Cannot change"

            .dialogTop = Me.Top + (Me.Height / 2)
            .dialogLeft = Me.Left + (Me.Width / 2) - (pVBform.Width / 2)
        End With
        pVBform.ShowDialog(Me)
        pVBform.Dispose()
        ' The save, save-as and delete buttons and their popup menu tools are enabled after the
        ' panel closes, whatever result the dialog returned.
        Me.cmdSave.Enabled = True
        Me.cmdSaveAs.Enabled = True
        Me.cmdDelete.Enabled = True
        PopReports.Tools.Item("Save").SharedProps.Enabled = True
        PopReports.Tools.Item("Save AS").SharedProps.Enabled = True
        PopReports.Tools.Item("Delete").SharedProps.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets the filters, then all combo and option states. Any error is passed to gp_ErrHandler
    ''' tagged with the form name, and the cursor is restored.
    ''' </summary>
    Private Sub cmdClear_Click()

        On Error GoTo ErrorHandler
        Call fp_Clear()
        Call fp_ResetComboandButtonOptions("ALL")

        Exit Sub

ErrorHandler:

        Call gp_ErrHandler(Err.Number, Err.Description, Me.Name & "_cmdClear_Click")
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
        Dim sTemp As String

        On Error GoTo ErrorHandler

        ' Picking a folder with OK sets g_ListfromDB to False. So the next check exits only when
        ' the dialog was cancelled while the list comes from the database.
        sTemp = fnBrowseForFolderNew("Select Report Folder")
        If g_ListfromDB = True Then Exit Sub 'P042 - Doesnt apply to DB RPT list;
        sTemp = MyTrim(sTemp)
        If sTemp <> "" Then
            ' gs_ReportDir changes only for an existing folder, and it always ends with a
            ' backslash, so "C:\Reports" becomes "C:\Reports\". A cancel in folder mode keeps the
            ' old folder and still refills the grid.
            If System.IO.Directory.Exists(sTemp) Then
                If VB.Right(sTemp, 1) <> "\" Then
                    gs_ReportDir = sTemp & "\"
                Else
                    gs_ReportDir = sTemp
                End If
            End If
        End If
        ' AfterSelectChange is switched off while f_subFillReportGrps repopulates the grid, so row
        ' changes made by the refill do not fire selection handling. It is switched back on
        ' afterwards.
        gridFileList.EventManager.SetEnabled(Infragistics.Win.UltraWinGrid.GridEventIds.AfterSelectChange, False)
        f_subFillReportGrps(gs_ReportDir)
        gridFileList.EventManager.SetEnabled(Infragistics.Win.UltraWinGrid.GridEventIds.AfterSelectChange, True)

        Exit Sub

ErrorHandler:

        Call gp_ErrHandler(Err.Number, Err.Description, Me.Name & "_cmdBrowse_Click")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens at the current gs_ReportDir and returns the chosen path, or "" if the user cancels.
    ''' Choosing a folder also switches the report list to folder mode.
    ''' </summary>
    Private Function fnBrowseForFolderNew(ByVal sPrompt As String) As String
        Dim sReportPath As String
        Dim fReturnStatus As System.Windows.Forms.DialogResult
        Dim fbdReportPath As System.Windows.Forms.FolderBrowserDialog

        Try
            fbdReportPath = New System.Windows.Forms.FolderBrowserDialog
            With fbdReportPath
                .SelectedPath = gs_ReportDir
                .Description = sPrompt
                .ShowNewFolderButton = True
            End With

            sReportPath = ""

            fReturnStatus = fbdReportPath.ShowDialog()

            If fReturnStatus = System.Windows.Forms.DialogResult.OK Then
                sReportPath = fbdReportPath.SelectedPath
                g_ListfromDB = False
            End If

            fnBrowseForFolderNew = sReportPath

        Catch ex As Exception
        End Try
    End Function
End Class
