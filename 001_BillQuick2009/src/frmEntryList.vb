Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' What the expense log and the time card share: the entries of a time frame, of one project
''' (View by the project label) or of all, listed with their invoice number. Refresh lists them;
''' with Auto Refresh on, each change of the filters lists them again.
''' </summary>
Public MustInherit Class frmEntryList
    Inherits System.Windows.Forms.Form

    Friend WithEvents TB As New UltraToolbarsManager(New System.ComponentModel.Container)
    Friend WithEvents cmbViewBy As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(70, 8), .Width = 110}
    Friend WithEvents cmbProj As New Infragistics.Win.UltraWinGrid.UltraCombo With {.Location = New Point(186, 8), .Width = 150}
    Friend WithEvents dateFrom As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Location = New Point(560, 8), .Width = 100}
    Friend WithEvents dateTo As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Location = New Point(690, 8), .Width = 100}
    ''' <summary>
    ''' The filters of the full log on employees, groups, managers and states, which the drill-down
    ''' from an invoice clears; none of them is set here.
    ''' </summary>
    Friend chkEmp As New CheckBox, chkEG As New CheckBox, chkProj As New CheckBox, chkPG As New CheckBox, chkEmpMgr As New CheckBox, _
        chkSubmitStatus As New CheckBox, chkBillable As New CheckBox, chkBillableNo As New CheckBox, chkBilled As New CheckBox, _
        chkBilledNo As New CheckBox, chkApproved As New CheckBox, chkApprovedNo As New CheckBox, chkPT As New CheckBox
    Friend optSubmittedB As New RadioButton, optSubmittedN As New RadioButton

    Private WithEvents fcmbTimeFrame As ComboBox
    Private WithEvents fGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    Private fs_SQL As String
    Private fs_ProjectColumn As String

    ''' <summary>
    ''' Lays out the filters, the time frame and the grid, and lists the entries of this month. SQL
    ''' selects the entries with a date from the first parameter up to (not including) the second;
    ''' ProjectColumn is the column a project filter compares.
    ''' </summary>
    Protected Sub fp_Build(ByVal TimeFrame As ComboBox, ByVal Grid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal SQL As String, ByVal ProjectColumn As String)
        Dim pnlFilters As New Panel With {.Dock = DockStyle.Top, .Height = 36}
        Dim UltraToolbar1 As New UltraToolbar("TB")
        Dim StateButtonTool1 As New StateButtonTool("kAutoRefresh", "")
        Dim ButtonTool1 As New ButtonTool("kRefresh"), ButtonTool2 As New ButtonTool("kClose")

        fcmbTimeFrame = TimeFrame
        fGrid = Grid
        fs_SQL = SQL
        fs_ProjectColumn = ProjectColumn
        TB.DockWithinContainer = Me
        StateButtonTool1.SharedProps.Caption = "Auto Refresh"
        ButtonTool1.SharedProps.Caption = "Refresh"
        ButtonTool2.SharedProps.Caption = "Close"
        TB.Tools.AddRange(New ToolBase() {ButtonTool1, StateButtonTool1, ButtonTool2})
        UltraToolbar1.NonInheritedTools.AddRange(New ToolBase() {New ButtonTool("kRefresh"), New StateButtonTool("kAutoRefresh", ""), New ButtonTool("kClose")})
        TB.Toolbars.Add(UltraToolbar1)
        Me.ClientSize = New Size(820, 480)
        fGrid.Dock = DockStyle.Fill
        fcmbTimeFrame.DropDownStyle = ComboBoxStyle.DropDownList
        fcmbTimeFrame.Location = New Point(420, 8)
        fcmbTimeFrame.Width = 130
        fcmbTimeFrame.Items.AddRange(New Object() {"All Dates", "This Year to Date", "This Quarter to Date", "This Month to Date", "This Week to Date", _
                                                    "Today's Date", "Last Week", "Last Month", "Last Quarter", "Last Year", "Custom"})
        cmbViewBy.Items.AddRange(New Object() {"All", gs_Project_CusLabels(0)})
        cmbViewBy.SelectedIndex = 0
        cmbProj.DataSource = gf_GetDataTable("SELECT ProjectID, ProjectName FROM Project ORDER BY ProjectID", Nothing)
        cmbProj.ValueMember = "ProjectID"
        cmbProj.DisplayMember = "ProjectID"
        pnlFilters.Controls.AddRange(New Control() {New Label With {.Text = "View by:", .AutoSize = True, .Location = New Point(12, 11)}, cmbViewBy, cmbProj, _
                                                    New Label With {.Text = "Time frame:", .AutoSize = True, .Location = New Point(350, 11)}, fcmbTimeFrame, dateFrom, _
                                                    New Label With {.Text = "to", .AutoSize = True, .Location = New Point(668, 11)}, dateTo})
        Me.Controls.AddRange(New Control() {fGrid, pnlFilters})

        fcmbTimeFrame.Text = "This Month to Date"
        cmdRefresh_Click()
    End Sub

    ''' <summary>
    ''' Lists the entries the filters select.
    ''' </summary>
    Friend Sub cmdRefresh_Click()
        Dim dtEntries As New DataTable
        Using da As New OleDbDataAdapter(fs_SQL, cnGlobal)
            da.SelectCommand.Parameters.AddWithValue("DateFrom", dateFrom.Value.Date)
            da.SelectCommand.Parameters.AddWithValue("DateTo", dateTo.Value.Date.AddDays(1))
            If cmbViewBy.Text = gs_Project_CusLabels(0) Then
                da.SelectCommand.CommandText = fs_SQL & " AND " & fs_ProjectColumn & " = ?"
                da.SelectCommand.Parameters.AddWithValue("ProjectID", cmbProj.Value & "")
            End If
            da.Fill(dtEntries)
        End Using
        fGrid.DataSource = dtEntries
    End Sub

    Private Sub fp_AutoRefresh(ByVal sender As Object, ByVal e As EventArgs) Handles cmbViewBy.SelectedIndexChanged, cmbProj.ValueChanged, _
                                                                                  dateFrom.ValueChanged, dateTo.ValueChanged
        cmbProj.Enabled = cmbViewBy.Text = gs_Project_CusLabels(0)
        If CType(TB.Tools("kAutoRefresh"), StateButtonTool).Checked Then cmdRefresh_Click()
    End Sub

    Private Sub fcmbTimeFrame_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fcmbTimeFrame.SelectedIndexChanged
        Dim dFrom, dTo As Date
        If fcmbTimeFrame.Text = "Custom" Then Exit Sub
        gp_selStaticDate(fcmbTimeFrame.Text, dFrom, dTo)
        dateFrom.Value = dFrom
        dateTo.Value = dTo
    End Sub

    Private Sub fGrid_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles fGrid.InitializeLayout
        gp_SetGridlayout(e)
    End Sub

    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kRefresh"
                cmdRefresh_Click()
            Case "kAutoRefresh"
                If CType(TB.Tools("kAutoRefresh"), StateButtonTool).Checked Then cmdRefresh_Click()
            Case "kClose"
                Me.Close()
        End Select
    End Sub

End Class
