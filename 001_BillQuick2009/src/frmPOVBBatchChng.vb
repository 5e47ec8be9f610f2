' Runs a dialog in one of three modes that the caller picks through OpenFrom before the form
' loads: a batch-change panel for purchase-order or vendor-bill lines, or a checklist of a
' vendor's unbilled, posted time entries and expense rows. The Load handler reads the mode, the
' connection and Vendor. It then either lays out the panel and fills the project and item
' drop-downs, or fills gridTEEL. In the panel modes, each field's TextChanged handler ticks that
' field's checkbox, and cmdOk_Click copies the ticked values into public fields and sets bChg. In
' the grid mode, the Ok tool commits edits and writes quoted, comma-separated IDs of checked rows
' into _TEIDsSelected and _ELIDsSelected, which stay on the form after it closes.
Option Explicit On

Imports System.Data.OleDb
Public Class frmPOVBBatchChng
    ''' <summary>
    ''' This is only assigned at its declaration in this class, so the employee-control branches in
    ''' fp_fillProject and fp_fillItems never run and the unfiltered queries are used.
    ''' </summary>
    Private fb_SkipEmployeeControl As Boolean = True
    ''' <summary>
    ''' Every query here goes through myConn, so the caller should replace this default,
    ''' unconfigured instance before the form loads.
    ''' </summary>
    Private _myConn As New OleDbConnection
    ''' <summary>
    ''' The Load handler and cmdHelp_Click read this; if the caller never sets it, it is 0, which is
    ''' the PO member.
    ''' </summary>
    Private _openForm As _OpenAs
    ''' <summary>
    ''' fp_fillProject appends this text unchanged after the ProjectStatus condition, so it must be
    ''' empty or text that continues that WHERE clause.
    ''' </summary>
    Public _sClientID As String = ""
    ''' <summary>
    ''' This font state is handed to the spell-check toolbar helper on every tool click and every
    ''' font value change.
    ''' </summary>
    Dim fs_fontName As String = "Arial"
    Dim fi_fontSize As Short = 10
    Dim fntStyle As FontStyle = FontStyle.Regular
    ''' <summary>
    ''' This is the ID that fp_fillTEGrid matches against EmployeeID in both ExpenseLog and
    ''' TimeEntry.
    ''' </summary>
    Private sVendor As String

    ''' <summary>
    ''' These are outputs of the grid mode, built only when the Ok tool is clicked; on a fresh form
    ''' they are Nothing until a checked row of the matching Type is found.
    ''' </summary>
    Public _TEIDsSelected As String
    Public _ELIDsSelected As String
    ''' <summary>
    ''' These are outputs of the panel modes, written by cmdOk_Click; bChg becomes True as soon as
    ''' any ticked field is copied.
    ''' </summary>
    Public sProjectChg As String = ""
    Public sMemo As String = ""
    Public sitemChg As String = ""
    Public sDescChg As String = ""
    Public sUnitsChg As Double = 0
    Public sRateChg As Double = 0
    Public bChg As Boolean = False
    ''' <summary>
    ''' Holds 0 for an expense item and 1 for a service item, taken from the Type column of the
    ''' chosen cmbItem row.
    ''' </summary>
    Public sItemTypeChg As Integer
    ''' <summary>
    ''' bXtraChange says whether the extra-work flag is to be changed at all; bXtraValue carries the
    ''' new value from optXtraY.
    ''' </summary>
    Public bXtraChange As Boolean
    Public bXtraValue As Boolean

    ''' <summary>
    ''' The members take the implicit values 0, 1 and 2, so an unset _openForm behaves as PO.
    ''' </summary>
    Enum _OpenAs As Integer
        PO
        VB
        UNBILLEDTE
    End Enum

    Public Property myConn() As System.Data.OleDb.OleDbConnection
        Get
            Return _myConn
        End Get
        Set(ByVal Value As System.Data.OleDb.OleDbConnection)
            _myConn = Value
        End Set
    End Property

    Public Property OpenFrom() As _OpenAs
        Get
            Return _openForm
        End Get
        Set(ByVal Value As _OpenAs)
            _openForm = Value
        End Set
    End Property

    ''' <summary>
    ''' This must run after the caller has set OpenFrom, myConn and Vendor, because the mode
    ''' dispatch below reads all three.
    ''' </summary>
    Private Sub frmPOVBBatchChng_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pnlChange.BackColor = gc_FormColor
        chkChMemo.BackColor = gc_FormColor
        chkDesc.BackColor = gc_FormColor
        chkItem.BackColor = gc_FormColor
        chkProj.BackColor = gc_FormColor
        chkRate.BackColor = gc_FormColor
        chkSetXtra.BackColor = gc_FormColor
        chkUnits.BackColor = gc_FormColor
        ' Uses the custom project label at index 0, the same label used for the ProjectID headers
        ' in both grids.
        chkProj.Text = gs_Project_CusLabels(0) & " ID:"
        ' Each mode shows its own tab and fills its own data. The panel modes never load gridTEEL,
        ' and the unbilled mode never fills the drop-downs.
        Select Case _openForm
            Case _OpenAs.PO
                Call fp_OPenAsPO()
            Case _OpenAs.VB
                Call fp_OPenAsVB()
            Case _OpenAs.UNBILLEDTE
                Call fp_OpenasUnbilledTE()
        End Select

        Call gp_GlobalMemoFontSettings(txtMemo, TBSpell) 'global function to set memo font settings

    End Sub

    Public Property Vendor() As String
        Get
            Return sVendor
        End Get
        Set(ByVal Value As String)
            sVendor = Value
        End Set
    End Property
    ''' <summary>
    ''' Shows the second tab and, unlike the panel modes, leaves the form resizable with maximize
    ''' and minimize enabled.
    ''' </summary>
    Private Sub fp_OpenasUnbilledTE()
        TB.Tabs(1).Visible = True
        TB.Tabs(1).Selected = True
        Me.Text = gs_Vendor_CusLabels(0) & " Time and Expense"
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Call fp_fillTEGrid()
    End Sub

    Private Sub fp_fillTEGrid()

        Dim sSQL As String
        Try
            'get uninvoiced Expenses and Activity
            sSQL = "SELECT ExpenseLog.ELID as gID, ExpenseLog.ExpID as ItemID, ExpenseLog.ProjectID as ProjectID, "
            sSQL = sSQL & "ExpenseLog.ELDescription as Description, ExpenseLog.ELCost as Cost, "
            sSQL = sSQL & "ExpenseLog.ELDate as dDate, ExpenseLog.ELUnits as Units, ExpenseLog.ELBilled AS BillStatus,  "
            ' Expense rows have no extra-work field, so Xtra is a constant 0 to keep the column
            ' count equal to the time-entry half.
            sSQL = sSQL & " 0 AS Type,0 as Xtra "
            sSQL = sSQL & "FROM ExpenseLog "
            ' A row qualifies when its billed flag is null, empty or 'N', it is posted, and it has
            ' no VendorBillID. Doubling single quotes keeps a Vendor such as AB'C from ending the
            ' SQL literal early.
            sSQL = sSQL & "WHERE ExpenseLog.EmployeeID ='" & Replace(Vendor, "'", "''") & "' AND (ExpenseLog.ELBilled is null OR ExpenseLog.ELBilled='' OR ExpenseLog.ELBilled='N') AND ExpenseLog.ELPosted<>0 AND ExpenseLog.VendorBillID is null "

            ' UNION ALL does not compare rows for duplicates; each half reads a different table.
            sSQL = sSQL & "UNION ALL "
            sSQL = sSQL & "SELECT TimeEntry.TEID as gID, TimeEntry.ActivityID as ItemID,TimeEntry.ProjectID as "
            sSQL = sSQL & "ProjectID, TimeEntry.TEDescription as Description,  "
            sSQL = sSQL & "TimeEntry.TECostRate as Cost, TimeEntry.TEDate as dDate, "
            sSQL = sSQL & "TimeEntry.TEHours as Units, TimeEntry.TEBillStatus AS BillStatus, "
            sSQL = sSQL & " 1 AS Type,TimeEntry.TEXtraWork as Xtra FROM  "
            sSQL = sSQL & "TimeEntry "
            sSQL = sSQL & "WHERE TimeEntry.EmployeeID ='" & Replace(Vendor, "'", "''") & "' AND (TimeEntry.TEBillStatus is null OR TimeEntry.TEBillStatus='' OR TimeEntry.TEBillStatus='N') AND TimeEntry.TEPosted<>0  AND TimeEntry.VendorBillID is null"

            ' Any failure here is swallowed by the empty Catch, leaving the grid without a data
            ' source.
            gridTEEL.DataSource = gf_GetDataTable(sSQL, myConn)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This runs whenever the active cell is about to lose focus, so a checkbox click reaches the
    ''' bound row before another cell or the toolbar is used.
    ''' </summary>
    Private Sub gridTEEL_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridTEEL.BeforeCellDeactivate
        'commit  the Changes
        gridTEEL.PerformAction(CType(44, Infragistics.Win.UltraWinGrid.UltraGridAction))
        gridTEEL.UpdateData()
    End Sub
    Private Sub gridTEEL_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridTEEL.InitializeLayout
        Dim i As Integer
        ' Every column is hidden first and only the ones set up below are shown again, so
        ' BillStatus and Xtra stay hidden. sender is typed Object, so these calls are resolved at
        ' run time.
        For i = 0 To sender.DisplayLayout.Bands(0).Columns.Count - 1

            sender.DisplayLayout.Bands(0).Columns(i).Hidden = True

        Next i
        Dim sColumns As String = ""
        With e.Layout
            With .Bands(0)
                .Columns("dDate").Hidden = True
                .Columns("gID").Hidden = True
                ' PODetailID
                Try
                    .Columns("PODetailID").Hidden = True
                    sColumns = "PODetailID,"
                Catch ex As Exception
                End Try
                ' Selected is an unbound checkbox column added to the layout. The Try lets a later
                ' layout pass continue when the column already exists.
                Try
                    .Columns.Add("Selected")
                Catch ex As Exception

                End Try

                .Columns("Selected").Hidden = False
                .Columns("Selected").Header.VisiblePosition = 0
                .Columns("Selected").Header.Caption = ""
                .Columns("Selected").Width = 30
                .Columns("Selected").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("Selected").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("Selected").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
                ' The False default, together with gridTEEL_InitializeRow, keeps every Selected
                ' value Boolean, which the = True tests and the CBool in the toolbar handler rely
                ' on.
                .Columns("Selected").DefaultCellValue = False
                .Columns("Selected").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit
                .Columns("ProjectID").Hidden = False
                .Columns("ProjectID").Header.VisiblePosition = 1
                .Columns("ProjectID").Header.Caption = gs_Project_CusLabels(0) & " ID"
                .Columns("ProjectID").Width = 130
                .Columns("ProjectID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("ProjectID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                ' The data columns are Disabled, so the Selected checkbox is the only editable
                ' cell in a row.
                .Columns("ProjectID").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Columns("ItemID").Hidden = False
                .Columns("ItemID").Header.VisiblePosition = 2
                .Columns("ItemID").Header.Caption = "Item ID"
                .Columns("ItemID").Width = 130
                .Columns("ItemID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("ItemID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("ItemID").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Columns("Description").Hidden = False
                .Columns("Description").Header.Caption = "Description"
                .Columns("Description").Width = 160
                .Columns("Description").Header.VisiblePosition = 3
                .Columns("Description").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("Description").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("Description").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Columns("Units").Hidden = False
                .Columns("Units").Header.Caption = "Units/Hrs"
                .Columns("Units").Width = 80
                .Columns("Units").Header.VisiblePosition = 4
                .Columns("Units").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Columns("Units").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Columns("Units").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Columns("Cost").Hidden = False
                .Columns("Cost").Header.Caption = "Rate"
                .Columns("Cost").Width = 100
                .Columns("Cost").Header.VisiblePosition = 5
                .Columns("Cost").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                .Columns("Cost").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                ' Formats as currency using the shared BQNumberFormatInfo, the same setting the
                ' Rate column of cmbItem uses.
                .Columns("Cost").Format = "c"
                .Columns("Cost").FormatInfo = BQGlobal.BQNumberFormatInfo
                .Columns("Cost").DefaultCellValue = 0
                .Columns("Cost").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled

                .Columns("Type").Header.VisiblePosition = 6
                .Columns("Type").Header.Caption = "Service"
                .Columns("Type").Width = 26
                .Columns("Type").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("Type").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("Type").CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
                .Columns("Type").Hidden = False

                ' Only value 1, a time entry, is mapped to the timer image. The Try lets the
                ' layout finish if the image file under AppPath cannot be loaded.
                Try
                    Dim aImage As Infragistics.Win.ValueList
                    aImage = e.Layout.ValueLists.Add("Type")

                    aImage.DisplayStyle = CType(5, Infragistics.Win.ValueListDisplayStyle)

                    Dim V As Infragistics.Win.ValueListItem
                    V = aImage.ValueListItems.Add(1)
                    V.Appearance.Image = Image.FromFile(AppPath & "\Misc\Navigator\timer_75x75.png")
                    V.Appearance.ImageHAlign = Infragistics.Win.HAlign.Center
                    e.Layout.Bands(0).Columns("Type").ValueList = aImage
                Catch ex As Exception
                End Try

                ' Adding rows is turned off, so the grid only lists records returned by the query.
                .Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
                .Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

                .Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
            End With

        End With
        Call gp_SetColorScheme(sender, True, True, True, True, 10, 0)

    End Sub
    ''' <summary>
    ''' Row highlighting and the Selected checkbox are separate here; only the checkbox decides
    ''' which IDs the Ok tool returns.
    ''' </summary>
    Private Sub TBUnbilledTEEL_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBUnbilledTEEL.ToolClick
        Dim i As Integer
        Dim oCustomGridControl As clsCustomizeGridControl

        Select Case e.Tool.Key
            Case "kBestFit"
                ' The two fit tools are kept exclusive: checking best fit unchecks autofit, and
                ' unchecking best fit sets AutoFitStyle to None.
                If CType(TBUnbilledTEEL.Tools("kBestFit"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked Then
                    CType(TBUnbilledTEEL.Tools("kAutofit"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
                    oCustomGridControl = New clsCustomizeGridControl
                    oCustomGridControl.PerformBestFit(gridTEEL, True)
                Else
                    gridTEEL.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
                End If

            Case "kSelectAll"
                Try
                    ' The row-count guard protects the Rows(0) access. The loop then ticks each
                    ' row in Rows by index.
                    If gridTEEL.Rows.Count > 0 Then

                        gridTEEL.Rows(0).Activated = True
                        gridTEEL.Selected.Rows.AddRange(gridTEEL.Rows.All)
                        For i = 0 To gridTEEL.Rows.Count - 1
                            gridTEEL.Rows(i).Cells("Selected").Value = True
                        Next i
                        gridTEEL.EndUpdate()
                    End If

                Catch ex As Exception
                End Try
            Case "kUnSelectAll"
                Try
                    gridTEEL.Selected.Rows.Clear()
                    ' The guard stops GetRowAtVisibleIndex(0) from being asked for a row when no
                    ' row passes the filter.
                    If gridTEEL.Rows.FilteredInRowCount > 0 Then
                        gridTEEL.Rows.GetRowAtVisibleIndex(0).Activated = False
                    End If

                    For i = 0 To gridTEEL.Rows.Count - 1
                        gridTEEL.Rows(i).Cells("Selected").Value = False
                    Next i
                    gridTEEL.EndUpdate()
                Catch ex As Exception
                End Try
            Case "kReverseSelect"
                Try

                    For i = 0 To gridTEEL.Rows.Count - 1
                        ' Flips every row's checkbox: rows that were True, False become False,
                        ' True.
                        gridTEEL.Rows(i).Cells("Selected").Value = Not (CBool(gridTEEL.Rows(i).Cells("Selected").Value))
                    Next i
                    If gridTEEL.Rows.FilteredInRowCount > 0 Then
                        gridTEEL.Rows.GetRowAtVisibleIndex(0).Activated = True
                    End If

                    gridTEEL.EndUpdate()

                Catch ex As Exception
                End Try
            ' Order matters here: the pending cell edit is committed and UpdateData writes it to
            ' the rows before the two ID builders read the Selected cells.
            Case "Ok"
                'commit  the Changes
                gridTEEL.PerformAction(CType(44, Infragistics.Win.UltraWinGrid.UltraGridAction))
                gridTEEL.UpdateData()
                fp_TEIDsSelected()
                fp_ELIDsSelected()

                Me.Close()


            ' Closes without building any lists, so both ID fields keep their earlier values.
            Case "Cancel"
                Me.Close()

            Case "kHelp"
                Call gp_ShowHelp(620, Me)

        End Select

    End Sub

    ''' <summary>
    ''' A newly initialized row's unbound Selected cell has no Boolean yet, so anything other than
    ''' True is set to False.
    ''' </summary>
    Private Sub gridTEEL_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridTEEL.InitializeRow
        If Not (e.Row.Cells("Selected").Value = True) Then
            e.Row.Cells("Selected").Value = False
        End If
    End Sub
    ''' <summary>
    ''' Appends each checked row whose Type is "1". With IDs a and b on a non-JET provider the text
    ''' becomes "'a','b',", and the final Remove trims it to "'a','b'".
    ''' </summary>
    Private Sub fp_TEIDsSelected()
        Try
            For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridTEEL.Rows
                If oRow.Cells("Selected").Value = True Then
                    If oRow.Cells("Type").Value.ToString = "1" Then
                        ' Under the JET provider each ID is also wrapped in braces inside the
                        ' quotes, for example '{a}'.
                        If gs_DataProvider = "JET" Then
                            _TEIDsSelected = _TEIDsSelected & "'{" & oRow.Cells("gID").Value.ToString & "}',"
                        Else
                            _TEIDsSelected = _TEIDsSelected & "'" & oRow.Cells("gID").Value.ToString & "',"
                        End If

                    End If
                End If
            Next

            ' Drops the trailing comma. If no row matched on a fresh form, the field is still
            ' Nothing, so the Length call throws and the empty Catch leaves it Nothing.
            _TEIDsSelected = _TEIDsSelected.Remove(_TEIDsSelected.Length - 1, 1)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Works like fp_TEIDsSelected but collects rows whose Type is "0", the expense-log half of the
    ''' query, into _ELIDsSelected.
    ''' </summary>
    Private Sub fp_ELIDsSelected()
        Try
            For Each oRow As Infragistics.Win.UltraWinGrid.UltraGridRow In gridTEEL.Rows
                If oRow.Cells("Selected").Value = True Then
                    If oRow.Cells("Type").Value.ToString = "0" Then
                        If gs_DataProvider = "JET" Then
                            _ELIDsSelected = _ELIDsSelected & "'{" & oRow.Cells("gID").Value.ToString & "}',"
                        Else
                            _ELIDsSelected = _ELIDsSelected & "'" & oRow.Cells("gID").Value.ToString & "',"
                        End If

                    End If
                End If
            Next

            _ELIDsSelected = _ELIDsSelected.Remove(_ELIDsSelected.Length - 1, 1)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills cmbProject with projects whose status is not Inactive. The employee-control join would
    ''' limit the list to projects linked to the current user with ControlType 1.
    ''' </summary>
    Private Sub fp_fillProject()
        Dim sSQL As String
        Dim rsProject As DataTable
        Try

            sSQL = "SELECT Project.ProjectID, Project.ProjectName, " & _
                " Project.ProjectStreet, Project.ProjectCity, " & _
                " Project.ProjectState, Project.ProjectZip, " & _
                " Project.ProjectStreet2,Project.ClientID, Project.EmployeeID FROM Project "
            ' And evaluates all three parts: the filter applies only when the skip flag is False,
            ' the user is not SUPERVISOR (compared in upper case), and security is on.
            If fb_SkipEmployeeControl = False And gs_UserID.ToUpper <> "SUPERVISOR" And gb_SecurityOn Then
                sSQL = sSQL & " INNER JOIN EmployeeControl ON Project.ProjectID = EmployeeControl.ControlID "
                sSQL = sSQL & " WHERE (EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=1) "
                sSQL = sSQL & "AND ProjectStatus<>'Inactive' " & _sClientID & ";"
            Else
                sSQL = sSQL & "where ProjectStatus<>'Inactive' " & _sClientID & ";"
            End If
            rsProject = New DataTable
            rsProject = gf_GetDataTable(sSQL, myConn)
            cmbProject.DataSource = rsProject

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Builds one item list from a derived table of activities and expenses. Its Type text,
    ''' 'Service' or 'Expense', is what cmdOk_Click maps to 1 or 0.
    ''' </summary>
    Private Sub fp_fillItems()

        Dim sSQL As String
        Dim rsItem As New DataTable

        sSQL = "Select ID,Description, Type,Rate  from "
        sSQL = sSQL & "(SELECT Activity.ActivityID AS ID, Activity.ActivityDescription AS Description, 'Service' AS Type, Activity.AC_CostRate as Rate "
        sSQL = sSQL & "FROM Activity "
        If fb_SkipEmployeeControl = False And gs_UserID.ToUpper <> "SUPERVISOR" And gb_SecurityOn Then
            sSQL = sSQL & " INNER JOIN EmployeeControl ON Activity.ActivityID= EmployeeControl.ControlID "
            sSQL = sSQL & " WHERE (EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=2) "
            sSQL = sSQL & "AND (Activity.IsInActive<>-1)"
        Else
            sSQL = sSQL & "WHERE (Activity.IsInActive<>-1) "
        End If
        ' UNION, unlike UNION ALL, drops rows that are identical in all four columns.
        sSQL = sSQL & " UNION "
        sSQL = sSQL & "SELECT Expense.ExpID AS ID, Expense.ExpDescription AS Description, 'Expense' AS Type, Expense.ExpCost as  Rate "
        sSQL = sSQL & "FROM Expense "
        If fb_SkipEmployeeControl = False And gs_UserID.ToUpper <> "SUPERVISOR" And gb_SecurityOn Then
            sSQL = sSQL & " INNER JOIN EmployeeControl ON Expense.ExpID= EmployeeControl.ControlID "
            sSQL = sSQL & " WHERE (EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=3) "
            sSQL = sSQL & "AND  (Expense.IsInActive<>-1) "
        Else
            ' The closing parenthesis and the alias for the derived table are added here.
            sSQL = sSQL & "WHERE (Expense.IsInActive<>-1)) as Item "
        End If
        ' There is no Try in this method, so a query failure propagates out to the Load handler.
        rsItem = gf_GetDataTable(sSQL, myConn)

        cmbItem.DataSource = rsItem

    End Sub
    ''' <summary>
    ''' Sets up PO mode: a fixed small size with the memo and extra-work controls hidden. Setting
    ''' MinimumSize and MaximumSize to the same Size prevents resizing.
    ''' </summary>
    Private Sub fp_OPenAsPO()
        TB.Tabs(0).Visible = True
        TB.Tabs(0).Selected = True
        Me.Text = "Batch Change"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New Point(506, 206)
        GroupBox1.Location = New Point(6, 100)
        chkChMemo.Visible = False
        Panel7.Visible = False
        chkSetXtra.Visible = False
        Panel3.Visible = False
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
        Call fp_fillProject()
        Call fp_fillItems()
    End Sub
    ''' <summary>
    ''' Sets up vendor-bill mode: a taller fixed size that shows the memo and extra-work controls,
    ''' with GroupBox1 moved down below them.
    ''' </summary>
    Private Sub fp_OPenAsVB()
        TB.Tabs(0).Visible = True
        TB.Tabs(0).Selected = True
        Me.Text = "Batch Change"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New Point(522, 395)
        GroupBox1.Location = New Point(8, 285)
        chkChMemo.Visible = True
        chkChMemo.Location = New Point(6, 101)
        Panel7.Visible = True
        chkSetXtra.Visible = True
        Panel3.Visible = True
        Panel7.Location = New Point(6, 123)
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
        Call fp_fillProject()
        Call fp_fillItems()
    End Sub

    ''' <summary>
    ''' Shows Rate right-aligned as currency, then the shared helpers apply the common grid layout
    ''' and colors.
    ''' </summary>
    Private Sub cmbItem_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbItem.InitializeLayout
        With e.Layout.Bands(0)
            .Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
            .Columns("Rate").Header.Caption = "Rate"
            .Columns("Rate").Width = 80
            .Columns("Rate").Header.VisiblePosition = 4
            .Columns("Rate").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Columns("Rate").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
            .Columns("Rate").Format = "c"
            .Columns("Rate").FormatInfo = BQGlobal.BQNumberFormatInfo
            .Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
            .Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        End With
        Call gp_SetGridlayout(e, False)
        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)
    End Sub

    ''' <summary>
    ''' Only ProjectID and ProjectName stay visible; the address, client and employee columns remain
    ''' in the data source but are hidden.
    ''' </summary>
    Private Sub cmbProjectID_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbProject.InitializeLayout
        With e.Layout
            With .Bands(0)
                .Columns("ProjectStreet").Hidden = True
                .Columns("ProjectCity").Hidden = True
                .Columns("ProjectState").Hidden = True
                .Columns("ProjectZip").Hidden = True
                .Columns("ProjectStreet2").Hidden = True
                .Columns("EmployeeID").Hidden = True
                .Columns("ClientID").Hidden = True

                .Columns("ProjectID").Width = 100
                .Columns("ProjectID").Header.VisiblePosition = 1
                .Columns("ProjectID").Header.Caption = gs_Project_CusLabels(0) & " ID"
                .Columns("ProjectID").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("ProjectID").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left

                .Columns("ProjectName").Header.VisiblePosition = 2
                .Columns("ProjectName").Header.Caption = "Name"
                .Columns("ProjectName").Width = 150
                .Columns("ProjectName").Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Columns("ProjectName").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left
                .Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
                .Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            End With

        End With
        Call gp_SetGridlayout(e, False)

        Call gp_SetColorScheme(sender, False, False, True, True, 10, 0)
    End Sub

    ''' <summary>
    ''' Resets some outputs, then copies each ticked field. sitemChg, sMemo, bChg and bXtraValue are
    ''' not reset here, so they keep any earlier values when their box is unticked.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        sProjectChg = ""
        sItemTypeChg = 0
        sDescChg = ""
        sUnitsChg = 0
        sRateChg = 0
        bXtraChange = False
        If chkProj.Checked Then
            sProjectChg = cmbProject.Text
            bChg = True
        End If
        If chkItem.Checked Then
            sitemChg = cmbItem.Text
            bChg = True
            ' When there is no active row, for example text typed without picking from the list,
            ' the item is treated as an expense with type 0.
            If cmbItem.ActiveRow Is Nothing Then
                sItemTypeChg = 0
            ElseIf cmbItem.ActiveRow.Cells("Type").Value = "Expense" Then
                sItemTypeChg = 0
            ElseIf cmbItem.ActiveRow.Cells("Type").Value = "Service" Then
                sItemTypeChg = 1
            End If
        End If
        If chkDesc.Checked Then
            sDescChg = txtDesc.Text
            bChg = True
        End If
        ' An empty box is skipped even when it is ticked. This handler has no Try around CDbl, so
        ' non-numeric text would raise an exception out of it.
        If chkUnits.Checked And Not txtUnits.Text.Trim = "" Then
            sUnitsChg = CDbl(txtUnits.Text)
            bChg = True
        End If
        If chkRate.Checked And Not txtBillRate.Text.Trim = "" Then
            ' After txtBillRate_Leave runs, the text is a currency string, which CDbl parses under
            ' the current culture; a formatted 1500 comes back as 1500.
            sRateChg = CDbl(txtBillRate.Text)
            bChg = True
        End If
        If chkChMemo.Checked Then
            ' Takes Rtf so the memo keeps its formatting, not just its plain text.
            sMemo = txtMemo.Rtf
            bChg = True
        End If
        If chkSetXtra.Checked Then
            bXtraChange = True
            bChg = True
            ' True only when optXtraY is checked; any other option gives False.
            If optXtraY.Checked Then
                bXtraValue = True
            Else
                bXtraValue = False
            End If
        End If
        ' Both cmdOk and cmdCancel close the form, but Cancel sets bChg to False, so bChg is the
        ' field that separates the two outcomes.
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        bChg = False
        Me.Close()
    End Sub

    Private Sub cmbProject_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbProject.KeyDown, cmbItem.KeyDown
        ' The same handler serves both drop-downs; the shared helper processes each key.
        Call gp_ddkeyup(e, sender, True)
    End Sub

    Private Sub txtBillRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBillRate.KeyPress, txtUnits.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        ' When the helper leaves KeyAscii at 0, setting Handled to True drops the typed character.
        Call gp_DoNumKeyPress(sender, KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalizes the rate when focus leaves the box. Non-numeric text becomes a formatted zero,
    ''' numeric text is reformatted as currency, and a value above 999999999999.9999 is refused with
    ''' a message and reset to zero.
    ''' </summary>
    Private Sub txtBillRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBillRate.Leave
        Try
            If Not IsNumeric(Trim(txtBillRate.Text)) Then
                ' The formatted zero is non-blank text, so txtBillRate_TextChanged ticks chkRate.
                txtBillRate.Text = Format(0, "Currency")
            Else
                txtBillRate.Text = Format(txtBillRate.Text, "Currency")
                If CDbl(txtBillRate.Text) > 999999999999.9999 Then
                    MessageBox.Show("Value is too large to fit", My.Resources.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtBillRate.Text = Format(0, "Currency")
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim lHelpTopic As Integer
        ' Picks a help topic per mode: 558 for PO, which is also the default, 639 for VB, and 620
        ' for the unbilled grid, matching the grid toolbar's kHelp tool.
        lHelpTopic = 558
        Select Case _openForm
            Case _OpenAs.PO
                lHelpTopic = 558
            Case _OpenAs.VB
                lHelpTopic = 639
            Case _OpenAs.UNBILLEDTE
                lHelpTopic = 620
        End Select
        Call gp_ShowHelp(lHelpTopic, Me)
    End Sub

    ''' <summary>
    ''' Each TextChanged handler ticks its checkbox when its field has non-blank text and unticks it
    ''' when blank. cmdOk_Click reads only the checkboxes.
    ''' </summary>
    Private Sub cmbProject_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProject.TextChanged
        If Trim(cmbProject.Text) <> "" Then
            chkProj.CheckState = CheckState.Checked
        Else
            chkProj.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub cmbItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbItem.TextChanged
        If Trim(cmbItem.Text) <> "" Then
            chkItem.CheckState = CheckState.Checked
        Else
            chkItem.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub txtDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged
        If Trim(txtDesc.Text) <> "" Then
            chkDesc.CheckState = CheckState.Checked
        Else
            chkDesc.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub txtUnits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUnits.TextChanged
        If Trim(txtUnits.Text) <> "" Then
            chkUnits.CheckState = CheckState.Checked
        Else
            chkUnits.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub txtBillRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBillRate.TextChanged
        If Trim(txtBillRate.Text) <> "" Then
            chkRate.CheckState = CheckState.Checked
        Else
            chkRate.CheckState = CheckState.Unchecked
        End If
    End Sub
    Private Sub txtMemo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemo.TextChanged
        If Trim(txtMemo.Text) <> "" Then
            chkChMemo.CheckState = CheckState.Checked
        Else
            chkChMemo.CheckState = CheckState.Unchecked
        End If
    End Sub
    Private Sub TBSpell_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TBSpell.ToolClick
        Try
            ' Passes the memo box, the toolbar and the three font fields to the shared helper,
            ' which handles the clicked tool; any error is swallowed.
            Call gp_SpellCheckToolClick(sender, e, txtMemo, TBSpell, fntStyle, fs_fontName, fi_fontSize)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Font list and size changes arrive as value changes, so they are wrapped in click arguments
    ''' and sent through the same helper as TBSpell_ToolClick; other tools are ignored.
    ''' </summary>
    Private Sub TBSpell_ToolValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles TBSpell.ToolValueChanged
        Try
            Select Case e.Tool.Key
                Case "kFontSize", "kFontList"
                    Dim args As New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(e.Tool, Nothing)
                    Call gp_SpellCheckToolClick(Nothing, args, txtMemo, TBSpell, fntStyle, fs_fontName, fi_fontSize)
            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
