Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The open Reports screen, made when none is open. Making it throws CustomException when the
    ''' user may not read reports.
    ''' </summary>
    Public Shared Property DefInstance() As frmReports
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmReports()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmReports)
            m_vb6FormDefInstance = value
        End Set
    End Property

    ''' <summary>
    ''' Joins the handlers, checks the user's rights, loads the memorized reports (table Query, as
    ''' DataTable "Qry") and the date shortcuts, then puts back what frmReports_Closed saved: the
    ''' window, the toolbar, the report list (from the database or, in the legacy view, from the
    ''' report folders), the report last picked, the append choice and the memorized report.
    ''' </summary>
    Private Sub subInitializeForm()
        AddHandler cmbField1.InitializeLayout, AddressOf cmbField1_InitializeLayout_1
        AddHandler cmbField2.InitializeLayout, AddressOf cmbField2_InitializeLayout
        AddHandler cmbField3.InitializeLayout, AddressOf cmbField3_InitializeLayout
        AddHandler cmbField4.InitializeLayout, AddressOf cmbField4_InitializeLayout_1
        AddHandler cmbField5.InitializeLayout, AddressOf cmbField5_InitializeLayout
        AddHandler cmbField6.InitializeLayout, AddressOf cmbField6_InitializeLayout
        For Each cmbRange As UltraCombo In New UltraCombo() {cmbFrom3, cmbFrom4, cmbFrom5, cmbFrom6, cmbTo3, cmbTo4, cmbTo5, cmbTo6}
            AddHandler cmbRange.InitializeLayout, AddressOf cmbFrom3_InitializeLayout
        Next
        For Each cmbField As UltraCombo In New UltraCombo() {cmbField1, cmbField2, cmbField3, cmbField4, cmbField5, cmbField6}
            AddHandler cmbField.BeforeDropDown, AddressOf cmbField1_BeforeDropDown
        Next
        AddHandler cmbField1.KeyDown, AddressOf cmbField1_KeyDown
        AddHandler cmbField2.KeyDown, AddressOf cmbField2_KeyDown
        AddHandler cmbField3.KeyDown, AddressOf cmbField3_KeyDown
        AddHandler cmbField4.KeyDown, AddressOf cmbField4_KeyDown
        AddHandler cmbField5.KeyDown, AddressOf cmbField5_KeyDown
        AddHandler cmbField6.KeyDown, AddressOf cmbField6_KeyDown
        AddHandler cmbFrom3.KeyDown, AddressOf cmbFrom3_KeyDown
        AddHandler cmbFrom4.KeyDown, AddressOf cmbFrom4_KeyDown
        AddHandler cmbFrom5.KeyDown, AddressOf cmbFrom5_KeyDown
        AddHandler cmbFrom6.KeyDown, AddressOf cmbFrom6_KeyDown
        AddHandler cmbTo3.KeyDown, AddressOf cmbTo3_KeyDown
        AddHandler cmbTo4.KeyDown, AddressOf cmbTo4_KeyDown
        AddHandler cmbTo5.KeyDown, AddressOf cmbTo5_KeyDown
        AddHandler cmbTo6.KeyDown, AddressOf cmbTo6_KeyDown
        AddHandler cmbField1.AfterCloseUp, AddressOf cmbField1_AfterCloseUp
        AddHandler cmbField2.AfterCloseUp, AddressOf cmbField2_AfterCloseUp
        AddHandler cmbField3.AfterCloseUp, AddressOf cmbField3_AfterCloseUp
        AddHandler cmbField4.AfterCloseUp, AddressOf cmbField4_AfterCloseUp
        AddHandler cmbField5.AfterCloseUp, AddressOf cmbField5_AfterCloseUp
        AddHandler cmbField6.AfterCloseUp, AddressOf cmbField6_AfterCloseUp
        AddHandler cmbField3.Leave, AddressOf cmbField3_Leave1
        AddHandler cmbField4.Leave, AddressOf cmbField4_Leave1
        AddHandler cmbField5.Leave, AddressOf cmbField5_Leave1
        AddHandler cmbField4.Enter, AddressOf cmbField4_Enter1
        AddHandler cmbField5.Enter, AddressOf cmbField5_Enter1
        AddHandler cmbField6.Enter, AddressOf cmbField6_Enter1
        AddHandler cmbFrom3.Leave, AddressOf cmbFrom3_Leave
        AddHandler cmbFrom4.Leave, AddressOf cmbFrom4_Leave
        AddHandler cmbFrom5.Leave, AddressOf cmbFrom5_Leave
        AddHandler cmbFrom6.Leave, AddressOf cmbFrom6_Leave
        AddHandler cmbTo3.Leave, AddressOf cmbTo3_Leave
        AddHandler cmbTo4.Leave, AddressOf cmbTo4_Leave
        AddHandler cmbTo5.Leave, AddressOf cmbTo5_Leave
        AddHandler cmbTo6.Leave, AddressOf cmbTo6_Leave
        AddHandler gridFileList.InitializeLayout, AddressOf gridFileList_InitializeLayout
        AddHandler gridFileList.AfterSelectChange, AddressOf gridFileList_AfterSelectChange
        AddHandler gridFileList.AfterSortChange, AddressOf gridFileList_AfterSortChange
        AddHandler TB.ToolClick, AddressOf TB_ToolClick
        AddHandler PopReports.ToolClick, AddressOf PopReports_ToolClick
        AddHandler txtQuery.KeyDown, AddressOf txtQuery_KeyDown
        AddHandler txtQuery.MouseDown, AddressOf txtQuery_MouseDown
        AddHandler llblHowDoI.MouseDown, AddressOf llblHowDoI_MouseDown
        AddHandler mnuHowDoI1.Click, AddressOf mnuHowDoI1_Click
        AddHandler mnuHowDoI2.Click, AddressOf mnuHowDoI1_Click
        For Each mnuEdit As MenuItem In New MenuItem() {mnuUndo, mnuRedo, mnuCut, mnuCopy, mnuPaste, mnuSelectAll}
            AddHandler mnuEdit.Click, AddressOf mnuUndo_Click
        Next

        fp_SetReportsSecurity()

        OleDbSelectCommand1.Connection = cnGlobal
        OleDbInsertCommand1.Connection = cnGlobal
        OleDbUpdateCommand1.Connection = cnGlobal
        OleDbDeleteCommand1.Connection = cnGlobal
        fp_DBChangeFieldsToMemo()
        OleDbDataAdapter1.Fill(dSet, "Qry")
        cmbQueryName.DisplayMember = "QueryName"
        cmbQueryName.ValueMember = "QueryName"
        cmbQueryName.DataSource = dSet.Tables("Qry")

        For Each sShortCut As String In New String() {"All Dates", "This Year to Date", "This Quarter to Date", "This Month to Date", "This Week to Date", _
                                                      "Today's Date", "Last Week", "Last Month", "Last Quarter", "Last Year", "Custom"}
            cmbDate1.Items.Add(sShortCut)
            cmbDate2.Items.Add(sShortCut)
        Next
        dateFrom1.Value = Today
        dateTo1.Value = Today
        dateFrom2.Value = Today
        dateTo2.Value = Today

        If gf_GetRegSetting("BQ100", Me.Name, "State", "0") = "2" Then
            Me.WindowState = FormWindowState.Maximized
        ElseIf gf_GetRegSetting("BQ100", Me.Name, "Width", "") <> "" Then
            Me.StartPosition = FormStartPosition.Manual
            Me.SetBounds(gf_GetRegSetting("BQ100", Me.Name, "Left", "0"), gf_GetRegSetting("BQ100", Me.Name, "Top", "0"), _
                         gf_GetRegSetting("BQ100", Me.Name, "Width", "0"), gf_GetRegSetting("BQ100", Me.Name, "Height", "0"))
        End If
        If gf_GetRegSetting("BQ100", Me.Name, "DockedPosition", "0") = "1" Then TB.Toolbars(0).DockedPosition = DockedPosition.Bottom
        CType(TB.Tools("kSearch"), TextBoxTool).Text = gf_GetRegistryPrefs("FRMREPORTS", "lblReport")
        chkAppend.CheckState = Val(gf_GetRegistryPrefs("FRMREPORTS", "chkAppend"))
        ' Ticking the legacy view fills the list from the folders; otherwise it is filled here.
        chkLegacyView.Checked = CBool(gf_GetRegSetting("BQ100", Me.Name, "chkLegacyView", "False"))
        If Not chkLegacyView.Checked Then
            f_subFillReportGrps_From_DB()
            cmdBrowse.Enabled = False
            f_subFindRow()
        End If
        Dim sQueryName As String = gf_GetRegistryPrefs("FRMREPORTS", "cmbqueryname")
        If sQueryName <> "" AndAlso dSet.Tables("Qry").Select("QueryName='" & gf_CleanString(sQueryName) & "'").Length > 0 Then fp_LoadQuery(sQueryName)
    End Sub

    ''' <summary>
    ''' Loads the memorized report of that name, as picking it from the Load list does.
    ''' </summary>
    Friend Sub fp_LoadQuery(ByVal pQueryName As String)
        cmbQueryName.Text = pQueryName
        cmbQueryName_AfterCloseUp(cmbQueryName, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes the filters into the memorized report frmReportPanel has just added under that name.
    ''' </summary>
    Friend Sub fp_SaveNewQuery(ByVal pQueryName As String)
        cmbQueryName.Text = pQueryName
        fp_SaveQuery()
    End Sub

    ''' <summary>
    ''' Rows 1 and 2 offer the date fields, rows 3 to 6 the others (of the report picked last).
    ''' </summary>
    Private Sub fp_FillFilterByCombos()
        cmbField1.DataSource = lArrayFields
        cmbField2.DataSource = lArrayFields
        cmbField3.DataSource = lArrayFields2
        cmbField4.DataSource = lArrayFields2
        cmbField5.DataSource = lArrayFields2
        cmbField6.DataSource = lArrayFields2
    End Sub

    ''' <summary>
    ''' Only the memorized report's name shows in the Load list.
    ''' </summary>
    Private Sub cmbQueryName_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles cmbQueryName.InitializeLayout
        Call gp_SetColorScheme(sender, False, False, False, False, 10, 0)
        With e.Layout.Bands(0)
            For Each colQuery As UltraGridColumn In .Columns
                colQuery.Hidden = (colQuery.Key <> "QueryName")
            Next
            .ColHeadersVisible = False
            .Columns("QueryName").Width = cmbQueryName.Width
        End With
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        On Error GoTo ErrorHandler
        Cursor.Current = Cursors.WaitCursor
        Call fp_SaveQuery()
        Cursor.Current = Cursors.Default
        Exit Sub

ErrorHandler:
        Call gp_ErrHandler(Err.Number, Err.Description, Me.Name & "_cmdSave_Click")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the memorized report named in the Load box, once the user agrees.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        Dim qRows() As DataRow
        Dim sQueryName As String = Trim(cmbQueryName.Text) & ""

        On Error GoTo ErrorHandler
        If sQueryName = "" Then Exit Sub
        If MessageBox.Show("Delete the memorized report '" & sQueryName & "'?", My.Resources.ApplicationName, MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        qRows = dSet.Tables("Qry").Select("QueryName='" & gf_CleanString(sQueryName) & "'")
        If qRows.Length = 0 Then Exit Sub
        qRows(0).Delete()
        OleDbDataAdapter1.Update(dSet.Tables("Qry"))
        cmbQueryName.Text = ""
        cmdSave.Enabled = False
        cmdSaveAs.Enabled = False
        cmdDelete.Enabled = False
        PopReports.Tools("Save").SharedProps.Enabled = False
        PopReports.Tools("Save As").SharedProps.Enabled = False
        PopReports.Tools("Delete").SharedProps.Enabled = False
        frmMain.DefInstance.fp_AddMemorizedReports()
        Exit Sub

ErrorHandler:
        Call gp_ErrHandler(Err.Number, Err.Description, Me.Name & "_cmdDelete_Click")
    End Sub

    ''' <summary>
    ''' Empties the filters, the custom query string and the memorized report's name.
    ''' </summary>
    Private Sub fp_Clear()
        cmbQueryName.Text = ""
        txtQuery.Text = ""
        chkAppend.Checked = False
        optQSa.Checked = True
        For Each cmbFilter As UltraCombo In New UltraCombo() {cmbField1, cmbField2, cmbField3, cmbField4, cmbField5, cmbField6, _
                                                              cmbFrom3, cmbFrom4, cmbFrom5, cmbFrom6, cmbTo3, cmbTo4, cmbTo5, cmbTo6}
            cmbFilter.Text = ""
        Next
        For Each optAnd As RadioButton In New RadioButton() {opt1a, opt2a, opt3a, opt4a, opt5a, opt6a}
            optAnd.Checked = True
        Next
        cmbDate1.Text = ""
        cmbDate2.Text = ""
        dateFrom1.Value = Today
        dateTo1.Value = Today
        dateFrom2.Value = Today
        dateTo2.Value = Today
        cmdSave.Enabled = False
        cmdSaveAs.Enabled = False
        cmdDelete.Enabled = False
        PopReports.Tools("Save").SharedProps.Enabled = False
        PopReports.Tools("Save As").SharedProps.Enabled = False
        PopReports.Tools("Delete").SharedProps.Enabled = False
    End Sub

    Private Sub cmdPreview_Click()
        fp_RunReport("PV")
    End Sub

    ''' <summary>
    ''' Asks for the printer and copies; a printer or copies other than the default go to the main
    ''' window's BillQuickPrinter, as the statements do.
    ''' </summary>
    Private Sub cmdPrint_Click()
        Dim sDefaultPrinter As String
        With frmMain.DefInstance
            .PrtDialog.PrinterSettings = New System.Drawing.Printing.PrinterSettings
            sDefaultPrinter = .PrtDialog.PrinterSettings.PrinterName
            If .PrtDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            If .PrtDialog.PrinterSettings.Copies <> 1 Or .PrtDialog.PrinterSettings.PrinterName <> sDefaultPrinter Then
                gb_UserPrinter = True
                .BillQuickPrinter.PrinterSettings = .PrtDialog.PrinterSettings
            End If
        End With
        fp_RunReport("PR")
    End Sub

    Private Sub cmdClose_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Previews ("PV") or prints ("PR") the picked report. The filters make the selection formula;
    ''' a custom query string is joined to it by the AND/OR choice when Append is ticked, and takes
    ''' its place when not. The picked items of the discrete filters go with it.
    ''' </summary>
    Private Sub fp_RunReport(ByVal pDestination As String)
        Dim sReportFile As String
        Dim sFormula As String

        If Trim(fs_ReportWanted) & "" = "" Then
            MessageBox.Show("Please select a report.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            ' fp_GetFilterListNET keeps the path it loaded the report from in g_ReportFileName.
            If Not g_ListfromDB Then
                sReportFile = gs_ReportDir & fs_ReportWanted
            ElseIf g_ReportFileName = Nothing Then
                sReportFile = fs_ReportWanted
            Else
                sReportFile = g_ReportFileName
            End If
            sFormula = ff_FilterStringNET(sReportFile)
            If txtQuery.Text.Trim <> "" Then
                If chkAppend.Checked And sFormula <> "" Then
                    sFormula = "(" & sFormula & ")" & If(optQSo.Checked, " OR ", " AND ") & "(" & txtQuery.Text.Trim & ")"
                Else
                    sFormula = txtQuery.Text.Trim
                End If
            End If
            gp_PrintReportNET(pDestination, sReportFile, sFormula, 0, Nothing, Nothing, "", False, "", False, ds_Filters, "")
        Catch ex As Exception
            gp_ExceptionHandler(ex, False, True)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sends a mouse button event: &amp;H4 lets the left button up, so the report list that held
    ''' the mouse while a report was picked lets it go.
    ''' </summary>
    Private Sub mouse_event(ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)
        If dwFlags = &H4 Then gridFileList.Capture = False
    End Sub

End Class
