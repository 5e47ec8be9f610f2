' Builds and drives the report picker grid on the reports form, and, when CRYSTAL_NET is defined,
' reads report files with the Crystal Reports engine to decide which filter fields are offered.
' f_subFillReportGrps_From_DB loads the ReportList table into a two-level grid of groups and their
' reports, and sets g_ListfromDB to True. That flag later decides which grid cells the search and
' filter-list methods read. fp_GetFilterListNET takes the active grid row, or fs_ReportWanted,
' opens that report and fills the six field combos from the tables the report uses.
' ff_CheckFilterCrystalNET confirms that one field exists in a report. The toolbar, menu and focus
' handlers route user actions to these methods and to the query text box.
Option Strict Off
Option Explicit On

#If CRYSTAL_NET Then
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportAppServer
#End If


Partial Public Class frmReports
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Fills gridFileList from the ReportList table as a parent table of distinct groups, each with
    ''' a child table of its .rpt reports. The two tables are joined by a DataRelation so the grid
    ''' shows each group's reports as a child band.
    ''' </summary>
    Private Sub f_subFillReportGrps_From_DB()
        Dim ds As New DataSet
        Dim dc0, dc1, dc2, dc3, dc4 As DataColumn
        Dim dt_ReportGrps, dt_ReportRows As DataTable
        Dim dr As DataRow, dr0 As DataRow
        Dim dt_Main, dt_RptGrps As DataTable
        Dim i, rCnt As Integer
        Dim strsql As String
        Try
            ' Get the Report Groups
            dt_ReportGrps = New DataTable
            ' ReportGroup is the key column shared by both tables, and the relation below is built
            ' on it.
            dc0 = New DataColumn("ReportGroup", Type.GetType("System.String"))
            dt_ReportGrps.Columns.Add(dc0)

            ' Set up Table for report Rows
            dt_ReportRows = New DataTable
            dc1 = New DataColumn("ReportName", Type.GetType("System.String"))
            dc2 = New DataColumn("ReportGroup", Type.GetType("System.String"))
            dc3 = New DataColumn("ReportFileName", Type.GetType("System.String"))
            ' Stored as Boolean here, but fp_GetFilterListNET reads it back as text from grid cell
            ' 3 and converts it with CBool.
            dc4 = New DataColumn("IsSystemReport", Type.GetType("System.Boolean"))
            dt_ReportRows.Columns.Add(dc1)
            dt_ReportRows.Columns.Add(dc2)
            dt_ReportRows.Columns.Add(dc3)
            dt_ReportRows.Columns.Add(dc4)

            'Get Report Groups table
            dt_Main = New DataTable
            dt_RptGrps = New DataTable

            ' DISTINCT keeps each group to one parent row, which matters because adding the
            ' relation puts a unique constraint on the parent column.
            strsql = "SELECT DISTINCT ReportGroup FROM ReportList"
            dt_Main = gf_GetDataTable(strsql, cnGlobal)
            For i = 0 To dt_Main.Rows.Count - 1
                dr0 = dt_ReportGrps.NewRow()
                dr0.Item("ReportGroup") = dt_Main.Rows(i).Item(0).ToString
                dt_ReportGrps.Rows.Add(dr0)

                ' Runs one query per group and keeps only file names ending in ".rpt". Apostrophes
                ' are doubled for the SQL literal, so a group named Client's becomes 'Client''s'.
                strsql = "SELECT ReportName,ReportFileName,IsSystemReport FROM ReportList WHERE ReportGroup='" & Replace(dt_Main.Rows(i).Item(0).ToString, "'", "''") & "' AND RIGHT(ReportFileName,4)='.rpt' "

                dt_RptGrps = gf_GetDataTable(strsql, cnGlobal)
                For rCnt = 0 To dt_RptGrps.Rows.Count - 1
                    dr = dt_ReportRows.NewRow()
                    dr.Item("ReportName") = dt_RptGrps.Rows(rCnt).Item(0).ToString
                    ' The group is copied from the outer row, so every child key has a matching
                    ' parent row, as the relation requires.
                    dr.Item("ReportGroup") = dt_Main.Rows(i).Item(0).ToString
                    dr.Item("ReportFileName") = dt_RptGrps.Rows(rCnt).Item(1).ToString
                    ' A NULL flag is read as False; other values go through CBool on their text.
                    dr.Item("IsSystemReport") = Not IsDBNull(dt_RptGrps.Rows(rCnt).Item(2)) AndAlso CBool(dt_RptGrps.Rows(rCnt).Item(2).ToString)
                    dt_ReportRows.Rows.Add(dr)
                Next
            Next

            ' Add the table to the dataset so that a relationship can be defined between the two tables.
            With ds
                ' Both tables must be in the same DataSet before Relations.Add can link their
                ' columns.
                .Tables.Add(dt_ReportGrps)
                .Tables.Add(dt_ReportRows)
                .Relations.Clear()
                ' Child columns are ReportName(0), ReportGroup(1), ReportFileName(2) and
                ' IsSystemReport(3). f_subFindRow and fp_GetFilterListNET read cells by these
                ' positions.
                .Relations.Add("ReportGrps", _
                               dt_ReportGrps.Columns("ReportGroup"), _
                               dt_ReportRows.Columns("ReportGroup"))
            End With

            ' Only the parent table is bound; the grid finds the child band through the relation
            ' in the DataSet.
            gridFileList.DataSource = dt_ReportGrps
            ' Tells f_subFindRow and fp_GetFilterListNET to use the database column layout instead
            ' of the folder layout.
            g_ListfromDB = True

            ' The grid is usable only when at least one group was found.
            If gridFileList.Rows.Count > 0 Then
                gridFileList.Enabled = True
            Else
                gridFileList.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure above is reported here. If it happens before the flag line, g_ListfromDB
            ' is not set to True by this call.
            gp_ExceptionHandler(ex, False, True)
        End Try

    End Sub

    ''' <summary>
    ''' Dispatches toolbar clicks by tool key to the matching command handler. Unknown keys do
    ''' nothing.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs)
        'Toolbar use for navigation
        Select Case e.Tool.Key
            Case "kHelp"
                cmdHelp_Click()
            ' Both the search box key and the GO button run the same search against the current
            ' text.
            Case "kSearch"
                f_subFindRow()
            Case "kGO"
                f_subFindRow()
            Case "kExpand"
                ' The state button's Checked value is read after the click, so it already shows
                ' the new state. True asks the grid to expand or collapse all levels.
                If CType(TB.Tools("kExpand"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked Then
                    gridFileList.Rows.ExpandAll(True)
                Else
                    gridFileList.Rows.CollapseAll(True)
                End If
            Case "kPrint"
                cmdPrint_Click()
            Case "kPreview"
                cmdPreview_Click()
            Case "kClear"
                cmdClear_Click()
            Case "kClose"
                cmdClose_Click()

        End Select
    End Sub

    ''' <summary>
    ''' Finds the first child row whose search cell starts with the text in the search box, ignoring
    ''' case, then activates it, selects it and scrolls it into view.
    ''' </summary>
    Private Sub f_subFindRow()
        Dim row, rw As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim i As Integer
        Dim UserText As String

        ' In database mode the search looks at ReportFileName (cell 2); otherwise it looks at cell
        ' 0.
        If g_ListfromDB = False Then
            i = 0
        Else
            i = 2
        End If

        UserText = CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text


        ' Drops everything up to the first backslash, so "Billing\Acc" becomes "Acc". A backslash
        ' at position 0 is not stripped, because the test is "> 0".
        If UserText.IndexOf("\") > 0 Then
            UserText = UserText.Substring((UserText.IndexOf("\") + 1))
        End If

        ' Only child-band rows under parents that have children are searched, and the method stops
        ' at the first match.
        For Each row In gridFileList.Rows
            If row.HasChild Then
                For Each rw In row.ChildBands(0).Rows
                    ' Left returns the whole cell text when it is shorter than the search text, so
                    ' a longer search string never matches a shorter cell. Empty search text
                    ' matches the first child row.
                    If UserText.ToUpper = Microsoft.VisualBasic.Left(rw.Cells(i).Text.Trim, UserText.Length).ToUpper Then
                        With rw
                            .Activated = True
                            .Selected = True
                        End With
                        gridFileList.ActiveRowScrollRegion.ScrollRowIntoView(rw)
                        ' This sets the active-row appearance for the whole layout, not just for
                        ' the row that was found.
                        gridFileList.DisplayLayout.Override.ActiveRowAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                        Exit Sub
                    End If
                Next
            End If
        Next

    End Sub

    Private Sub cmbQueryName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbQueryName.Validating
    End Sub

    Private Sub txtQuery_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        g_objAutoComp.cf_traceKey(txtQuery, e)
    End Sub

    Private Sub llblHowDoI_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Opens the help context menu just below the label, at a fixed offset relative to the
        ' label.
        cmnuHowDoI.Show(llblHowDoI, New Point(3, 15))
    End Sub

    ''' <summary>
    ''' Opens a help topic chosen by the text of the clicked menu item.
    ''' </summary>
    Private Sub mnuHowDoI1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim lMenu As MenuItem
        Dim Context As Short

        lMenu = CType(sender, MenuItem)
        Context = 0
        ' Menu text must match exactly. Any other item leaves Context at 0, and 0 is still passed
        ' to gp_ShowHelp.
        Select Case lMenu.Text
            Case "Use Calendars" : Context = 284
            Case "Apply Report Filters" : Context = 329
        End Select

        ' Errors raised while showing help are swallowed, so the menu click never fails.
        Try
            gp_ShowHelp(Context, Me)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtQuery_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            cmnuEdit.Show(txtQuery, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub mnuUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lMenu As MenuItem

        lMenu = CType(sender, MenuItem)

        ' The item texts include their accelerator ampersands, so a renamed menu item would stop
        ' matching here.
        Select Case lMenu.Text
            Case "&Undo"
                txtQuery.Undo()
            Case "&Redo"
                txtQuery.Redo()
            Case "Cu&t"
                txtQuery.Cut()
            Case "&Copy"
                txtQuery.Copy()
            Case "&Paste"
                txtQuery.Paste()
            Case "Select &All"
                txtQuery.SelectAll()
        End Select

    End Sub


    Private Sub dateFrom1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateFrom1.GotFocus, dateFrom2.GotFocus, dateTo1.GotFocus, dateTo2.GotFocus
        ' This is a late-bound call, allowed by Option Strict Off. Every control in the Handles
        ' list must expose SelectAll, or the call fails at run time.
        sender.SelectAll()
    End Sub

#Region "CrystalNET Methods"
#If CRYSTAL_NET Then

    ''' <summary>
    ''' Opens the selected report with the Crystal engine and lists the filter fields whose tables
    ''' appear in it. Date fields go to cmbField1 and cmbField2; all others go to cmbField3 through
    ''' cmbField6. The lists are kept in lArrayFields and lArrayFields2.
    ''' </summary>
    Private Sub fp_GetFilterListNET()
        Dim lRptEngine As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim lsFieldIndex As Short

        Dim lsFieldsCount As Short
        Dim lsFieldFilter As Short
        Dim lsTableIndex As Short

        Dim liIndex1 As Integer
        Dim liIndex2 As Integer

        Dim lsMsg As Short
        Dim xtest As String ' temp storage for the current field in the array
        Dim errormessage As String
        Dim fsReportPath As String
        Dim DateFields() As String
        Dim SortedFields() As String
        Dim lsReportWanted As String

        Cursor.Current = Cursors.WaitCursor

        'inititalize text
        lArrayFields2 = Nothing
        ' Both lists and all six combo sources are cleared first, so fields from a previously
        ' chosen report do not remain if this report fails to load.
        lArrayFields = Nothing

        cmbField1.DataSource = Nothing
        cmbField2.DataSource = Nothing
        cmbField3.DataSource = Nothing
        cmbField4.DataSource = Nothing
        cmbField5.DataSource = Nothing
        cmbField6.DataSource = Nothing
        ' An explicit fs_ReportWanted wins; the active grid row is used only when it is blank.
        lsReportWanted = Trim(fs_ReportWanted) & ""
        If lsReportWanted = "" Then
            If g_ListfromDB = False Then
                ' In folder mode the path is rebuilt from cell 1 and cell 0 as "cell1\cell0",
                ' relative to gs_ReportDir.
                lsReportWanted = Trim(gridFileList.ActiveRow.Cells(1).Text & "\" & gridFileList.ActiveRow.Cells(0).Text) & ""
            Else
                lsReportWanted = gridFileList.ActiveRow.Cells(0).Text.Trim
            End If
        End If

        ' With no report chosen, control goes straight to the message, which then shows an empty
        ' path.
        If lsReportWanted = "" Then GoTo ErrorHandler

        If g_ListfromDB = False Then
            fsReportPath = gs_ReportDir & lsReportWanted
        Else
            ' In database mode the path comes from fp_GetTemplatepath, using the IsSystemReport
            ' flag in cell 3. The result is also kept in g_ReportFileName.
            fsReportPath = fp_GetTemplatepath(lsReportWanted, CBool(gridFileList.ActiveRow.Cells(3).Text.Trim))
            g_ReportFileName = fsReportPath
        End If
        ' Comparing a string to Nothing in VB is also True for "", so an empty result falls back
        ' to the ReportFileName cell as well.
        If g_ListfromDB And fsReportPath = Nothing Then
            fsReportPath = gridFileList.ActiveRow.Cells(2).Text.Trim
        End If

		' DateFields holds display names and SortedFields holds the matching "{Table.Field}"
		' references, both at indexes 1 to 99. Index 0 is left unset and the scan below starts at
		' 1.
		lsFieldsCount = 99
		ReDim SortedFields(lsFieldsCount)
		ReDim DateFields(lsFieldsCount)
		
		
        DateFields(1) = "Activity ID"
		SortedFields(1) = "{Activity.ActivityID}"
        DateFields(2) = "Activity Billable"
		SortedFields(2) = "{Activity.ActivityBillable} "
        DateFields(3) = "Activity Group"
		SortedFields(3) = "{ActivityGroup.AGID}"
		
        DateFields(4) = "Budget ID"
		SortedFields(4) = "{Budget.BudgetID}"
        DateFields(5) = "Client ID"
		SortedFields(5) = "{Client.ClientID}"
		
        DateFields(6) = "Client Zip Code"
		SortedFields(6) = "{Client.ClientZip}"
        DateFields(7) = "Client Group"
		SortedFields(7) = "{ClientGroup.CGID}"
		
        DateFields(8) = "Employee ID"
		SortedFields(8) = "{Employee.EmployeeID}"
        DateFields(9) = "Employee Department"
		SortedFields(9) = "{Employee.EmpDepartment}"
        DateFields(10) = "Employee Title"
		SortedFields(10) = "{Employee.EmpTitle}"
        DateFields(11) = "Employee Group"
		SortedFields(11) = "{EmployeeGroup.EGID}"
		
        DateFields(12) = "Expense ID"
		SortedFields(12) = "{Expense.ExpID}"
        DateFields(13) = "Expense Group"
		SortedFields(13) = "{ExpenseGroup.XGID}"
		
        DateFields(14) = "Exp Log Billable"
		SortedFields(14) = "{ExpenseLog.ELBillable}"
        DateFields(15) = "Exp Log Billed"
		SortedFields(15) = "{ExpenseLog.ELBilled}"
        DateFields(16) = "Exp Log Employee ID"
		SortedFields(16) = "{ExpenseLog.EmployeeID}"
        DateFields(17) = "Exp Log Expense ID"
		SortedFields(17) = "{ExpenseLog.ExpID}"
        DateFields(18) = "Exp Log Flag 1"
		SortedFields(18) = "{ExpenseLog.ELFlag1}"
        DateFields(19) = "Exp Log Flag 2"
		SortedFields(19) = "{ExpenseLog.ELFlag2}"
        DateFields(20) = "Exp Log Flag 3"
		SortedFields(20) = "{ExpenseLog.ELFlag3}"
        DateFields(21) = "Exp Log Posted"
		SortedFields(21) = "{ExpenseLog.ELPosted}"
        DateFields(22) = "Exp Log Project ID"
		SortedFields(22) = "{ExpenseLog.ProjectID}"
		
        DateFields(23) = "Fee Schedule ID"
		SortedFields(23) = "{FeeSchedule.FSID}"
		
        DateFields(24) = "Payment ID"
		SortedFields(24) = "xx{Payment.PayID}xx"
        DateFields(25) = "Payment Client ID"
		SortedFields(25) = "{Payment.ClientID}"
        DateFields(26) = "Payment Retainer"
		SortedFields(26) = "{Payment.PayRetainer}"
		
        DateFields(27) = "Project ID"
		SortedFields(27) = "{Project.ProjectID}"
        DateFields(28) = "Parent Project ID"
		SortedFields(28) = "{Project.ParentProjectID}"
        DateFields(29) = "Project Budget ID"
		SortedFields(29) = "{Project.BudgetID}"
        DateFields(30) = "Project Client ID"
		SortedFields(30) = "{Project.ClientID}"
        DateFields(31) = "Project Contract Type"
		SortedFields(31) = "{Project.ProjectConType}"
        DateFields(32) = "Project Fee Schedule"
		SortedFields(32) = "{Project.FSID}"
        DateFields(33) = "Project Manager"
		SortedFields(33) = "{Project.EmployeeID}"
        DateFields(34) = "Project Status"
		SortedFields(34) = "{Project.ProjectStatus}"
        DateFields(35) = "Project Group"
		SortedFields(35) = "{ProjectGroup.PGID}"
		
        DateFields(36) = "Time Entry Activity ID"
		SortedFields(36) = "{TimeEntry.ActivityID}"
        DateFields(37) = "Time Entry Bill"
		SortedFields(37) = "{TimeEntry.TEBill}"
        DateFields(38) = "Time Entry Bill Status"
		SortedFields(38) = "{TimeEntry.TEBillStatus}"
        DateFields(39) = "Time Entry Employee ID"
		SortedFields(39) = "{TimeEntry.EmployeeID}"
        DateFields(40) = "Time Entry Extra Work"
		SortedFields(40) = "{TimeEntry.TEXtraWork}"
        DateFields(41) = "Time Entry Posted"
		SortedFields(41) = "{TimeEntry.TEPosted}"
        DateFields(42) = "Time Entry Flag 1"
		SortedFields(42) = "{TimeEntry.TEFlag1}"
        DateFields(43) = "Time Entry Flag 2"
		SortedFields(43) = "{TimeEntry.TEFlag2}"
        DateFields(44) = "Time Entry Flag 3"
		SortedFields(44) = "{TimeEntry.TEFlag3}"
        DateFields(45) = "Time Entry OT"
		SortedFields(45) = "{TimeEntry.TEOT}"
        DateFields(46) = "Time Entry Project ID"
		SortedFields(46) = "{TimeEntry.ProjectID}"
        DateFields(47) = "Time Entry Posted"
		SortedFields(47) = "{TimeEntry.TEPosted}"
		
        DateFields(48) = "Transaction Inv Num"
		SortedFields(48) = "{TransactionTable.TransactionInvNum}"
        DateFields(49) = "Transaction Pay ID"
		SortedFields(49) = "xx{TransactionTable.PayID}xx"
        DateFields(50) = "Transaction Project ID"
		SortedFields(50) = "{TransactionTable.ProjectID}"
        DateFields(51) = "Project ID (PC)"
		SortedFields(51) = "{ProjectControl.ProjectID} "
        DateFields(52) = "Time Expense Project ID"
		SortedFields(52) = "{TimeExpense.ProjectID} "
        DateFields(53) = "Time Expense Employee ID"
		SortedFields(53) = "{TimeExpense.EmployeeID} "
		
		
        ' Entries 54 to 61 form the block that the scan below sends to the first two combos.
        DateFields(54) = "Employee Date Hired"
		SortedFields(54) = "{Employee.EmpDateHired}"
        DateFields(55) = "Exp Log Date"
		SortedFields(55) = "{ExpenseLog.ELDate}"
        DateFields(56) = "Payment Date"
		SortedFields(56) = "{Payment.PayDate}"
        DateFields(57) = "Project Start Date"
		SortedFields(57) = "{Project.ProjectStartDate}"
        DateFields(58) = "Time Entry Date"
		SortedFields(58) = "{TimeEntry.TEDate}"
        DateFields(59) = "Transaction Date"
		SortedFields(59) = "{TransactionTable.TransactionDate}"
        DateFields(60) = "Invoice Date"
		SortedFields(60) = "{TransactionTable.InvoiceDate}"
        DateFields(61) = "Time Expense Date"
		SortedFields(61) = "{TimeExpense.TEDate}"
		
        DateFields(62) = "Employee Custom1"
		SortedFields(62) = "{Employee.EmpOther1}"
        DateFields(63) = "Employee Custom2"
		SortedFields(63) = "{Employee.EmpOther2}"
        DateFields(64) = "Employee Custom3"
		SortedFields(64) = "{Employee.EmpOther3}"
        DateFields(65) = "Employee Custom4"
		SortedFields(65) = "{Employee.EmpOther4}"
        DateFields(66) = "Employee Custom5"
		SortedFields(66) = "{Employee.EmpOther5}"
        DateFields(67) = "Client Custom1"
		SortedFields(67) = "{Client.ClientOther1}"
        DateFields(68) = "Client Custom2"
		SortedFields(68) = "{Client.ClientOther2}"
        DateFields(69) = "Client Custom3"
		SortedFields(69) = "{Client.ClientOther3}"
        DateFields(70) = "Client Custom4"
		SortedFields(70) = "{Client.ClientOther4}"
        DateFields(71) = "Client Custom5"
		SortedFields(71) = "{Client.ClientOther5}"
        DateFields(72) = "Project Custom1"
		SortedFields(72) = "{Project.ProjectOther1}"
        DateFields(73) = "Project Custom2"
		SortedFields(73) = "{Project.ProjectOther2}"
        DateFields(74) = "Project Custom3"
		SortedFields(74) = "{Project.ProjectOther3}"
        DateFields(75) = "Project Custom4"
		SortedFields(75) = "{Project.ProjectOther4}"
        DateFields(76) = "Project Custom5"
		SortedFields(76) = "{Project.ProjectOther5}"
        DateFields(77) = "Project Custom6"
		SortedFields(77) = "{Project.ProjectOther6}"
        DateFields(78) = "Project Custom7"
		SortedFields(78) = "{Project.ProjectOther7}"
		
        DateFields(79) = "Payment Method"
		SortedFields(79) = "{Payment.PayMethod}"
        DateFields(80) = "Time Expense Billable"
		SortedFields(80) = "{TimeExpense.TEBill}"
        DateFields(81) = "Time Expense Bill Status"
		SortedFields(81) = "{TimeExpense.TEBillStatus}"
        DateFields(82) = "Time Expense Approved"
		SortedFields(82) = "{TimeExpense.TEPosted}"
        DateFields(83) = "Time Expense Overtime"
		SortedFields(83) = "{TimeExpense.TEOT}"
        DateFields(84) = "Time Expense is Vendor"
		SortedFields(84) = "{TimeExpense.IsSub}"
        DateFields(85) = "Time Expense Extra"
		SortedFields(85) = "{TimeExpense.TEXtraWork}"
        DateFields(86) = "Time Expense Flag 1"
		SortedFields(86) = "{TimeExpense.TEFlag1}"
        DateFields(87) = "Time Expense Flag 2"
		SortedFields(87) = "{TimeExpense.TEFlag2}"
        DateFields(88) = "Time Expense Flag 3"
		SortedFields(88) = "{TimeExpense.TEFlag3}"
        DateFields(89) = "Time Expense Approval Status"
		SortedFields(89) = "{TimeExpense.ApprovalStatus}"
        DateFields(90) = "Time Expense Memo Exists"
		SortedFields(90) = "{TimeExpense.TEMemoExists}"
        DateFields(91) = "Time Expense Bill Rate"
		SortedFields(91) = "{TimeExpense.TEBillRate}"
        DateFields(92) = "Time Expense Cost Rate"
		SortedFields(92) = "{TimeExpense.TECostRate}"
        DateFields(93) = "Time Expense Reimbursable"
		SortedFields(93) = "{ExpenseLog.Reimbursable}"
        DateFields(94) = "Expense Paid to Employee"
		SortedFields(94) = "{ExpenseLog.ELPaid}"
        DateFields(95) = "Expense is Product"
		SortedFields(95) = "{ExpenseLog.IsProduct}"
        DateFields(96) = "Activity Is Inactive"
		SortedFields(96) = "{Activity.IsInActive}"
        DateFields(97) = "Expense Billable"
		SortedFields(97) = "{Expense.ExpBillable}"
        DateFields(98) = "Expense Is Inactive"
		SortedFields(98) = "{Expense.IsInActive}"
        DateFields(99) = "Time Expense Item"
		SortedFields(99) = "{TimeExpense.ActivityID}"

        liIndex1 = 0
        liIndex2 = 0

        ' lsMsg is set before the handler is armed, so a failed Load or a failed scan shows the
        ' file-not-found text along with fsReportPath.
        lsMsg = 504

        ' Only errors from here on reach ErrorHandler. The table-building code above runs before
        ' the handler is armed.
        On Error GoTo ErrorHandler

        lRptEngine = New CrystalDecisions.CrystalReports.Engine.ReportDocument()

        lRptEngine.Load(fsReportPath)


        For lsFieldIndex = 1 To lsFieldsCount

            xtest = SortedFields(lsFieldIndex)
            lsFieldFilter = 0
            lsTableIndex = 0

            Dim tablePresent As Boolean = False

            ' The table name is the text between the first character and the first dot. For
            ' "{Activity.ActivityID}", IndexOf(".") is 9, so Substring(1, 8) gives "Activity". A
            ' field is offered only if the report has a table with exactly that name.
            For lsFieldFilter = 0 To lRptEngine.Database.Tables.Count - 1
                If lRptEngine.Database.Tables(lsFieldFilter).Name = xtest.Substring(1, xtest.IndexOf(".") - 1) Then
                    tablePresent = True
                    Exit For
                End If

            Next

            If tablePresent = False Then
                Continue For
            End If
            ' A display name already listed at a lower index is offered only once.
            If Array.IndexOf(DateFields, DateFields(lsFieldIndex)) < lsFieldIndex Then
                Continue For
            End If
            ' For this one report, the payment client and payment date filters are never offered,
            ' even when the Payment table is present.
            If lsReportWanted = "Billing\Account Transaction.rpt" And (DateFields(lsFieldIndex) = "Payment Client ID" Or DateFields(lsFieldIndex) = "Payment Date") Then
                Continue For
            End If

            ' The array grows one slot per accepted field. If no field in a range qualifies, that
            ' array stays Nothing and its combos get no items.
            If lsFieldIndex > 53 And lsFieldIndex < 62 Then
                ReDim Preserve lArrayFields(liIndex1)
                lArrayFields(liIndex1) = DateFields(lsFieldIndex)
                liIndex1 = liIndex1 + 1
            Else
                ReDim Preserve lArrayFields2(liIndex2)
                lArrayFields2(liIndex2) = DateFields(lsFieldIndex)
                liIndex2 = liIndex2 + 1

            End If

        Next lsFieldIndex

        ' initialize comboboxes as empty and pass them the array lists.
        cmbField1.Text = ""
        cmbField2.Text = ""
        cmbField3.Text = ""
        cmbField4.Text = ""
        cmbField5.Text = ""
        cmbField6.Text = ""

        ' cmbField1 and cmbField2 are bound to the same array object, and cmbField3 through
        ' cmbField6 share the other.
        cmbField1.DataSource = lArrayFields
        cmbField2.DataSource = lArrayFields
        cmbField3.DataSource = lArrayFields2
        cmbField4.DataSource = lArrayFields2
        cmbField5.DataSource = lArrayFields2
        cmbField6.DataSource = lArrayFields2


        ' The engine is closed on the success path before the cursor is restored.
        lRptEngine.Close()
        lRptEngine = Nothing

        Cursor.Current = Cursors.Default
        Exit Sub
' Reached on any error after the handler is armed, and on the blank-report jump. It builds and
' shows one message box.
ErrorHandler:
        Cursor.Current = Cursors.Default

        If lsMsg = 504 Then
            errormessage = My.Resources.ApplicationName & " could not locate the following file" & vbLf & vbLf
            errormessage = errormessage & fsReportPath & vbLf & vbLf
            errormessage = errormessage & " Please make sure the Project or Global settings are pointing" & vbLf
            errormessage = errormessage & " to the correct file." & vbLf & vbLf
        Else
            errormessage = "Error #:" & lsMsg & " - "
            errormessage = errormessage & "Not a BillQuick compatible Report file" & _
            ".Please ask your system administrator to contact technical support immediately."
        End If
        MessageBox.Show(errormessage, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks whether a "{Table.Field}" reference exists in a report file. The table is found by
    ''' alias and the field by formula name through the report's client document. Returns True only
    ''' when the field is found.
    ''' </summary>
    Private Function ff_CheckFilterCrystalNET(ByRef ReportFile As String, ByRef FieldName As String, ByRef EasyName As String) As Boolean
        Dim lRptEngine As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim lReportDefCon As CrystalDecisions.ReportAppServer.ClientDoc.ISCDReportClientDocument

        Dim lstableCount As Short
        Dim lstableName As String
        Dim lsFieldName As String

        Dim liError As Short

        Dim ltable As CrystalDecisions.ReportAppServer.DataDefModel.Table
        Dim ltables As CrystalDecisions.ReportAppServer.DataDefModel.Tables

        ' A field name that is Nothing or "" returns False without opening the report.
        If FieldName = Nothing Then
            Exit Function
        End If

        lRptEngine = New CrystalDecisions.CrystalReports.Engine.ReportDocument


        Try
        lRptEngine.Load(ReportFile)
        lReportDefCon = lRptEngine.ReportClientDocument
        ' FieldName is ByRef, so the caller's variable loses its braces. "{Project.ProjectID}"
        ' becomes "Project.ProjectID", the dot is at 7, the table is "Project" and the field is
        ' "ProjectID".
        FieldName = FieldName.Substring(1, FieldName.Length - 2)
        lstableCount = CShort(FieldName.IndexOf("."))
        lstableName = FieldName.Substring(0, lstableCount)
        lsFieldName = FieldName.Substring(lstableCount + 1, FieldName.Length - lstableCount - 1)
        Dim ltable_index As Short

        ltables = lReportDefCon.DatabaseController.Database.Tables
        ' The part before the dot is matched against table aliases, not table names.
        ltable_index = ltables.FindByAlias(lstableName)
        ltable = ltables(ltable_index)
        ' Find returns the field's index, or -1 when the field is not in that table.
        liError = ltable.DataFields.Find(lsFieldName, CrystalDecisions.ReportAppServer.DataDefModel.CrFieldDisplayNameTypeEnum.crFieldDisplayNameFormula, CrystalDecisions.ReportAppServer.DataDefModel.CeLocale.ceLocaleEnglishUS)

        ' A missing field warns the user with the friendly name and returns False, so the caller
        ' can skip that filter.
        If liError = -1 Then
            MessageBox.Show("The report cannot be filtered by '" & EasyName & "' field. This filter will be ignored. ", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ff_CheckFilterCrystalNET = False
            lRptEngine.Close()
            lRptEngine = Nothing
            Exit Function
        End If

        ff_CheckFilterCrystalNET = True
        lRptEngine.Close()
        lRptEngine = Nothing

        Finally
            ' There is no Catch, so load or lookup errors reach the caller. The Finally block
            ' still closes the engine whenever it was created.
            If lRptEngine IsNot Nothing Then
                lRptEngine.Close()
            End If
        End Try

    End Function

#End If
#End Region

End Class
