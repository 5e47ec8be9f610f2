' Event handlers for the reports form. Filter rows 1 to 6 each have a check box that is ticked
' when the row's field, range or date gets a value. Field combos refill dependent lists through
' fp_FillCombos, using fs_GotFocusText as the baseline so a value is not processed twice.
' fp_SetReportsSecurity enables actions from the gi_ReportsSec flags. f_subFillReportGrps binds
' gridFileList to a table of report folders with their .rpt files as child rows, and picking a
' child row loads that report's filters.
#Region " Imports  "

Imports System.ComponentModel
Imports System.IO
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win

#End Region

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pumps pending messages first, then refills other lists only for a nonblank choice. Storing
    ''' the chosen text in fs_GotFocusText makes cmbField4_Leave1 see no change, so fp_FillCombos is
    ''' not run a second time for the same value.
    ''' </summary>
    Private Sub cmbField4_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        If Trim(cmbField4.Text) <> "" Then fp_FillCombos(cmbField4)
        fs_GotFocusText = cmbField4.Text
        ' This only ever ticks the box; a blank choice leaves chk4 as it was.
        If Trim(sender.Text) <> "" Then
            chk4.CheckState = CheckState.Checked
        End If
        fp_ResetComboandButtonOptions("4")
    End Sub
    ''' <summary>
    ''' Same sequence as row 4, with a reset of row 3's combo and button options at the end.
    ''' </summary>
    Private Sub cmbField3_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        If Trim(cmbField3.Text) <> "" Then fp_FillCombos(cmbField3)

        fs_GotFocusText = cmbField3.Text

        If Trim(sender.Text) <> "" Then
            chk3.CheckState = CheckState.Checked
        End If
        fp_ResetComboandButtonOptions("3")
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Rows 5 and 6 follow the same refill, baseline and tick steps but make no reset call.
    ''' </summary>
    Private Sub cmbField5_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        If Trim(cmbField5.Text) <> "" Then fp_FillCombos(cmbField5)
        fs_GotFocusText = cmbField5.Text
        If Trim(sender.Text) <> "" Then
            chk5.CheckState = CheckState.Checked
        End If
        Application.DoEvents()
    End Sub
    Private Sub cmbField6_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        If Trim(cmbField6.Text) <> "" Then fp_FillCombos(cmbField6)
        fs_GotFocusText = cmbField6.Text
        If Trim(sender.Text) <> "" Then
            chk6.CheckState = CheckState.Checked
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Any exception from showing help goes to gp_ExceptionHandler, so it does not escape the
    ''' handler.
    ''' </summary>
    Private Sub cmdHelp_Click()
        Try
            Dim liFormHelpID As Integer = 218
            gp_ShowHelp(liFormHelpID, Me)
        Catch ex As Exception
            gp_ExceptionHandler(ex)
        End Try
    End Sub
    ''' <summary>
    ''' A From value with a blank To is copied, trimmed, into To, so a single entry becomes a
    ''' one-value range. The box is then ticked if either side has non-space text, and unticked
    ''' otherwise. Example: From "  " and To "" copies "" into To, both sides trim to blank, and
    ''' chk3 is unticked.
    ''' </summary>
    Private Sub cmbFrom3_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (cmbFrom3.Text <> "") And (cmbTo3.Text = "") Then
            cmbTo3.Text = Trim(cmbFrom3.Text)
        End If
        If (Not Trim(cmbFrom3.Text) = "") Or (Not Trim(cmbTo3.Text) = "") Then
            chk3.CheckState = CheckState.Checked
        Else
            chk3.CheckState = CheckState.Unchecked
        End If
    End Sub
    Private Sub cmbFrom4_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (cmbFrom4.Text <> "") And (cmbTo4.Text = "") Then
            cmbTo4.Text = Trim(cmbFrom4.Text)
        End If
        If (Not Trim(cmbFrom4.Text) = "") Or (Not Trim(cmbTo4.Text) = "") Then
            chk4.CheckState = CheckState.Checked
        Else
            chk4.CheckState = CheckState.Unchecked
        End If
    End Sub
    Private Sub cmbFrom5_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (cmbFrom5.Text <> "") And (cmbTo5.Text = "") Then
            cmbTo5.Text = Trim(cmbFrom5.Text)
        End If
        If (Not Trim(cmbFrom5.Text) = "") Or (Not Trim(cmbTo5.Text) = "") Then
            chk5.CheckState = CheckState.Checked
        Else
            chk5.CheckState = CheckState.Unchecked
        End If
    End Sub
    ''' <summary>
    ''' This is the mirror of the From handler: a lone To value is copied into From before the box
    ''' is ticked or unticked.
    ''' </summary>
    Private Sub cmbTo3_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (cmbTo3.Text <> "") And (cmbFrom3.Text = "") Then
            cmbFrom3.Text = Trim(cmbTo3.Text)
        End If
        If (Not Trim(cmbFrom3.Text) = "") Or (Not Trim(cmbTo3.Text) = "") Then
            chk3.CheckState = CheckState.Checked
        Else
            chk3.CheckState = CheckState.Unchecked
        End If
    End Sub
    Private Sub cmbTo4_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (cmbTo4.Text <> "") And (cmbFrom4.Text = "") Then
            cmbFrom4.Text = Trim(cmbTo4.Text)
        End If
        If (Not Trim(cmbFrom4.Text) = "") Or (Not Trim(cmbTo4.Text) = "") Then
            chk4.CheckState = CheckState.Checked
        Else
            chk4.CheckState = CheckState.Unchecked
        End If
    End Sub
    Private Sub cmbTo5_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (cmbTo5.Text <> "") And (cmbFrom5.Text = "") Then
            cmbFrom5.Text = Trim(cmbTo5.Text)
        End If

        If (Not Trim(cmbFrom5.Text) = "") Or (Not Trim(cmbTo5.Text) = "") Then
            chk5.CheckState = CheckState.Checked
        Else
            chk5.CheckState = CheckState.Unchecked
        End If
    End Sub
    Private Sub cmbTo6_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (cmbTo6.Text <> "") And (cmbFrom6.Text = "") Then
            cmbFrom6.Text = Trim(cmbTo6.Text)
        End If

        If (Not Trim(cmbFrom6.Text) = "") Or (Not Trim(cmbTo6.Text) = "") Then
            chk6.CheckState = CheckState.Checked
        Else
            chk6.CheckState = CheckState.Unchecked
        End If
    End Sub
    ''' <summary>
    ''' The supervisor name is compared trimmed and upper-cased. When it matches, or when security
    ''' is off, the routine exits at once and every control keeps its current enabled state.
    ''' </summary>
    Private Sub fp_SetReportsSecurity()
        'supervisor or security off allow all permissions
        If gs_UserID.Trim.ToUpper = "SUPERVISOR" Or gb_SecurityOn = False Then Exit Sub

        ' Flag 0 controls access to the whole screen. When it is zero, the routine throws
        ' CustomException after the message, so the caller must handle it, and the save, delete
        ' and new flags are never applied.
        If gi_ReportsSec(0) = 0 Then
            MessageBox.Show("You need a higher level of permissions to access Reports screen.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            fbAllowRead = False
            Throw New CustomException
        Else
            fbAllowRead = True
        End If

        ' Flag 1 governs both the save buttons and the matching popup menu tools. Flag 2 governs
        ' delete, and flag 3 governs new.
        If gi_ReportsSec(1) = 0 Then
            cmdSave.Enabled = False
            cmdSaveAs.Enabled = False
            PopReports.Tools("Save").SharedProps.Enabled = False
            PopReports.Tools("Save AS").SharedProps.Enabled = False
        Else
            cmdSave.Enabled = True
            cmdSaveAs.Enabled = True
            PopReports.Tools("Save").SharedProps.Enabled = True
            PopReports.Tools("Save AS").SharedProps.Enabled = True
        End If
        If gi_ReportsSec(2) = 0 Then
            cmdDelete.Enabled = False
        Else
            cmdDelete.Enabled = True
        End If
        If gi_ReportsSec(3) = 0 Then
            cmdNew.Enabled = False
        Else
            cmdNew.Enabled = True
        End If

        ' Fewer than 5 paid users, or flag 4 equal to 1, skips the employee control. If reading
        ' either value throws, for example because the array has no index 4, the Catch also skips
        ' it.
        Try
            If gvi_NumOfPaidUsers < 5 Then
                fb_SkipEmployeeControl = True
            ElseIf gi_ReportsSec(4) = 1 Then
                fb_SkipEmployeeControl = True
            Else
                fb_SkipEmployeeControl = False
            End If
        Catch
            fb_SkipEmployeeControl = True
        End Try
    End Sub
    Private Sub cmbQueryName_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbQueryName.BeforeDropDown

        ' Widening the QueryName column to the combo's width before the list opens makes that
        ' column fill the dropdown.
        cmbQueryName.DisplayLayout.Bands(0).Columns("QueryName").Width = cmbQueryName.Width

    End Sub
    Private Sub cmbField1_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        On Error Resume Next
        ' This works for any combo passed as sender. On Error Resume Next silently ignores a combo
        ' with no band or column to size.
        sender.DisplayLayout.Bands(0).Columns(0).Width = sender.Width
    End Sub
    ''' <summary>
    ''' Rows 1 and 2 only tick their box on a nonblank choice; they do not refill other lists.
    ''' </summary>
    Private Sub cmbField1_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        If Trim(sender.Text) <> "" Then
            chk1.CheckState = CheckState.Checked
        End If
    End Sub
    Private Sub cmbField2_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        If Trim(sender.Text) <> "" Then
            chk2.CheckState = CheckState.Checked
        End If
    End Sub
    Private Sub cmbQueryName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbQueryName.KeyDown
        gp_ddkeyup(e, cmbQueryName)
    End Sub
    ''' <summary>
    ''' Menu keys are mapped to the same actions as the form's buttons. New, Save, Save As, Delete
    ''' and Browse go through PerformClick, while Print, Clear and Preview call their handlers
    ''' directly. Unmatched keys do nothing.
    ''' </summary>
    Private Sub PopReports_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs)
        Select Case e.Tool.Key
            Case "New"
                cmdNew.PerformClick()
            Case "Save"
                cmdSave.PerformClick()
            Case "Save As"
                cmdSaveAs.PerformClick()
            Case "Delete"
                cmdDelete.PerformClick()
            Case "Browse"
                cmdBrowse.PerformClick()
            Case "Print"
                cmdPrint_Click()
            Case "Clear"
                cmdClear_Click()
            Case "Preview"
                cmdPreview_Click()
        End Select
    End Sub
    ''' <summary>
    ''' The refill runs only when the text differs from the baseline captured on Enter or
    ''' AfterCloseUp and is not empty. Example: entered with "Client", left with "Project" gives a
    ''' refill; left unchanged gives none.
    ''' </summary>
    Private Sub cmbField3_Leave1(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        If (fs_GotFocusText <> cmbField3.Text) And (cmbField3.Text <> "") Then fp_FillCombos(cmbField3)
        Application.DoEvents()
    End Sub
    Private Sub cmbField4_Leave1(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        If (fs_GotFocusText <> cmbField4.Text) And (cmbField4.Text <> "") Then fp_FillCombos(cmbField4)
        Application.DoEvents()
    End Sub
    Private Sub cmbField5_Leave1(ByVal sender As Object, ByVal e As System.EventArgs)

        If (fs_GotFocusText <> cmbField5.Text) And (cmbField5.Text <> "") Then fp_FillCombos(cmbField5)
        Application.DoEvents()
    End Sub
    Private Sub cmbField4_Enter1(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Appending "" turns a Nothing text into an empty string, so the comparison in the Leave
        ' handler always has a string baseline.
        fs_GotFocusText = cmbField4.Text & ""
    End Sub
    Private Sub cmbField5_Enter1(ByVal sender As Object, ByVal e As System.EventArgs)
        fs_GotFocusText = cmbField5.Text & ""
    End Sub
    Private Sub cmbField6_Enter1(ByVal sender As Object, ByVal e As System.EventArgs)
        fs_GotFocusText = cmbField6.Text & ""
    End Sub
    Private Sub gridFileList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        ' Band 0 holds the group rows and band 1 the report rows under each group. Column 1 of
        ' band 1 is hidden; in folder mode that is the Group link column.
        With gridFileList.DisplayLayout
            .ViewStyle = ViewStyle.MultiBand
            .Scrollbars = Scrollbars.Both
            'Column header 
            .Bands(0).Columns(0).Header.Caption = "Reports"
            .Bands(1).HeaderVisible = False
            .Bands(1).ColHeadersVisible = False
            .Bands(1).Columns(1).Hidden = True
            .Bands(1).Columns(0).Width = 160


            .Bands(0).Columns(0).SortIndicator = SortIndicator.None
            .Bands(1).Columns(0).SortIndicator = SortIndicator.None
            ' When the list comes from the database, columns 2 and 3 of band 1 are hidden as well.
            If g_ListfromDB Then
                .Bands(1).Columns(2).Hidden = True
                .Bands(1).Columns(3).Hidden = True
            End If

        End With
        gp_SetColorScheme(sender, True)
        gp_SetGridlayout(e)
        ' Saved preferences are applied using the column count of band 0.
        gp_GetPreferences(Me.Name, sender, CType(sender, Infragistics.Win.UltraWinGrid.UltraGrid).DisplayLayout.Bands(0).Columns.Count)
    End Sub
    Private Sub gridFileList_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs)
        Dim strFilename As String
        ' Selecting a group (top-level) row exits, so only report rows load a report.
        If Me.gridFileList.Selected.Rows.Count > 0 AndAlso gridFileList.Selected.Rows(0).HasParent = False Then
            Exit Sub
        End If
        If Me.gridFileList.ActiveRow Is Nothing = False Then
            If Not g_ListfromDB Then
                ' In folder mode the name is group cell, backslash, file cell. Example: group
                ' "Billing" and file "Invoice.rpt" give "Billing\Invoice.rpt".
                strFilename = Me.gridFileList.ActiveRow.Cells(1).Text.Trim() & "\" & Me.gridFileList.ActiveRow.Cells(0).Text.Trim()
            Else
                Try
                    ' In database mode the name comes from cell 2; if reading it throws, the name
                    ' becomes "" and the extension test below exits.
                    strFilename = Me.gridFileList.ActiveRow.Cells(2).Text.Trim()
                Catch ex As Exception
                    strFilename = ""
                End Try
            End If
            ' Only .rpt, .rpc and .rpl names are accepted, in any letter case; any other name
            ' exits here and leaves the previous report and filters in place.
            If strFilename.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) Or strFilename.EndsWith(".rpc", StringComparison.OrdinalIgnoreCase) Or strFilename.EndsWith(".rpl", StringComparison.OrdinalIgnoreCase) Then
                fs_ReportWanted = strFilename
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        ' The search box gets the report name: cell 2 in database mode, otherwise just the file
        ' name from cell 0.
        CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = gridFileList.ActiveRow.Cells(If(g_ListfromDB, 2, 0)).Text.Trim

        ' Range boxes are cleared before the options are reset and the new report's filters are
        ' loaded, so values from the previous report do not carry over.
        cmbFrom3.Text = "" : cmbFrom4.Text = "" : cmbFrom5.Text = "" : cmbFrom6.Text = ""
        cmbTo3.Text = "" : cmbTo4.Text = "" : cmbTo5.Text = "" : cmbTo6.Text = ""
        fp_ResetComboandButtonOptions("ALL")
        fp_GetFilterListNET()
        mouse_event(&H4, 1, 0, 0, 0)
    End Sub
    Private Sub gridFileList_AfterSortChange(ByVal sender As Object, ByVal e As BandEventArgs)
        ' The first row is activated after a sort, so the grid has an active row in the new order.
        gridFileList.Rows(0).Activated = True
    End Sub
    Private Sub cmbDate1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate1.Validated
        ' On Error Resume Next lets each step run even if an earlier one fails, so the pickers may
        ' keep values from before.
        On Error Resume Next
        Dim ldtTo1, ldtFrom1 As System.DateTime
        ' gp_selStaticDate turns the chosen period text into from and to dates. "All Dates"
        ' unticks chk1; any other text ticks it.
        gp_selStaticDate(cmbDate1.Text, ldtFrom1, ldtTo1)

        dateFrom1.Value = ldtFrom1
        dateTo1.Value = ldtTo1
        If cmbDate1.Text = "All Dates" Then chk1.Checked = False Else chk1.Checked = True
    End Sub
    ''' <summary>
    ''' Validated and ValueChanged run the same logic, so both typed and picked periods update the
    ''' range.
    ''' </summary>
    Private Sub cmbDate1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate1.ValueChanged
        On Error Resume Next
        Dim ldtTo1, ldtFrom1 As System.DateTime
        gp_selStaticDate(cmbDate1.Text, ldtFrom1, ldtTo1)

        dateFrom1.Value = ldtFrom1
        dateTo1.Value = ldtTo1
        If cmbDate1.Text = "All Dates" Then chk1.Checked = False Else chk1.Checked = True
    End Sub
    ''' <summary>
    ''' Date row 2 repeats row 1's logic with its own pickers and check box.
    ''' </summary>
    Private Sub cmbDate2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate2.Validated
        On Error Resume Next
        Dim ldtTo2, ldtFrom2 As System.DateTime
        gp_selStaticDate(cmbDate2.Text, ldtFrom2, ldtTo2)
        dateFrom2.Value = ldtFrom2
        dateTo2.Value = ldtTo2
        If cmbDate2.Text = "All Dates" Then chk2.Checked = False Else chk2.Checked = True
    End Sub
    Private Sub cmbDate2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDate2.ValueChanged
        On Error Resume Next
        Dim ldtTo2, ldtFrom2 As System.DateTime
        gp_selStaticDate(cmbDate2.Text, ldtFrom2, ldtTo2)
        dateFrom2.Value = ldtFrom2
        dateTo2.Value = ldtTo2
        If cmbDate2.Text = "All Dates" Then chk2.Checked = False Else chk2.Checked = True
    End Sub
    ''' <summary>
    ''' Only subfolders one level under strReportDir are listed, and only their *.rpt files; files
    ''' placed directly in strReportDir do not appear.
    ''' </summary>
    Private Sub f_subFillReportGrps(ByVal strReportDir As String)
        Dim sdsReportGrps As New DataSet
        Dim dtGrp As DataTable
        Dim dtRpt As DataTable
        Dim dcFile As DataColumn
        Dim dcLetter As DataColumn
        Dim drRow As DataRow
        Dim drRowin As DataRow
        Dim strGrpFldr As String
        Dim astrFldrList() As String
        Dim astrFileList() As String
        Dim strFile As String

        Try
            dtGrp = New DataTable()

            dcLetter = New DataColumn("Group", Type.GetType("System.String"))
            dtGrp.Columns.Add(dcLetter)

            dtRpt = New DataTable()
            dcFile = New DataColumn("File", Type.GetType("System.String"))
            dcLetter = New DataColumn("Group", Type.GetType("System.String"))

            dtRpt.Columns.Add(dcFile)
            dtRpt.Columns.Add(dcLetter)
            'Get the directory paths


            astrFldrList = Directory.GetDirectories(strReportDir)

            'Load the list of files into the details table
            'This will act as the Detail entity

            For Each strGrpFldr In astrFldrList
                drRowin = dtGrp.NewRow()
                ' The group name is the text after the last separator. Example:
                ' "C:\Reports\Billing" has its last "\" at index 10, so the substring starts at 11
                ' with length 18 - 10 - 1 = 7, giving "Billing".
                drRowin("Group") = strGrpFldr.Substring(strGrpFldr.LastIndexOf(Path.DirectorySeparatorChar) + 1, strGrpFldr.Length - strGrpFldr.LastIndexOf(Path.DirectorySeparatorChar) - 1)
                dtGrp.Rows.Add(drRowin)
                If Directory.Exists(strGrpFldr) Then
                    astrFileList = Directory.GetFiles((strGrpFldr & "\"), "*.rpt")
                    For Each strFile In astrFileList
                        drRow = dtRpt.NewRow()
                        'Get the File name
                        drRow("File") = Path.GetFileName(strFile)
                        ' Each child row gets the same folder name as its parent, which keeps
                        ' every value valid for the ReportGrps relation added below.
                        drRow("Group") = strGrpFldr.Substring(strGrpFldr.LastIndexOf(Path.DirectorySeparatorChar) + 1, strGrpFldr.Length - strGrpFldr.LastIndexOf(Path.DirectorySeparatorChar) - 1)
                        dtRpt.Rows.Add(drRow)
                    Next
                End If
            Next
            'Add the headers table and detail table to the dataset
            With sdsReportGrps
                .Tables.Add(dtGrp)
                .Tables.Add(dtRpt)
                'Build the relations
                .Relations.Clear()
                ' The relation links parent and child rows on Group, which is how the grid shows
                ' files nested under their folder.
                .Relations.Add("ReportGrps", dtGrp.Columns("Group"), dtRpt.Columns("Group"))
            End With

            'Bind the grid to the headers (parent) table
            g_ListfromDB = False
            ' The previous binding is cleared before the grid is bound to the new group table.
            gridFileList.DataSource = Nothing

            gridFileList.DataSource = dtGrp
            ' With no subfolders, the grid is disabled.
            If gridFileList.Rows.Count > 0 Then gridFileList.Enabled = True Else gridFileList.Enabled = False

        Catch ex As Exception
            ' A missing report directory is detected by its exception message and gets a plain
            ' notice; every other error goes to gp_ExceptionHandler.
            If ex.Message.ToUpper.IndexOf("COULD NOT FIND A PART OF THE PATH") = -1 Then
                gp_ExceptionHandler(ex)
            Else
                MessageBox.Show(My.Resources.ApplicationName & " could not locate the report set." & _
                    "Please ensure that the reports folder has not been moved,renamed or deleted from the disk.", My.Resources.ApplicationName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End Try

    End Sub
End Class
