' Collects statement options from the user and turns them into a report request. The date choice,
' the optional client, project and manager lists, and the balance, aging and status checks become
' a record-selection formula plus a separate invoice-balance formula. PrvPrnReport passes these to
' gp_PrintReportNET with a copy of the list tables filtered to checked rows. The three list
' editors share Grid1 as their dropdown, and each list is loaded from the database once into
' ds_Filters and kept until its "All" option or an empty selection drops it. Printing shows the
' print dialog first and then takes the same path as preview.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid


''' <summary>
''' Option Strict Off lets the dropdown handlers read Name, Top and Height from an untyped sender,
''' and lets registry strings be assigned straight to Top and Left.
''' </summary>
Public Class frmStatements
    Inherits System.Windows.Forms.Form


#Region "Variable Declarations"
    ''' <summary>
    ''' Holds the dropdown lists as tables named "_SelectItem1" (clients), "_SelectItem2" (projects)
    ''' and "_SelectItem3" (employees), each with a Sel column marking checked rows. A table that is
    ''' present means that list was opened and kept with its checks. PrvPrnReport reads these
    ''' tables, and fp_ResetDataTable or an empty close-up removes them.
    ''' </summary>
    Dim ds_Filters As New DataSet
    ''' <summary>
    ''' When False, and security is on for a user other than SUPERVISOR, the project dropdown lists
    ''' only projects tied to the user through EmployeeControl rows with ControlType 1. Only
    ''' fp_SetSecurity sets it, so with the parameterless constructor it stays False.
    ''' </summary>
    Dim fb_SkipEmployeeControl As Boolean
    ''' <summary>
    ''' True while a date shortcut writes the from and to dates, so the date handlers leave the
    ''' shortcut list as it is.
    ''' </summary>
    Dim fb_SettingShortcutDates As Boolean
#End Region

#Region "Form Initialization & Load"
    ''' <summary>
    ''' The order of the shortcut items matters: "Custom" must stay last, because the date editors'
    ''' TextChanged handlers select Items.Count - 1 to mark a hand-typed range.
    ''' </summary>
    Private Sub subInitializeForm()
        With cmbDateShortCuts
            .Items.Add("All Dates")
            .Items.Add("This Year to Date")
            .Items.Add("This Quarter to Date")
            .Items.Add("This Month to Date")
            .Items.Add("This Week to Date")
            .Items.Add("Today's Date")
            .Items.Add("Last Week")
            .Items.Add("Last Month")
            .Items.Add("Last Quarter")
            .Items.Add("Last Year")
            .Items.Add("Custom")
            ' Setting the index raises SelectedIndexChanged, so the "All Dates" range from
            ' gp_selStaticDate is written into the from and to editors during construction.
            .SelectedIndex = 0
        End With
        ' Binds the template table before the form is shown, so PrvPrnReport always has at least
        ' row 0 to fall back on.
        fp_StatementTemplates()
        ' Initialize date
        cmbStatDate.Value = Today
        fp_SetCustomLabels()
        ' The toolbar moves to the bottom only when the setting saved at close reads "1". The "0"
        ' default and any other value keep the designer position.
        If GetRegistrySettings.gf_GetRegSetting("BQ100", Me.Name, "DockedPosition", "0") = "1" Then
            TB.Toolbars(0).DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        End If
    End Sub

    ''' <summary>
    ''' Supervisors and installations with security off return at once, with no permission check and
    ''' fb_SkipEmployeeControl left as it was. For other users, a zero in permission entry 4 blocks
    ''' the form, and the employee-control decision follows.
    ''' </summary>
    Private Sub fp_SetSecurity()
        If (gs_UserID.Trim.ToUpper = "SUPERVISOR") Or (gb_SecurityOn = False) Then Exit Sub
        'Detail Invoice Security Setting
        If gi_ReportsMenuStandardSec(4) = 0 Then
            MessageBox.Show("You need a higher level of permissions to access the Statements screen.", My.Resources.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The exception is the signal that New(pProceed) catches to abandon the form. It is
            ' thrown after the message so the user sees why the screen does not open.
            Throw New CustomException
        End If

        Try
            ' With fewer than five paid users, or permission entry 12 equal to 1, the project list
            ' is not limited to the user's own projects.
            If gvi_NumOfPaidUsers < 5 Then
                fb_SkipEmployeeControl = True
            ElseIf gi_ReportsMenuStandardSec(12) = 1 Then
                fb_SkipEmployeeControl = True
            Else
                fb_SkipEmployeeControl = False
            End If
        Catch
            fb_SkipEmployeeControl = True
        End Try

    End Sub

    ''' <summary>
    ''' The single statement date and the from/to range are alternatives: this option enables the
    ''' date picker and disables the shortcut list and the range editors, and unchecking it does the
    ''' reverse.
    ''' </summary>
    Private Sub optStatDate_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optStatDate.CheckedChanged
        cmbDateShortCuts.Enabled = Not optStatDate.Checked
        lblFROM.Enabled = Not optStatDate.Checked
        dateFrom1.Enabled = Not optStatDate.Checked
        lblTO.Enabled = Not optStatDate.Checked
        dateTo1.Enabled = Not optStatDate.Checked
        Me.cmbStatDate.Enabled = optStatDate.Checked
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        subInitializeForm()

    End Sub

    ''' <summary>
    ''' The caller must check pProceed after construction. Only CustomException from fp_SetSecurity
    ''' is caught; it closes the form and sets pProceed to False, while every other path leaves
    ''' pProceed as the caller passed it.
    ''' </summary>
    Public Sub New(ByRef pProceed As Boolean)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        subInitializeForm()
        Try
            fp_SetSecurity()
        Catch ex As CustomException
            Me.Close()
            pProceed = False
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the All/Filter pair opposite and enables the list editor only while filtering.
    ''' Choosing All drops the stored client table and restores the placeholder text, which
    ''' PrvPrnReport reads as "no client filter". The next dropdown then reloads the list with
    ''' nothing checked.
    ''' </summary>
    Private Sub optClientALL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optClientALL.CheckedChanged
        optClientFilter.Checked = Not optClientALL.Checked
        txtDiscrete1.Enabled = Not optClientALL.Checked
        If optClientALL.Checked = True Then
            fp_ResetDataTable("1")
            txtDiscrete1.Text = "Select Items"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the client pair, applied to the project list stored as "_SelectItem2".
    ''' </summary>
    Private Sub optProjectALL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optProjectALL.CheckedChanged
        optProjectFilter.Checked = Not optProjectALL.Checked
        txtDiscrete2.Enabled = Not optProjectALL.Checked
        If optProjectALL.Checked = True Then
            fp_ResetDataTable("2")
            txtDiscrete2.Text = "Select Items"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the manager list, stored as "_SelectItem3" and filtered on
    ''' Project.EmployeeID in the report.
    ''' </summary>
    Private Sub optManagerALL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optManagerALL.CheckedChanged
        optManagerFilter.Checked = Not optManagerALL.Checked
        txtDiscrete3.Enabled = Not optManagerALL.Checked
        If optManagerALL.Checked = True Then
            fp_ResetDataTable("3")
            txtDiscrete3.Text = "Select Items"
        End If
    End Sub

    ''' <summary>
    ''' Turns a shortcut name into a start and end date through gp_selStaticDate and writes them
    ''' into the range editors. Errors are not raised; execution continues with the next line, so
    ''' the guard flag is still cleared.
    ''' </summary>
    Private Sub cmbDateShortCuts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDateShortCuts.SelectedIndexChanged
        ' Enclosed in error handler to trap erro
        On Error Resume Next

        Dim pStartDate As Date
        Dim pEndDate As Date

        ' Is user selecting the Custom option?
        If cmbDateShortCuts.Text = "Custom" Then
            ' "Custom" leaves the editors untouched. It is also what the date editors select when
            ' the user types, so returning here keeps the typed dates.
            Exit Sub
        End If

        ' Return Start and End date for a shortcut specified as pIndex (reference parameters)
        '     This function will convert the text combo index to the text description.
        gp_selStaticDate(cmbDateShortCuts.Text, pStartDate, pEndDate)

        ' Assign the dates to the form
        fb_SettingShortcutDates = True
        ' Each assignment fires the editor's TextChanged. Without the flag raised first, the list
        ' would jump to "Custom" even though a named shortcut was chosen.
        dateFrom1.Value = pStartDate
        dateTo1.Value = pEndDate
        ' Cleared straight away so later hand edits of either date do switch the list to "Custom".
        fb_SettingShortcutDates = False
    End Sub

    ''' <summary>
    ''' Builds a two-column table of display name and report file and binds it to cmbTemplates. The
    ''' combo's Value is therefore the .rpt file name that PrvPrnReport sends to the report engine,
    ''' and row 0 is the fallback template.
    ''' </summary>
    Private Sub fp_StatementTemplates()
        Dim TempDT As New DataTable
        Dim NewRowDT As DataRow
        Dim RptArr(,) As String
        Dim RptIndex As Short
        TempDT.Columns.Add("FriendlyName")
        TempDT.Columns.Add("FileName")

        ' VB array bounds are upper bounds, so (4, 1) gives five rows of two strings: index 0 is
        ' the caption and index 1 is the file.
        Dim RptFArr(,) As String = New String(4, 1) {}

        RptFArr(0, 0) = "Project Statement - Outstanding Invoices"
        RptFArr(0, 1) = "Statement(by project).rpt"

        RptFArr(1, 0) = "Project Statement - Full Detail"
        RptFArr(1, 1) = "Statement(by project) Complete.rpt"

        RptFArr(2, 0) = "Outstanding Invoices by Project"
        RptFArr(2, 1) = "Statement(by client).rpt"

        RptFArr(3, 0) = "Client Statement by Project - Full Detail"
        RptFArr(3, 1) = "Statement(by client) Complete.rpt"

        RptFArr(4, 0) = "Client Statement - Full Detail"
        RptFArr(4, 1) = "Statement(detail).rpt"

        RptArr = RptFArr
        ' GetUpperBound(0) is 4 here, so the loop adds five rows in array order.
        For RptIndex = 0 To RptArr.GetUpperBound(0)
            NewRowDT = TempDT.NewRow
            NewRowDT(0) = RptArr(RptIndex, 0)
            NewRowDT(1) = RptArr(RptIndex, 1)
            TempDT.Rows.Add(NewRowDT)
        Next
        cmbTemplates.DataSource = TempDT
        cmbTemplates.DisplayMember = "FriendlyName"
        cmbTemplates.ValueMember = "FileName"
    End Sub

    ''' <summary>
    ''' Column 1 (FileName) is hidden, so the dropdown shows only captions, and the dropdown is kept
    ''' as wide as the combo itself.
    ''' </summary>
    Private Sub cmbTemplates_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbTemplates.InitializeLayout
        gp_SetColorScheme(sender, True, True, False, False, 10, 0)

        With cmbTemplates.DisplayLayout.Bands(0)

            ' Set the Text Column of the DropDown
            .Columns(1).Hidden = True
            .Columns(0).Header.Caption = "Template"
        End With
        cmbTemplates.DropDownWidth = cmbTemplates.Width
        cmbTemplates.DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
    End Sub

    ''' <summary>
    ''' The template only matters when neither the client nor the project statement option is
    ''' checked, so the combo is enabled just for the custom option.
    ''' </summary>
    Private Sub optCustomStat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optCustomStat.CheckedChanged
        cmbTemplates.Enabled = optCustomStat.Checked
    End Sub

    ''' <summary>
    ''' Removes the stored list table for order "1", "2" or "3". Any other value, or a missing
    ''' table, does nothing, and any exception is ignored.
    ''' </summary>
    Private Sub fp_ResetDataTable(ByVal pComboOrder As String)
        Try
            Select Case pComboOrder
                Case "1"
                    If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem1") IsNot Nothing Then
                        ds_Filters.Tables.Remove("_SelectItem1")
                    End If
                Case "2"
                    If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem2") IsNot Nothing Then
                        ds_Filters.Tables.Remove("_SelectItem2")
                    End If
                Case "3"
                    If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem3") IsNot Nothing Then
                        ds_Filters.Tables.Remove("_SelectItem3")
                    End If
            End Select
        Catch
            'To handle error if the default value is not there in the Grid.
        End Try

    End Sub

    ''' <summary>
    ''' Routes toolbar buttons by key. Keys other than these four are ignored.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        Select Case e.Tool.Key

            Case "kHelp"
                Call cmdHelp_Click()

            Case "kPrint"
                Call btnPrint_Click()

            Case "kPreview"
                Call btnPreview_Click()

            Case "kClose"
                Call cmdCancel_Click()

        End Select

    End Sub
#End Region

#Region "Perform Print\Preview"

    ''' <summary>
    ''' "PV" requests a preview; btnPrint_Click sends "PR" after the print dialog.
    ''' </summary>
    Private Sub btnPreview_Click()
        Call PrvPrnReport("PV")
    End Sub

    Private Sub PrvPrnReport(ByVal PrvPrn As String)
        Dim zw_Criteria As DataSet 'stores selected criteria info in form of XML file and its associated XSD
        Dim selectionformula As String 'stores formula for record selection
        Dim ReportName As String 'stores report name
        Dim zw_formula As String 'stores formula for database records
        Dim RecordTotal As Short 'stores autosum option
        Dim hold_DateFrom As String
        Dim hold_DateTo As String
        Dim ParamNameStartWith As String
        Dim SortFields() As String
        Dim GroupFields() As String
        ' Concatenated with the list number and "}" this yields "{?PARAM1}", "{?PARAM2}" or
        ' "{?PARAM3}".
        ParamNameStartWith = "{?PARAM"

        ' Set the cursor to the Hourglass while the report is composed
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Passed unchanged to gp_PrintReportNET as the autosum option.
        RecordTotal = 0

        ' Filter for invoice dates
        If optAllDates.Checked = False Then
            ' A statement date gives only an upper bound: every invoice dated on or before it is
            ' included.
            If optStatDate.Checked = True Then
                If cmbStatDate.Value = Nothing Then
                    cmbStatDate.Value = Today
                End If
                ' Format with "yyyy,MM,dd" produces the comma-separated year, month and day
                ' arguments of the formula's Date() function.
                hold_DateFrom = "Date(" & Format(cmbStatDate.Value, "yyyy,MM,dd") & ") "
                selectionformula = "({TransactionTable.InvoiceDate} <=(" & hold_DateFrom & "))"
            Else
                ' Empty range editors are filled with today's date on the form before the formula
                ' is built.
                If dateFrom1.Value = Nothing Then
                    dateFrom1.Value = Today
                End If
                If dateTo1.Value = Nothing Then
                    dateTo1.Value = Today
                End If
                hold_DateFrom = "Date(" & Format(dateFrom1.Value, "yyyy,MM,dd") & ") "
                hold_DateTo = "Date(" & Format(dateTo1.Value, "yyyy,MM,dd") & ") "
                selectionformula = "({TransactionTable.InvoiceDate} >=(" & hold_DateFrom & ") AND {TransactionTable.InvoiceDate} <=(" & hold_DateTo & "))"
            End If
        End If

        ' The placeholder text means nothing is checked. The close-up handler replaces it with an
        ' item count once rows are checked, and only then is the IN clause added.
        If optClientFilter.Checked = True And txtDiscrete1.Text <> "Select Items" Then
            ' Each clause gets a leading " AND " only when the formula already has content, so the
            ' result never begins with AND. The same pattern repeats for every filter below.
            If selectionformula <> "" Then
                selectionformula = selectionformula & " AND ({TransactionTable.ClientID} IN " & ParamNameStartWith & "1})"
            Else
                selectionformula = selectionformula & "({TransactionTable.ClientID} IN " & ParamNameStartWith & "1})"
            End If
        End If

        If optProjectFilter.Checked = True And txtDiscrete2.Text <> "Select Items" Then
            If selectionformula <> "" Then
                selectionformula = selectionformula & " AND ({TransactionTable.ProjectID} IN " & ParamNameStartWith & "2})"
            Else
                selectionformula = selectionformula & "({TransactionTable.ProjectID} IN " & ParamNameStartWith & "2})"
            End If
        End If

        ' Filter for selected items only
        If optManagerFilter.Checked = True And txtDiscrete3.Text <> "Select Items" Then
            If selectionformula <> "" Then
                selectionformula = selectionformula & " AND ({Project.EmployeeID} IN " & ParamNameStartWith & "3})"
            Else
                selectionformula = selectionformula & "({Project.EmployeeID} IN " & ParamNameStartWith & "3})"
            End If
        End If


        ' Filter for Balance greater than.
        If chkBalanceCheck.Checked = True AndAlso CInt(Val(txtBalance.Text)) <> 0 Then
            If zw_formula <> "" Then
                zw_formula = zw_formula & " AND (sum({@InvBillAmtMinusRetainage},{TransactionTable.TransactionInvNum}) - sum({TransactionTable.TransactionPayAmtApplied},{TransactionTable.TransactionInvNum}) > " _
                                & CInt(Val(txtBalance.Text)) & ")"
            Else
                zw_formula = zw_formula & "(sum({@InvBillAmtMinusRetainage},{TransactionTable.TransactionInvNum}) - sum({TransactionTable.TransactionPayAmtApplied},{TransactionTable.TransactionInvNum}) > " _
                               & CInt(Val(txtBalance.Text)) & ")"
            End If
        End If

        ' Filter for Aging greater than.
        If chkAging.Checked = True Then
            If selectionformula <> "" Then
                selectionformula = selectionformula & " AND ({@Age} > " & CInt(Val(txtAging.Text)) & " )"
            Else
                selectionformula = selectionformula & "({@Age} > " & CInt(Val(txtAging.Text)) & " )"
            End If
        End If
        ' Filter for Client -Is Active
        If ChkInActiveClients.Checked = True Then
            If selectionformula <> "" Then
                selectionformula = selectionformula + " AND (ucase({Client.Status})='INACTIVE')"
            Else
                selectionformula = selectionformula + "(ucase({Client.Status})='INACTIVE')"
            End If
        End If

        If ChkActiveClients.Checked = True Then
            If selectionformula <> "" Then
                selectionformula = selectionformula + " AND (ucase({Client.Status})='ACTIVE')"
            Else
                selectionformula = selectionformula + "(ucase({Client.Status})='ACTIVE')"
            End If
        End If

        ' Filter for project  -Is active
        If ChkInActiveProjects.Checked = True Then
            If selectionformula <> "" Then
                selectionformula = selectionformula + " AND (ucase({Project.ProjectStatus})='INACTIVE')"
            Else
                selectionformula = selectionformula + "(ucase({Project.ProjectStatus})='INACTIVE')"
            End If
        End If

        If ChkActiveProjects.Checked = True Then
            If selectionformula <> "" Then
                selectionformula = selectionformula + " AND (ucase({Project.ProjectStatus})='ACTIVE')"
            Else
                selectionformula = selectionformula + "(ucase({Project.ProjectStatus})='ACTIVE')"
            End If
        End If
        'set default report
        If optClientStat.Checked = True Then
            ReportName = "Statement(by Client).rpt"
        ElseIf optProjectStat.Checked = True Then
            ReportName = "Statement(by Project).rpt"
        Else
            ' With no template chosen, the first row ("Statement(by project).rpt") is selected so
            ' Value is never empty.
            If cmbTemplates.Value Is Nothing Then
                cmbTemplates.SelectedRow = cmbTemplates.Rows(0)
            End If
            ReportName = CStr(cmbTemplates.Value)
        End If

        ' Works on a copy so the user's checks in ds_Filters survive for the next dropdown. Each
        ' stored list is replaced in the copy by a table holding only rows with Sel not zero. The
        ' view is taken before Remove and still reads the removed table, and Remove must come
        ' first because table names in a DataSet must be unique.
        If ds_Filters IsNot Nothing Then
            zw_Criteria = ds_Filters.Copy
            If ds_Filters.Tables("_SelectItem1") IsNot Nothing Then
                Dim dvFilteredView As DataView
                dvFilteredView = zw_Criteria.Tables("_SelectItem1").DefaultView
                dvFilteredView.RowFilter = "Sel <> 0"
                zw_Criteria.Tables.Remove("_SelectItem1")
                zw_Criteria.Tables.Add(dvFilteredView.ToTable("_SelectItem1"))
            End If

            If ds_Filters.Tables("_SelectItem2") IsNot Nothing Then
                Dim dvFilteredView As DataView
                dvFilteredView = zw_Criteria.Tables("_SelectItem2").DefaultView
                dvFilteredView.RowFilter = "Sel <> 0"
                zw_Criteria.Tables.Remove("_SelectItem2")
                zw_Criteria.Tables.Add(dvFilteredView.ToTable("_SelectItem2"))
            End If

            If ds_Filters.Tables("_SelectItem3") IsNot Nothing Then
                Dim dvFilteredView As DataView
                dvFilteredView = zw_Criteria.Tables("_SelectItem3").DefaultView
                dvFilteredView.RowFilter = "Sel <> 0"
                zw_Criteria.Tables.Remove("_SelectItem3")
                zw_Criteria.Tables.Add(dvFilteredView.ToTable("_SelectItem3"))
            End If
        End If

        Try
            ' Set the cursor to the Hourglass while the report is composed
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The toggle is upper-cased before the call. Any exception from building or showing
            ' the report is reported without closing the form, and Finally restores the cursor.
            gp_PrintReportNET(PrvPrn.ToUpper, ReportName, selectionformula, RecordTotal, SortFields, GroupFields, "", True, "", False, zw_Criteria, zw_formula)
        Catch ex As Exception
            Call gp_ExceptionHandler(ex, False, True)
        Finally
            'Turn off the hour glass
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The text box is editable only while its check is on, matching when PrvPrnReport reads it.
    ''' </summary>
    Private Sub chkBalanceCheck_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBalanceCheck.CheckedChanged
        txtBalance.Enabled = chkBalanceCheck.Checked
    End Sub

    ''' <summary>
    ''' Same rule for the aging box, which PrvPrnReport reads only while chkAging is checked.
    ''' </summary>
    Private Sub chkAging_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAging.CheckedChanged
        txtAging.Enabled = chkAging.Checked
    End Sub

    ''' <summary>
    ''' Checking one status box clears its partner. Unchecking leaves the partner alone, so both may
    ''' be clear, which means no status filter.
    ''' </summary>
    Private Sub ChkInActiveClients_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkInActiveClients.CheckedChanged
        If ChkInActiveClients.Checked = True Then
            ChkActiveClients.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Partner of ChkInActiveClients; together they allow at most one client-status clause.
    ''' </summary>
    Private Sub ChkActiveClients_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkActiveClients.CheckedChanged
        If ChkActiveClients.Checked = True Then
            ChkInActiveClients.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Partner of ChkInActiveProjects, using the same mutual clearing.
    ''' </summary>
    Private Sub ChkActiveProjects_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkActiveProjects.CheckedChanged
        If ChkActiveProjects.Checked = True Then
            ChkInActiveProjects.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing ChkActiveProjects here means PrvPrnReport never adds both project-status clauses.
    ''' </summary>
    Private Sub ChkInActiveProjects_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkInActiveProjects.CheckedChanged
        If ChkInActiveProjects.Checked = True Then
            ChkActiveProjects.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A hand edit selects the last item, "Custom". Its SelectedIndexChanged exits without touching
    ''' the dates, so the typed value stays.
    ''' </summary>
    Private Sub dateFrom1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateFrom1.TextChanged
        If fb_SettingShortcutDates Then Exit Sub
        cmbDateShortCuts.SelectedIndex = cmbDateShortCuts.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Same as the from-date handler, so editing either end of the range marks it Custom.
    ''' </summary>
    Private Sub dateTo1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateTo1.TextChanged
        If fb_SettingShortcutDates Then Exit Sub
        cmbDateShortCuts.SelectedIndex = cmbDateShortCuts.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Shows the main form's shared print dialog and prepares its printer before the report is sent
    ''' with "PR".
    ''' </summary>
    Private Sub btnPrint_Click()
        ' Set the cursor to the Hourglass while the report is composed
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Copied from MDI form
            Dim PrtDef As String
            With frmMain.DefInstance.PrtDialog
                .AllowPrintToFile = True
                .AllowSelection = True
                .AllowSomePages = True
                ' A fresh PrinterSettings resets earlier choices. The default printer's name is
                ' read from it before the dialog, so a later change of printer can be detected.
                .PrinterSettings = New System.Drawing.Printing.PrinterSettings
                ' Save Default Printer name
                ' This will determine if the user's copy count is easily handled
                ' (Default printer) or if we need to use the user selected printer
                ' for the print job
                PrtDef = .PrinterSettings.PrinterName
                .PrinterSettings.PrintRange = Printing.PrintRange.SomePages
                If .ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                    ' Cancel ends the method without printing. The Finally block still runs, so
                    ' the cursor is restored.
                    Exit Sub
                End If
            End With

            ' Lets pending window messages, such as repainting after the dialog closes, run before
            ' the report work starts.
            Application.DoEvents()
            ' Set as global if the user selected printer isn't the default
            ' (Has to be a global value since it will be used in page_paint
            ' but not set there.)
            If (frmMain.DefInstance.PrtDialog.PrinterSettings.Copies = 1 _
                        And (frmMain.DefInstance.PrtDialog.PrinterSettings.PrinterName = PrtDef)) Then
            Else
                ' Reached when the user asked for more than one copy or picked a printer other
                ' than the default. The main form's printer then takes over the dialog's settings,
                ' including the copy count.
                gb_UserPrinter = True
                With frmMain.DefInstance.BillQuickPrinter
                    .PrinterSettings = frmMain.DefInstance.PrtDialog.PrinterSettings
                    .PrinterSettings.Copies = frmMain.DefInstance.PrtDialog.PrinterSettings.Copies
                End With
            End If
        Catch ex As Exception
            Call gp_ExceptionHandler(ex, False, True)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try

        ' Called after the Try block, so the report still goes out when an exception in the dialog
        ' code was caught and reported; only Cancel stops it.
        Call PrvPrnReport("PR")
    End Sub

    Private Sub cmdCancel_Click()
        Me.Close()
    End Sub

    Private Sub cmdHelp_Click()
        On Error GoTo ERROR_Renamed
        ' Any error while opening help is passed to gp_ErrHandler instead of being raised.
        gp_ShowHelp(631, Me)

        Exit Sub

ERROR_Renamed:
        Call gp_ErrHandler(Err.Number, ErrorToString(Err.Number), "frmSimpleEL_cmdhelp_Click()", False, True)
    End Sub

    ''' <summary>
    ''' gp_DoNumKeyPress judges the key. When it leaves KeyAscii at 0, the character is marked
    ''' handled and never reaches the box. Any exception lets the key through unchanged.
    ''' </summary>
    Private Sub txtBalance_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBalance.KeyPress

        Try
            Dim Sender As TextBox = CType(eventSender, System.Windows.Forms.TextBox)
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Call gp_DoNumKeyPress(Sender, KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Same numeric-key filter for the aging box, so Val in PrvPrnReport mostly sees plain digits.
    ''' </summary>
    Private Sub txtAging_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAging.KeyPress
        Try
            Dim Sender As TextBox = CType(eventSender, System.Windows.Forms.TextBox)
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Call gp_DoNumKeyPress(Sender, KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Swaps the literal words "Client" and "Project" in captions for the terms held in element 0
    ''' of the custom-label arrays. Replace is case-sensitive, so captions without the exact word
    ''' are left as they are.
    ''' </summary>
    Private Sub fp_SetCustomLabels()
        optClientStat.Text = optClientStat.Text.Replace("Client", gs_Client_CusLabels(0))
        optClientALL.Text = optClientALL.Text.Replace("Client", gs_Client_CusLabels(0))
        ChkInActiveClients.Text = ChkInActiveClients.Text.Replace("Client", gs_Client_CusLabels(0))
        ChkActiveClients.Text = ChkActiveClients.Text.Replace("Client", gs_Client_CusLabels(0))
        optProjectStat.Text = optProjectStat.Text.Replace("Project", gs_Project_CusLabels(0))
        optProjectALL.Text = optProjectALL.Text.Replace("Project", gs_Project_CusLabels(0))
        ChkActiveProjects.Text = ChkActiveProjects.Text.Replace("Project", gs_Project_CusLabels(0))
        ChkInActiveProjects.Text = ChkInActiveProjects.Text.Replace("Project", gs_Project_CusLabels(0))
    End Sub

    ''' <summary>
    ''' Saves the window position and toolbar dock under the same setting names that Load and
    ''' subInitializeForm read, then ends the usage tracking started in Load. Any error is skipped.
    ''' </summary>
    Private Sub frmStatements_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.DoEvents()
        On Error Resume Next
        GetRegistrySettings.gf_SaveRegSetting("BQ100", Me.Name, "Top", Me.Top)
        GetRegistrySettings.gf_SaveRegSetting("BQ100", Me.Name, "Left", Me.Left)
        GetRegistrySettings.gf_SaveRegSetting("BQ100", Me.Name, "DockedPosition", Me.TB.Toolbars(0).DockedPosition)
        If Not objBQInstrumentGlobal Is Nothing Then objBQInstrumentGlobal.EndUsageTrack(Me.Name)
    End Sub

    ''' <summary>
    ''' The registry returns strings that are converted to integers implicitly. A value that fails
    ''' to convert raises an error that is skipped, leaving the designer position, and "0" is used
    ''' when nothing is saved.
    ''' </summary>
    Private Sub frmStatements_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Top = GetRegistrySettings.gf_GetRegSetting("BQ100", Me.Name, "Top", "0")
        Me.Left = GetRegistrySettings.gf_GetRegSetting("BQ100", Me.Name, "Left", "0")
        If Not objBQInstrumentGlobal Is Nothing Then objBQInstrumentGlobal.StartUsageTrack(Me.Name)
    End Sub
#End Region

#Region "Check Box, List Box, Combo Box Init & Data Binding"
    ''' <summary>
    ''' All Dates disables every date control, including the statement date picker.
    ''' </summary>
    Private Sub optAllDates_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optAllDates.CheckedChanged
        ' Determines if Custom controls are to be enabled or disabled
        cmbDateShortCuts.Enabled = Not optAllDates.Checked
        lblFROM.Enabled = Not optAllDates.Checked
        dateFrom1.Enabled = Not optAllDates.Checked
        lblTO.Enabled = Not optAllDates.Checked
        dateTo1.Enabled = Not optAllDates.Checked
        cmbStatDate.Enabled = Not optAllDates.Checked

    End Sub

    ''' <summary>
    ''' Shows Sel as the first, checkbox column and hides the helper columns that every dropdown
    ''' query adds. The loop locks every column, so Sel must be reopened after it, or no row could
    ''' be checked.
    ''' </summary>
    Private Sub Grid1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grid1.InitializeLayout
        gp_SetColorScheme(sender, True, False, False, True, 10, 0)
        With e.Layout.Bands(0)

            .Columns("Sel").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            .Columns("sel").Width = 10
            .Columns("sel").Header.VisiblePosition = 0

            ' Turn selection cells off for all columns except combo box
            Dim zi_Idx As Integer
            .Columns("ComboOrder").Hidden = True
            .Columns("CustomValues").Hidden = True
            .Columns("IsNumericValue").Hidden = True

            For zi_Idx = 0 To .Columns.Count - 1
                .Columns(zi_Idx).CellActivation = Activation.NoEdit
            Next zi_Idx

            .Columns("Sel").CellActivation = Activation.AllowEdit

        End With
    End Sub

    ''' <summary>
    ''' Shared by all three list editors and told apart by the late-bound sender.Name. It counts
    ''' checked rows and shows "N Items Selected". When none are checked, it restores the
    ''' placeholder and drops the table, so the next opening requeries and the report skips that
    ''' filter.
    ''' </summary>
    Private Sub txtDiscrete1_AfterEditorButtonCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtDiscrete1.AfterEditorButtonCloseUp, txtDiscrete2.AfterEditorButtonCloseUp, txtDiscrete3.AfterEditorButtonCloseUp
        Dim RowArr1() As DataRow
        Dim RowArr2() As DataRow
        Dim RowArr3() As DataRow

        Select Case sender.Name
            Case "txtDiscrete1"
                If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem1") IsNot Nothing Then
                    RowArr1 = ds_Filters.Tables("_SelectItem1").Select("Sel <> 0")
                    If RowArr1.Length > 0 Then
                        txtDiscrete1.Text = RowArr1.Length & " Items Selected"
                    Else
                        txtDiscrete1.Text = "Select Items"
                        ds_Filters.Tables.Remove("_SelectItem1")
                    End If
                End If

            Case "txtDiscrete2"
                If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem2") IsNot Nothing Then
                    RowArr2 = ds_Filters.Tables("_SelectItem2").Select("Sel <> 0")
                    If RowArr2.Length > 0 Then
                        txtDiscrete2.Text = RowArr2.Length & " Items Selected"
                    Else
                        txtDiscrete2.Text = "Select Items"
                        ds_Filters.Tables.Remove("_SelectItem2")
                    End If
                End If

            Case "txtDiscrete3"
                If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem3") IsNot Nothing Then
                    RowArr3 = ds_Filters.Tables("_SelectItem3").Select("Sel <> 0")
                    If RowArr3.Length > 0 Then
                        txtDiscrete3.Text = RowArr3.Length & " Items Selected"
                    Else
                        txtDiscrete3.Text = "Select Items"
                        ds_Filters.Tables.Remove("_SelectItem3")
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Places Grid1 under the editor with the right edges aligned. An editor at Left 300 and Width
    ''' 150 with a 400-wide grid gives Left 300 - (400 - 150) = 50, so both right edges sit at 450.
    ''' A stored list is rebound as it is, keeping its checks; otherwise the matching query runs.
    ''' </summary>
    Private Sub txtDiscrete1_BeforeEditorButtonDropDown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.BeforeEditorButtonDropDownEventArgs) Handles txtDiscrete1.BeforeEditorButtonDropDown, txtDiscrete2.BeforeEditorButtonDropDown, txtDiscrete3.BeforeEditorButtonDropDown
        Grid1.Top = sender.Top + sender.Height
        Grid1.Left = sender.Left - (Grid1.Width - sender.Width)
        Dim lsql As String
        Dim MyDataTable As DataTable
        Dim DtName As String
        Dim ComboOrder As String
        Try
            Select Case sender.Name
                Case "txtDiscrete1"
                    ' ComboOrder is a String, so the number is converted implicitly. It is written
                    ' into the SQL as a constant column for the grid.
                    ComboOrder = 1
                    ' NOTE :: Value in the quotes is the default column name to be displayed.
                    lsql = "SELECT ClientID, ClientCompany"
                    ' The constant columns Sel, ComboOrder, CustomValues and IsNumericValue must
                    ' be present, because Grid1_InitializeLayout looks them up by name.
                    lsql = lsql & ",0 As Sel, " & ComboOrder & " as ComboOrder, 0 as CustomValues, 0 as IsNumericValue "
                    lsql = lsql & "FROM Client ORDER BY ClientID;"
                    DtName = "_SelectItem1"
                    If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem1") IsNot Nothing Then
                        Grid1.DataSource = ds_Filters.Tables("_SelectItem1")
                        Exit Sub
                    End If
                Case "txtDiscrete2"
                    ComboOrder = 2
                    ' NOTE :: Value in the quotes is the default column name to be displayed.
                    If fb_SkipEmployeeControl = False And gb_SecurityOn = True And gs_UserID.ToUpper <> "SUPERVISOR" Then
                        lsql = "SELECT ProjectID, ProjectName "
                        lsql = lsql & ",0 As Sel, " & ComboOrder & " as ComboOrder, 0 as CustomValues, 0 as IsNumericValue "
                        lsql = lsql & "FROM Project INNER JOIN EmployeeControl ON Project.ProjectID = EmployeeControl.ControlID "
                        ' Single quotes in the user ID are doubled, so the value stays inside its
                        ' SQL string literal.
                        lsql = lsql & " WHERE (EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=1) "
                    Else
                        lsql = "SELECT ProjectID, ProjectName"
                        lsql = lsql & ",0 As Sel, " & ComboOrder & " as ComboOrder, 0 as CustomValues, 0 as IsNumericValue "
                        lsql = lsql & "FROM Project ORDER BY ProjectID;"
                    End If
                    DtName = "_SelectItem2"
                    If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem2") IsNot Nothing Then
                        Grid1.DataSource = ds_Filters.Tables("_SelectItem2")
                        Exit Sub
                    End If
                Case "txtDiscrete3"
                    ComboOrder = 3
                    ' NOTE :: Value in the quotes is the default column name to be displayed.
                    lsql = "SELECT EmployeeID, EmpLName"
                    lsql = lsql & ",0 As Sel, " & ComboOrder & " as ComboOrder, 0 as CustomValues, 0 as IsNumericValue "
                    lsql = lsql & "FROM Employee ORDER BY EmployeeID;"
                    DtName = "_SelectItem3"
                    If ds_Filters IsNot Nothing AndAlso ds_Filters.Tables("_SelectItem3") IsNot Nothing Then
                        Grid1.DataSource = ds_Filters.Tables("_SelectItem3")
                        Exit Sub
                    End If
            End Select

            ' The table is named before it is added so that lookups by name find it. On any error
            ' the error is reported and the dropdown does not open.
            MyDataTable = gf_GetDataTable(lsql, cnGlobal)
            MyDataTable.TableName = DtName
            ' Recreates the data set when it is missing, so the Add below always has a target.
            If ds_Filters Is Nothing Then
                ds_Filters = New DataSet
            End If
            ds_Filters.Tables.Add(MyDataTable)
            ' Binds through the data set by name, so the grid edits the same table that
            ' PrvPrnReport and the close-up handler later read.
            Grid1.DataSource = ds_Filters.Tables(DtName)

        Catch ex As Exception
            e.Cancel = True
            Call gp_ExceptionHandler(ex, False, True)
        End Try
    End Sub
#End Region

End Class
