Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Partial Public Class frmRptView

    ''' <summary>
    ''' Name of the report object last clicked. ClickPage sets it, while ViewChanged and LostFocus
    ''' reset it to Nothing, so the modify font and modify item tools receive Nothing after the view
    ''' changes or the form loses focus.
    ''' </summary>
    Private g_ReportObject As String
    ''' <summary>
    ''' Nothing while the main report, or a drill-down opened directly from it, is on screen;
    ''' otherwise the name of the shown subreport. ClickPage uses it to tell main-report clicks from
    ''' subreport clicks.
    ''' </summary>
    Private g_SRName As String
    Private g_IsSubReport As Boolean
    Private g_PageNum As Integer
    ''' <summary>
    ''' Set to True by fp_SendReportMail after the document is passed to the email form; FormClosed
    ''' then leaves the document open instead of disposing it.
    ''' </summary>
    Private g_IsInMail As Boolean
    ''' <summary>
    ''' True after a successful sort or a confirmed font change; FormClosing only offers to save
    ''' when this is True.
    ''' </summary>
    Private g_ReportModified As Boolean
    ''' <summary>
    ''' Public so the code that opens this form can set it; fp_RemoveFilters writes it back as the
    ''' record selection formula just before a save, replacing whatever formula the viewer run
    ''' applied.
    ''' </summary>
    Public g_oSelFormula As String

    ''' <summary>
    ''' Scroll offsets of the viewer's page tab, captured by fp_GetScroll on main-report clicks and
    ''' written back by fp_SetScroll.
    ''' </summary>
    Dim _VerScrollPoint As Integer
    Dim _HorScrollPoint As Integer
    ''' <summary>
    ''' True when the last click landed while a subreport was shown (g_SRName not Nothing), False
    ''' for main-report clicks.
    ''' </summary>
    Private _InSR As Boolean

    ''' <summary>
    ''' Example: the value O'Neil becomes O''Neil, which reads back as O'Neil once placed between
    ''' single quotes in SQL.
    ''' </summary>
    Private Function fp_SqlText(ByVal pValue As String) As String
        ' Doubles the quotes of a value placed inside a SQL string literal
        Return Replace(pValue, "'", "''")
    End Function

    ''' <summary>
    ''' The "[" is replaced first so the brackets added around "_" and "%" are not escaped again.
    ''' Example: 50%_off[1] becomes 50[%][_]off[[]1], and any quotes are then doubled.
    ''' </summary>
    Private Function fp_SqlLikeText(ByVal pValue As String) As String
        ' Brackets LIKE wildcards so they match literally, then doubles the quotes
        Return fp_SqlText(pValue.Replace("[", "[[]").Replace("_", "[_]").Replace("%", "[%]"))
    End Function

    ''' <summary>
    ''' Runs a query on cnGlobal and joins every non-null first-column value with commas, for
    ''' example rows P1, NULL, P2 give "P1,P2". It has no declared return type, so it returns Object
    ''' and each caller converts at assignment (to String or Date). With no rows, or only nulls, it
    ''' returns Nothing. On an exception it closes the reader, reports through gp_ExceptionHandler
    ''' and returns Nothing.
    ''' </summary>
    Private Function Get_Record(ByVal cmdtext As String)

        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim retstr As String

        Try

            cmd = New OleDbCommand
            gp_cnGlobal(True)

            With cmd
                .Connection = cnGlobal
                .CommandType = CommandType.Text
                ' CommandTimeout is in seconds; the value comes from a registry setting, with 90
                ' as the default when the setting is absent.
                .CommandTimeout = gf_GetRegSetting("BQ100", "GENERAL", "CommandTimeOut", "90")
                .CommandText = cmdtext
            End With

            rdr = cmd.ExecuteReader()

            Do While rdr.Read

                If Not IsDBNull(rdr.Item(0)) Then
                    ' retstr starts as Nothing, and in VB Nothing = "" is True, so the first value
                    ' is stored without a leading comma.
                    If retstr = "" Then
                        retstr = CStr(rdr.Item(0))
                    Else
                        retstr = retstr & "," & rdr.Item(0)
                    End If
                End If

            Loop

            rdr.Close()
            rdr = Nothing

            cmd.Dispose()
            cmd = Nothing

            Get_Record = retstr

        Catch ex As Exception
            If rdr IsNot Nothing AndAlso Not rdr.IsClosed Then
                rdr.Close()
            End If
            gp_ExceptionHandler(ex, False, True)
            Exit Function
        End Try


    End Function

    ''' <summary>
    ''' Brings up the expense log form showing only the entries billed on invoice invno. It sets the
    ''' view to the project label, a custom date range and the project, clears every other filter
    ''' box, refreshes, and then adds a grid filter on InvoiceNumber. The form is shown only if rows
    ''' pass that filter; otherwise it is closed and disposed and the user is told. Either date
    ''' returning 0 from ToOADate ends the call at once, which covers a Date left at its default
    ''' value.
    ''' </summary>
    Public Sub ShowExpenseLog(ByVal Proj As String, ByVal Datefrom As Date, ByVal dateto As Date, ByVal invno As String)
        If Datefrom.ToOADate = 0 OrElse dateto.ToOADate = 0 Then
            Exit Sub
        End If
        ' Setup runs only on first load: an already open form keeps its MDI parent and its
        ' auto-refresh state. A new one has auto-refresh turned off before the controls below are
        ' changed.
        If Not frmMain.DefInstance.IsLoaded("frmExpLog", False) Then
            With frmExpLog.DefInstance
                .MdiParent = frmMain.DefInstance
                CType(.TB.Tools("kAutoRefresh"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
            End With
        End If


        ' Lets pending window messages, including the new form's creation, be handled before its
        ' controls are set.
        Application.DoEvents()
        With frmExpLog.DefInstance


            .cmbViewBy.Text = gs_Project_CusLabels(0)
            .cmbTimeFrame1.Text = "Custom"

            .dateFrom.Text = FormatDateTime(Datefrom, DateFormat.ShortDate)
            .dateTo.Text = FormatDateTime(dateto, DateFormat.ShortDate)
            .dateTo.Visible = True

            .cmbProj.Value = Proj
            .cmbProj.Text = Proj

            ' Any exception in this block is swallowed, so a failure part way leaves the form in
            ' whatever state it reached, with no message shown.
            Try
                .chkExpense.CheckState = CheckState.Unchecked
                .chkPS.CheckState = CheckState.Unchecked
                .chkEmp.CheckState = CheckState.Unchecked
                .chkEG.CheckState = CheckState.Unchecked
                .chkProj.CheckState = CheckState.Unchecked
                .chkPG.CheckState = CheckState.Unchecked
                .chkEmpMgr.CheckState = CheckState.Unchecked
                .chkSubmitStatus.CheckState = CheckState.Unchecked

                .chkEmpMgr.CheckState = CheckState.Unchecked
                .chkBillable.CheckState = CheckState.Unchecked
                .chkBillableNo.CheckState = CheckState.Unchecked
                .chkBilled.CheckState = CheckState.Unchecked
                .chkBilledNo.CheckState = CheckState.Unchecked
                .chkApproved.CheckState = CheckState.Unchecked
                .chkApprovedNo.CheckState = CheckState.Unchecked
                .chkSubmitStatus.CheckState = CheckState.Unchecked
                .optSubmittedB.Checked = False
                .optSubmittedN.Checked = False
                .chkPT.CheckState = CheckState.Unchecked
                ' The InvoiceNumber column is shown so the filter below has a visible column to
                ' act on.
                .gridEl.DisplayLayout.Bands(0).Columns("InvoiceNumber").Hidden = False
                ' The refresh runs before the filter is added. The filter then narrows the freshly
                ' loaded rows, and FilteredInRowCount counts what is left.
                .cmdRefresh_Click()

                .gridEl.Rows.ColumnFilters("InvoiceNumber").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, CType(invno, Object))

                ' Zero matching rows means no expense entries for this invoice in the range. The
                ' form is then torn down rather than left open and empty.
                If .gridEl.Rows.FilteredInRowCount > 0 Then
                    .Show()
                    .BringToFront()
                Else
                    .Close()
                    .Dispose()
                    MsgBox("No Expense records are available for the selected Invoice.", MsgBoxStyle.Information, My.Resources.ApplicationName)
                End If

            Catch ex As Exception

            End Try

        End With
    End Sub
    ''' <summary>
    ''' Time-entry counterpart of ShowExpenseLog, with the same order of steps. It sets the view, a
    ''' custom range from Datefrom to dateto and the project, clears the filter boxes, refreshes,
    ''' then filters gridTE on InvNo. The form is shown only when filtered rows remain. Default (OA
    ''' date 0) dates end the call before any form is touched.
    ''' </summary>
    Public Sub ShowTimeCard(ByVal Proj As String, ByVal Datefrom As Date, ByVal dateto As Date, ByVal invno As String)

        If Datefrom.ToOADate = 0 OrElse dateto.ToOADate = 0 Then
            Exit Sub
        End If
        If Not frmMain.DefInstance.IsLoaded("frmTimeCard", False) Then
            With frmTimeCard.DefInstance
                .MdiParent = frmMain.DefInstance
                CType(.TB.Tools("kAutoRefresh"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False
            End With
        End If


        Application.DoEvents()
        With frmTimeCard.DefInstance


            ' The view-by choice uses the first custom project label, the same label
            ' ShowExpenseLog uses.
            .cmbViewBy.Text = gs_Project_CusLabels(0)
            .cmbTimeFrame.Text = "Custom"

            .dateFrom.Text = FormatDateTime(Datefrom, DateFormat.ShortDate)
            .dateTo.Text = FormatDateTime(dateto, DateFormat.ShortDate)
            .dateTo.Visible = True

            .cmbProj.Value = Proj
            .cmbProj.Text = Proj
            Try
                .chkActivity.CheckState = CheckState.Unchecked
                .chkAG.CheckState = CheckState.Unchecked
                .chkEmp.CheckState = CheckState.Unchecked
                .chkEG.CheckState = CheckState.Unchecked
                .chkProj.CheckState = CheckState.Unchecked
                .chkPG.CheckState = CheckState.Unchecked

                .chkEmpMgr.CheckState = CheckState.Unchecked
                .chkBillable.CheckState = CheckState.Unchecked
                .chkBillableNo.CheckState = CheckState.Unchecked
                .chkBilled.CheckState = CheckState.Unchecked
                .chkBilledNo.CheckState = CheckState.Unchecked
                .chkApproved.CheckState = CheckState.Unchecked
                .chkApprovedNo.CheckState = CheckState.Unchecked
                .chkSubmitStatus.CheckState = CheckState.Unchecked
                .optSubmittedB.Checked = False
                .optSubmittedN.Checked = False
                .chkPT.CheckState = CheckState.Unchecked
                .gridTE.DisplayLayout.Bands(0).Columns("InvNo").Hidden = False
                .cmdRefresh_Click()

                ' Equals filter on the invoice number passed in as an object. Rows whose InvNo
                ' differs are filtered out, and FilteredInRowCount below counts the rest.
                .gridTE.Rows.ColumnFilters("InvNo").FilterConditions.Add(Infragistics.Win.UltraWinGrid.FilterComparisionOperator.Equals, CType(invno, Object))

                If .gridTE.Rows.FilteredInRowCount > 0 Then
                    .Show()
                    .BringToFront()
                Else
                    .Close()
                    .Dispose()
                    MsgBox("No time records are available for the selected Invoice.", MsgBoxStyle.Information, My.Resources.ApplicationName)
                End If

            Catch ex As Exception

            End Try
        End With
    End Sub


    ''' <summary>
    ''' Works out whether the viewer now shows the main report or a subreport and stores the
    ''' subreport name in g_SRName. A drill-down whose parent is the main report still counts as the
    ''' main report (Nothing). Any other drill-down, or a subreport document, records its own Name.
    ''' The clicked object is forgotten on every view change so edits don't target an object from
    ''' another view. If sender is not a PageView the cast throws, and the empty catch leaves both
    ''' fields unchanged.
    ''' </summary>
    Private Sub CrystalReportViewer1_ViewChanged(sender As Object, e As System.EventArgs) Handles CrystalReportViewer1.ViewChanged

        Try

            Dim MRD As CrystalDecisions.Windows.Forms.ReportDocumentBase

            MRD = CType(sender, PageView).GetActiveDocument()

            If MRD Is Nothing Then
                Exit Sub
            End If
            g_ReportObject = Nothing

            If MRD.IsMainReportDocument Then
                g_SRName = Nothing
            Else
                If MRD.IsDrilldownDocument Then
                    If CType(MRD.Parent, ReportDocumentBase).IsMainReportDocument Then
                        g_SRName = Nothing
                    Else
                        g_SRName = MRD.Name
                    End If
                Else
                    g_SRName = MRD.Name
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Records the clicked object for later font and item edits. When the main report is shown, it
    ''' also moves the pointer image to the cursor and saves the scroll position; _InSR notes
    ''' whether the click was in a subreport. Drill-down is switched off for windows whose title
    ''' contains ".rpc" and on for the rest, and this is set again on every click.
    ''' </summary>
    Private Sub CrystalReportViewer1_ClickPage(sender As Object, e As PageMouseEventArgs) Handles CrystalReportViewer1.ClickPage
        Try


            If Me.Text.Contains(".rpc") Then
                CrystalReportViewer1.EnableDrillDown = False
            Else
                CrystalReportViewer1.EnableDrillDown = True
            End If
            Dim o As CrystalDecisions.Windows.Forms.ObjectInfo
            o = e.ObjectInfo

            ' If e.ObjectInfo is Nothing this throws, the catch ends the handler, and the previous
            ' g_ReportObject stays.
            g_ReportObject = o.Name

            If g_SRName Is Nothing Then
                Init_Pointer()
                fp_GetScroll()
                _InSR = False
            Else
                _InSR = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hides the pointer image and places it so its top-left sits 7 pixels left of and 32 pixels
    ''' above the cursor. For example, a cursor at screen (500,400) gives screen (493,368), then
    ''' converted to form client coordinates. fp_ShowPointer makes it visible later.
    ''' </summary>
    Private Sub Init_Pointer()
        Try
            Me.PBPointer.Visible = False
            Me.PBPointer.Location = PointToClient(New Point(Cursor.Position.X - 7, Cursor.Position.Y - 24 - 8))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the vertical and horizontal scroll values from the first tab page of the TabControl
    ''' found as the viewer's first child's first child. If the viewer's controls are laid out
    ''' differently, the cast or index throws and the stored offsets keep their previous values.
    ''' </summary>
    Private Sub fp_GetScroll()
        Try
            Dim oTabCtrl As TabControl
            Dim oPageTab As TabPage
            Dim iVerScroll As Integer
            Dim iHorScroll As Integer
            oTabCtrl = CType(Me.CrystalReportViewer1.Controls(0).Controls(0), TabControl)
            oPageTab = oTabCtrl.TabPages(0)
            iVerScroll = oPageTab.VerticalScroll.Value
            iHorScroll = oPageTab.HorizontalScroll.Value
            _VerScrollPoint = iVerScroll
            _HorScrollPoint = iHorScroll

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Handles double-clicks on groups keyed by an invoice number (GroupNamePath containing
    ''' TRANSACTIONINVNUM and a bracketed value). In an invoice window (".rpc" in the title) it
    ''' opens the matching expense log or time card, or prints the account summary, depending on the
    ''' clicked object. In a report window it opens that invoice's template. Values are cut out of
    ''' GroupNamePath by taking the text between a "[" and the next "]". Every failure is swallowed
    ''' by the outer catch.
    ''' </summary>
    Private Sub CrystalReportViewer1_DoubleClickPage(sender As Object, e As PageMouseEventArgs) Handles CrystalReportViewer1.DoubleClickPage
        Try

            Dim o As CrystalDecisions.Windows.Forms.ObjectInfo
            Dim ProjId As String
            Dim InvNumb As String
            Dim startDate As Date
            Dim endDate As Date
            o = e.ObjectInfo

            ' Both checks use string <> Nothing, which also treats an empty string as Nothing. If
            ' DataContext is set but GroupNamePath is Nothing, IndexOf throws and the outer catch
            ' ends the handler.
            If o.DataContext <> Nothing Or o.GroupNamePath <> Nothing Then
                If o.GroupNamePath.IndexOf("[") = -1 Then Exit Sub
            Else
                Exit Sub
            End If

            If Not o.GroupNamePath.ToUpper.Contains("TRANSACTIONINVNUM") Then Exit Sub

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim SampleType As String

            If Me.Text.Contains(".rpc") Then
                SampleType = "Invoice"
            Else
                SampleType = "Report"
            End If

            If SampleType = "Invoice" Then

                Me.CrystalReportViewer1.EnableDrillDown = False
                ' The invoice number is the first bracketed value in the path. For example,
                ' TransactionTable.TransactionInvNum[INV-7] - TransactionTable.ProjectID[P-01]
                ' gives INV-7: the text after the first "[" is cut at its first "]".
                InvNumb = o.GroupNamePath.Substring(o.GroupNamePath.IndexOf("[") + 1)
                InvNumb = InvNumb.Remove(InvNumb.IndexOf("]"), InvNumb.Length - InvNumb.IndexOf("]"))
                If o.Text = Nothing Then
                    Exit Sub
                End If

                ' The type code 102 together with EXPENSE in the object's text selects the expense
                ' path. The project is taken from the path when present, otherwise from the
                ' invoice's transactions.
                If o.ObjectType = 102 And o.Text.ToUpper.IndexOf("EXPENSE") > -1 Then
                    ' The check needs PROJECTID past index 1. With the example path, the substring
                    ' from PROJECTID is ProjectID[P-01], and the bracketed part gives P-01.
                    If o.GroupNamePath.ToUpper.IndexOf("PROJECTID") > 1 Then
                        ProjId = o.GroupNamePath.Substring(o.GroupNamePath.ToUpper.IndexOf("PROJECTID"), o.GroupNamePath.Length - o.GroupNamePath.ToUpper.IndexOf("PROJECTID"))
                        ProjId = ProjId.Substring(ProjId.IndexOf("[") + 1, ProjId.IndexOf("]") - ProjId.IndexOf("[") - 1)
                        ' The earliest and latest expense dates among this invoice's transactions
                        ' for this project become the custom range for ShowExpenseLog.
                        startDate = Get_Record("SELECT  min(ExpenseLog.ELdate)FROM ExpenseLog INNER JOIN TransactionTable ON ExpenseLog.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'and TransactionTable.ProjectID='" & fp_SqlText(ProjId) & "' ")
                        endDate = Get_Record("SELECT  max(ExpenseLog.ELdate)FROM ExpenseLog INNER JOIN TransactionTable ON ExpenseLog.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'and TransactionTable.ProjectID='" & fp_SqlText(ProjId) & "'")
                    Else
                        ' Without a project in the path, max(ProjectID) picks a single project
                        ' even when the invoice covers several, and the date range spans all of
                        ' the invoice's expense rows.
                        ProjId = Get_Record("SELECT  max(TransactionTable.ProjectID)    FROM TransactionTable WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")
                        startDate = Get_Record("SELECT  min(ExpenseLog.ELdate)FROM ExpenseLog INNER JOIN TransactionTable ON ExpenseLog.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")
                        endDate = Get_Record("SELECT  max(ExpenseLog.ELdate)FROM ExpenseLog INNER JOIN TransactionTable ON ExpenseLog.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")
                    End If
                    ' With no matching rows, Get_Record returns Nothing, startDate stays at the
                    ' default Date, and its short-date text matches this US-style string, so the
                    ' user is told and nothing opens.
                    If FormatDateTime(startDate, DateFormat.ShortDate) = "1/1/0001" Then
                        MsgBox("No Expense records are available for the selected Invoice.", MsgBoxStyle.Information, My.Resources.ApplicationName)
                        Exit Sub
                    End If
                    ShowExpenseLog(ProjId, startDate, endDate, InvNumb)
                ElseIf o.ObjectType = 102 And o.Text.ToUpper.IndexOf("SUMMARY") > -1 Then
                    Dim oParamFields(0) As String
                    Dim oParamVals(0) As String
                    Dim strSelFormula As String
                    Dim strPrinterName As String
                    Dim strReportName As String
                    Dim strExportfile As String
                    Dim strPaperSource As String
                    Dim iReportDest As Short
                    Dim bSelFormulaOverride As Boolean

                    ' DISTINCT can return several projects, which Get_Record joins with commas.
                    ' For example, P1 and P2 give "P1,P2", and SPLIT in the formula below turns
                    ' that back into a list for IN.
                    ProjId = Get_Record("SELECT DISTINCT TransactionTable.ProjectID FROM TransactionTable WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")
                    endDate = Get_Record("SELECT  max(TransactionTable.Invoicedate)    FROM TransactionTable WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")

                    ' The date is written as Date(yyyy,MM,dd) so the selection formula gets a date
                    ' literal built from endDate's parts.
                    strSelFormula = "{TransactionTable.ProjectID} IN SPLIT('" & Replace(ProjId, "'", "''") & "',',') AND {TransactionTable.InvoiceDate} <= Date(" & Format(endDate, "yyyy,MM,dd") & ")"
                    strPrinterName = "PV"
                    strReportName = gs_ReportDir & "Project\Account Transaction.rpt"
                    iReportDest = 0
                    strExportfile = ""
                    bSelFormulaOverride = True
                    strPaperSource = ""

                    ' The report file, selection formula and the fixed values set above are passed
                    ' as they are to gp_PrintReportNET; the empty arrays carry no parameters.
                    gp_PrintReportNET(strPrinterName, strReportName, strSelFormula, iReportDest, oParamFields, oParamVals, strExportfile, bSelFormulaOverride, "", False, Nothing, strPaperSource)

                ElseIf o.GroupNamePath.ToUpper.IndexOf("LABEL_EXP[1.00]") = -1 Then

                    If o.GroupNamePath.ToUpper.IndexOf("PROJECTID") > 1 Then
                        ProjId = o.GroupNamePath.Substring(o.GroupNamePath.ToUpper.IndexOf("PROJECTID"), o.GroupNamePath.Length - o.GroupNamePath.ToUpper.IndexOf("PROJECTID"))
                        ProjId = ProjId.Substring(ProjId.IndexOf("[") + 1, ProjId.IndexOf("]") - ProjId.IndexOf("[") - 1)
                        ' Same range logic as the expense branch, but over TimeEntry dates, for
                        ' ShowTimeCard.
                        startDate = Get_Record("SELECT  min(TimeEntry.TEDATE)FROM TimeEntry INNER JOIN TransactionTable ON TimeEntry.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'and TransactionTable.ProjectID='" & fp_SqlText(ProjId) & "'")
                        endDate = Get_Record("SELECT  max(TimeEntry.TEDATE)FROM TimeEntry INNER JOIN TransactionTable ON TimeEntry.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'and TransactionTable.ProjectID='" & fp_SqlText(ProjId) & "'")
                    Else
                        ProjId = Get_Record("SELECT  max(TransactionTable.ProjectID)    FROM TransactionTable WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")
                        startDate = Get_Record("SELECT  min(TimeEntry.TEDATE)FROM TimeEntry INNER JOIN TransactionTable ON TimeEntry.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")
                        endDate = Get_Record("SELECT  max(TimeEntry.TEDATE)FROM TimeEntry INNER JOIN TransactionTable ON TimeEntry.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")
                    End If
                    ' Same no-rows check as above, so an invoice with no time entries shows a
                    ' message instead of an empty form.
                    If FormatDateTime(startDate, DateFormat.ShortDate) = "1/1/0001" Then
                        MsgBox("No time records are available for the selected Invoice.", MsgBoxStyle.Information, My.Resources.ApplicationName)
                        Exit Sub
                    End If
                    ShowTimeCard(ProjId, startDate, endDate, InvNumb)
                Else
                    ' Expense log for the invoice, with the project from max(ProjectID) and the
                    ' range from all of the invoice's expense dates.
                    ProjId = Get_Record("SELECT  max(TransactionTable.ProjectID)    FROM TransactionTable WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")

                    startDate = Get_Record("SELECT  min(ExpenseLog.ELdate)FROM ExpenseLog INNER JOIN TransactionTable ON ExpenseLog.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")

                    endDate = Get_Record("SELECT  max(ExpenseLog.ELdate)FROM ExpenseLog INNER JOIN TransactionTable ON ExpenseLog.TransactionID=TransactionTable.TransactionID WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(InvNumb) & "'")

                    If FormatDateTime(startDate, DateFormat.ShortDate) = "1/1/0001" Then
                        MsgBox("No Expense records are available for the selected Invoice.", MsgBoxStyle.Information, My.Resources.ApplicationName)
                        Exit Sub
                    End If
                    ShowExpenseLog(ProjId, startDate, endDate, InvNumb)

                End If

            Else   ' case of report
                If Not o.GroupNamePath.ToUpper.Contains("TRANSACTIONINVNUM") Then Exit Sub
                Dim pValues As String

                ' From the TRANSACTIONINVNUM position onward, the first bracketed value is the
                ' invoice number; a group value of "0" is skipped.
                pValues = o.GroupNamePath.Substring(o.GroupNamePath.ToUpper.IndexOf("TRANSACTIONINVNUM"), o.GroupNamePath.Length - o.GroupNamePath.ToUpper.IndexOf("TRANSACTIONINVNUM"))
                pValues = pValues.Substring(pValues.IndexOf("[") + 1, pValues.IndexOf("]") - pValues.IndexOf("[") - 1)
                If pValues = "0" Then Exit Sub

                Dim strSelFormula As String
                Dim ParamFields() As String
                Dim ParamValues() As String
                Dim ExportFile As String
                Dim ReportName As String
                Dim strReportDest As Short
                Dim IsSelFormulaOverride As Boolean
                Dim PrinterName As String
                Dim PrintCopies As String

                Dim InvTempNumb As String

                Dim ReportProjID As String
                ' The project comes from the path when it names one, otherwise from max(ProjectID)
                ' of the invoice's transactions. gf_GetInvoiceTemplate uses it with the invoice
                ' number to choose the template file.
                If o.GroupNamePath.ToUpper.Contains("PROJECTID") Then
                    ReportProjID = o.GroupNamePath.Substring(o.GroupNamePath.ToUpper.IndexOf("PROJECTID"), o.GroupNamePath.Length - o.GroupNamePath.ToUpper.IndexOf("PROJECTID"))
                    ReportProjID = ReportProjID.Substring(ReportProjID.IndexOf("[") + 1, ReportProjID.IndexOf("]") - ReportProjID.IndexOf("[") - 1)
                Else
                    ReportProjID = Get_Record("SELECT  max(TransactionTable.ProjectID) FROM TransactionTable WHERE TransactionTable.TransactionInvNum  ='" & fp_SqlText(pValues) & "'")
                End If
                InvTempNumb = gf_GetInvoiceTemplate(ReportProjID, pValues)
                ReDim ParamFields(0)
                ReDim ParamValues(0)

                ' Selects this invoice's transaction rows whose PayID is null.
                strSelFormula = "{TransactionTable.TransactionInvNum}= '" & pValues & "' and IsNull({TransactionTable.PayID})"
                CrystalReportViewer1.EnableDrillDown = False
                PrinterName = "PV"
                ' The template name from gf_GetInvoiceTemplate is appended directly to
                ' gs_InvoiceDir to form the report path.
                ReportName = gs_InvoiceDir & InvTempNumb
                ExportFile = ""
                strReportDest = 0
                IsSelFormulaOverride = False
                PrintCopies = ""

                gp_PrintReportNET(PrinterName, ReportName, strSelFormula, strReportDest, ParamFields, ParamValues, ExportFile, IsSelFormulaOverride, "", False, Nothing, PrintCopies)

            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' FormClosing runs before this, so any save has already used the document. Here the document
    ''' is disposed and closed unless it went to the email form, and usage tracking started in Load
    ''' is ended.
    ''' </summary>
    Private Sub frmRptView_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim objRptDoc As ReportDocument
        objRptDoc = CrystalReportViewer1.ReportSource

        If Not g_IsInMail Then
            objRptDoc.Dispose()
            objRptDoc.Close()
        End If


        If Not objBQInstrumentGlobal Is Nothing Then
            objBQInstrumentGlobal.EndUsageTrack(Me.Name)
        End If

    End Sub

    ''' <summary>
    ''' Sets the direction of one entry in the report's SortFields, where pSortIndex is zero-based.
    ''' Only the exact text "ASC" sorts ascending; any other value sorts descending. The button for
    ''' the direction now in force is disabled, the report is refreshed, and the change is flagged
    ''' for the save prompt.
    ''' </summary>
    Private Sub fp_SortReport(ByVal pSortIndex As Integer, ByVal pSrtDirection As String)
        ' This function sort the report based on selected Index

        Try
            Dim objRptDoc As ReportDocument
            objRptDoc = CrystalReportViewer1.ReportSource

            If pSrtDirection = "ASC" Then
                objRptDoc.DataDefinition.SortFields.Item(pSortIndex).SortDirection = SortDirection.AscendingOrder
                TB.Tools("kSort").SharedProps.Enabled = False
                TB.Tools("kSortD").SharedProps.Enabled = True
            Else
                objRptDoc.DataDefinition.SortFields.Item(pSortIndex).SortDirection = SortDirection.DescendingOrder
                TB.Tools("kSortD").SharedProps.Enabled = False
                TB.Tools("kSort").SharedProps.Enabled = True
            End If
            Me.CrystalReportViewer1.RefreshReport()
            g_ReportModified = True

        Catch ex As Exception
            g_ReportModified = False
        End Try

    End Sub
    ''' <summary>
    ''' Sends toolbar clicks to the matching action. The sort buttons read the kCmbSort combo; its
    ''' first entry (index 0) is a placeholder, so SelectedIndex - 1 is the SortFields position. For
    ''' example, the third entry (index 2) sorts field 1.
    ''' </summary>
    Private Sub TB_ToolClick(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        Select Case e.Tool.Key

            Case "kSort"
                Dim cmb As New Infragistics.Win.UltraWinToolbars.ComboBoxTool("kCmbSort")

                cmb = CType(TB.Tools("kCmbSort"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
                ' A combo with nothing chosen reports -1 and is ignored. Index 0 would pass -1 to
                ' fp_SortReport, but ToolValueChanged disables both sort buttons for that entry.
                If cmb.SelectedIndex <> -1 Then
                    fp_SortReport(cmb.SelectedIndex - 1, "ASC")
                End If

            Case "kSortD"
                Dim cmb As New Infragistics.Win.UltraWinToolbars.ComboBoxTool("kCmbSort")

                cmb = CType(TB.Tools("kCmbSort"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
                If cmb.SelectedIndex <> -1 Then
                    fp_SortReport(cmb.SelectedIndex - 1, "DES")
                End If

            Case "kModifyFont"
                ' g_ReportObject may be Nothing here if the view changed or the form lost focus
                ' after the last click.
                fp_ModifyReportFont(g_ReportObject)

            Case "kModifyItem"
                fp_ModifyReportItem(g_ReportObject)

            Case "kPageSetup"
                fp_PrinterANDPageSetup()

            ' The three export buttons differ only in the format keyword, which fp_SendReportMail
            ' uses for the file extension and hands to the email form.
            Case "kPDF"
                fp_SendReportMail("PDF")

            Case "kMSExcel"
                fp_SendReportMail("EXCEL")

            Case "kMSWord"
                fp_SendReportMail("WORD")

            Case "kHelp"
                cmdHelp_Click()

            Case "kModifyReportFont"
                fp_ChangeReportAllFonts()

        End Select


    End Sub

    ''' <summary>
    ''' Opens the help topic for this form. Any error goes to gp_ErrHandler with its number,
    ''' description and a fixed location label.
    ''' </summary>
    Private Sub cmdHelp_Click()
        On Error GoTo ErrHandler
        gp_ShowHelp(653, Me)
        Exit Sub
ErrHandler:
        gp_ErrHandler(Err.Number, Err.Description, "frmSimpleEL_cmdhelp_Click()")
    End Sub

    ''' <summary>
    ''' Keeps the sort buttons in step with the chosen field. The placeholder entry disables both. A
    ''' real field disables the button for its current direction and enables the other, using the
    ''' same index - 1 mapping as TB_ToolClick.
    ''' </summary>
    Private Sub TB_ToolValueChanged(sender As Object, e As Infragistics.Win.UltraWinToolbars.ToolEventArgs) Handles TB.ToolValueChanged
        Try

            Dim cmb As Infragistics.Win.UltraWinToolbars.ComboBoxTool


            Select Case e.Tool.Key
                Case "kCmbSort"
                    Dim objRptDoc As ReportDocument
                    objRptDoc = CrystalReportViewer1.ReportSource
                    cmb = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("kCmbSort")
                    cmb = CType(TB.Tools("kCmbSort"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)


                    If cmb.SelectedIndex = 0 Then
                        TB.Tools("kSort").SharedProps.Enabled = False
                        TB.Tools("kSortD").SharedProps.Enabled = False
                        Exit Sub
                    Else
                        If objRptDoc.DataDefinition.SortFields.Item(cmb.SelectedIndex - 1).SortDirection = SortDirection.AscendingOrder Then
                            TB.Tools("kSort").SharedProps.Enabled = False
                            TB.Tools("kSortD").SharedProps.Enabled = True
                        Else
                            TB.Tools("kSortD").SharedProps.Enabled = False
                            TB.Tools("kSort").SharedProps.Enabled = True
                        End If
                    End If

            End Select
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Writes the offsets saved by fp_GetScroll back to the viewer's page tab, through the same
    ''' child-control path; failures leave the scroll position as it is.
    ''' </summary>
    Private Sub fp_SetScroll()
        Try
            Dim oTabCtrl As TabControl
            Dim oPageTab As TabPage
            oTabCtrl = CType(Me.CrystalReportViewer1.Controls(0).Controls(0), TabControl)
            oPageTab = oTabCtrl.TabPages(0)
            oPageTab.VerticalScroll.Value = _VerScrollPoint
            oPageTab.HorizontalScroll.Value = _HorScrollPoint

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Shows the pointer image that Init_Pointer placed. The load from a location that doesn't
    ''' exist completes with a not-found error, and PBPointer_LoadCompleted then shows the initial
    ''' image for a second before hiding it.
    ''' </summary>
    Private Sub fp_ShowPointer()
        ' This function show the Mouse Pointer image
        Try
            Me.PBPointer.Visible = True
            ' Lets the picture box paint as visible before the asynchronous load starts.
            Application.DoEvents()
            PBPointer.ImageLocation = "Dummy_Location"  'A trick for PBPointer_LoadCompleted To Work on 1st page
            PBPointer.LoadAsync()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When the report was changed, asks whether to save and then runs the save dialog. Invoices
    ''' (".RPC" file names) and reports are told apart, as are custom and system files. Only custom
    ''' files may be overwritten; others are saved under a new name in Saved Reports or Saved
    ''' Invoices. A report saved under a new name also gets a ReportList row, and its security rows
    ''' are copied from the original. Any exception is reported and the close goes ahead, since
    ''' e.Cancel is never set.
    ''' </summary>
    Private Sub frmRptView_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try


            Dim Report As ReportDocument

            Report = CrystalReportViewer1.ReportSource

            Dim msg       As Windows.Forms.DialogResult

            Dim g_Name As String
            Dim IsCustomReport As Boolean
            Dim IsInvoice As Boolean

            msg = Nothing
            g_Name = CrystalReportViewer1.ReportSource.FileName.ToString

            If g_ReportModified Then
                msg = MessageBox.Show("This Report has changed. Do you want to save your changes?", My.Resources.ApplicationName, MessageBoxButtons.YesNo, _
                               MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)

                If msg = Windows.Forms.DialogResult.Yes Then
                    Dim fSaveReport As New frmSaveReport

                    ' File name only: everything after the last directory separator of the source
                    ' path.
                    Dim strRptName As String = CrystalReportViewer1.ReportSource.FileName.ToString.Substring(CrystalReportViewer1.ReportSource.FileName.ToString.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                    Dim strDirectory As String
                    Dim strSQL As String
                    Dim strReportID As String
                    Dim strTempID As String
                    Dim strSQLD As String
                    Dim strIsSystem As String
                    Dim Fromfile As FileInfo
                    Dim Tofile As FileInfo
                    Dim strInvID As String

                    fSaveReport.g_ReportFileName = strRptName
                    fSaveReport.g_ReportName = Me.Text

                    If strRptName.ToUpper.Contains(".RPC") Then
                        IsInvoice = True

                        Try
                            ' An invoice counts as a system invoice when its path is under one of
                            ' these six folders; any other location is treated as custom and may
                            ' be overwritten.
                            If g_Name.Contains(Path.DirectorySeparatorChar & "Hourly Invoices") Or g_Name.Contains(Path.DirectorySeparatorChar & "Fixed Invoices") Or g_Name.Contains(Path.DirectorySeparatorChar & "Joint Invoices") Or g_Name.Contains(Path.DirectorySeparatorChar & "Phased Invoices") Or g_Name.Contains(Path.DirectorySeparatorChar & "Manual Invoices") Or g_Name.Contains(Path.DirectorySeparatorChar & "Cost Plus Invoices") Then
                                IsCustomReport = False

                            Else
                                IsCustomReport = True
                            End If
                        Catch ex As Exception

                        End Try
                    Else
                        ' A report counts as custom only when ReportList has a row for this file
                        ' name and window title and its IsSystemReport converts to False; an empty
                        ' result means system.
                        strSQL = "SELECT IsSystemReport FROM ReportList WHERE ReportFileName= '" & fp_SqlText(strRptName) & "' AND ReportName='" & fp_SqlText(Me.Text) & "'"
                        strIsSystem = gf_ExecuteQueryScalar(strSQL, Nothing)
                        If Not strIsSystem.Trim = "" Then
                            IsCustomReport = Not CBool(strIsSystem)
                        Else
                            IsCustomReport = False
                        End If
                    End If
                    ' Overwrite is offered only when IsCustomReport is True. For invoices, that is
                    ' a path outside the six listed folders. For reports, it is a ReportList row
                    ' whose IsSystemReport is false. Everything else can only be saved under a new
                    ' name.
                    fSaveReport.optSave.Enabled = IsCustomReport
                    fSaveReport.optSave.Checked = IsCustomReport
                    fSaveReport.optSaveAs.Checked = Not IsCustomReport
                    If IsInvoice = True Then
                        fSaveReport.lblInfo.Text = "This saved Invoice can be accessed from the ''Invoice Selection'' under the group ''Saved Invoices''"
                    End If
                    fSaveReport.b_IsInvoice = IsInvoice
                    ' Modal, so the choices and the new name are read only after the user closes
                    ' the dialog.
                    fSaveReport.ShowDialog()

                    ' Cancel leaves the files unchanged, but the form still closes.
                    If fSaveReport.g_Cancel Then
                        Exit Sub
                    End If

                    ' With optSave unchecked the user picked Save As, and g_ReportFileName now
                    ' holds the new file name.
                    If fSaveReport.optSave.Checked = False Then
                        'This is save as
                        strRptName = fSaveReport.g_ReportFileName
                        If IsInvoice = False Then
                            strDirectory = gs_ReportDir & "\Saved Reports"
                        Else
                            strDirectory = gs_InvoiceDir & "\Saved Invoices"
                        End If
                        If Not Directory.Exists(strDirectory) Then
                            Directory.CreateDirectory(strDirectory)
                        End If
                        ' The saved file gets the selection formula from g_oSelFormula, and
                        ' matching runtime parameters are removed before it is written.
                        fp_RemoveFilters(Report)
                        CrystalReportViewer1.ReportSource.SaveAs(strDirectory & "\" & fSaveReport.g_ReportFileName)

                        If IsInvoice = False Then


                            ' Offers to repoint global settings and project default templates from
                            ' the original report to the new file.
                            fp_CheckSettings(g_Name.Replace("rassdk://", ""), strRptName, False)


                            ' Entry to ReportList in the case of Save as -> Report only
                            strReportID = System.Guid.NewGuid.ToString()
                            If gs_DataProvider = "SQL" Then
                                strSQL = "INSERT INTO ReportList (ReportID,ReportName,ReportFileName,isSystemReport,ReportGroup,LastUpdated) Values('{" & strReportID & "}','" & fp_SqlText(fSaveReport.g_ReportName) & "','" & fp_SqlText(strRptName) & "'," & 0 & ",'Custom','" & gf_ConvertDateToISOFormat(TimeZone.CurrentTimeZone.ToUniversalTime(Now())) & "')"
                            Else
                                strSQL = "INSERT INTO ReportList (ReportID,ReportName,ReportFileName,isSystemReport,ReportGroup,LastUpdated) Values( {guid {" & strReportID & "}},'" & fp_SqlText(fSaveReport.g_ReportName) & "','" & fp_SqlText(strRptName) & "'," & 0 & ",'Custom'," & gf_GetDecimalDate(TimeZone.CurrentTimeZone.ToUniversalTime(Now())) & ")"
                            End If
                            gf_ExecuteQuery(strSQL, Nothing)
                            ' END Entry to ReportList in the case of Save as -> Report only

                            strTempID = g_Name.Substring(g_Name.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                            strSQLD = "SELECT ReportID FROM ReportList WHERE ReportFileName='" & fp_SqlText(strTempID) & "'"

                            strTempID = gf_ExecuteQueryScalar(strSQLD, Nothing)

                            strSQLD = "SELECT ReportID FROM ReportList WHERE ReportFileName='" & fp_SqlText(strRptName) & "'"

                            strReportID = gf_ExecuteQueryScalar(strSQLD, Nothing)

                            If fp_CopyReportSecurity(strTempID, strReportID) = True Then
                                frmMain.DefInstance.sbFrmMain.Items(0).Text = "Report Security copied..."
                            End If
                        Else
                            ' For invoices, the SaveAs above is expected to have written the file
                            ' with ".rpt" appended to the chosen name. Any file already at the
                            ' plain name is deleted and the ".rpt" file is renamed to it. File
                            ' errors here are ignored.
                            fp_CheckSettings(g_Name.Replace("rassdk://", ""), strRptName, True)

                            Try
                                Fromfile = New FileInfo(strDirectory & "\" & fSaveReport.g_ReportFileName & ".rpt")
                                Tofile = New FileInfo(strDirectory & "\" & fSaveReport.g_ReportFileName)
                                If Tofile.Exists Then
                                    Tofile.Delete()
                                End If
                                Fromfile.MoveTo(strDirectory & "\" & fSaveReport.g_ReportFileName)

                            Catch ex As Exception

                            End Try

                        End If
                    Else
                        'This is save
                        If IsInvoice = True Then
                            Try
                                CrystalReportViewer1.ReportSource.SaveAs(CrystalReportViewer1.ReportSource.FileName)

                                strInvID = CrystalReportViewer1.ReportSource.FileName.ToString.Substring(CrystalReportViewer1.ReportSource.FileName.ToString.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                                Fromfile = New FileInfo(gs_InvoiceDir & "\Saved Invoices\" & strInvID)
                                Fromfile.Delete()
                                Fromfile = New FileInfo(gs_InvoiceDir & "\Saved Invoices\" & strInvID & ".rpt")
                                Fromfile.MoveTo(gs_InvoiceDir & "\Saved Invoices\" & strInvID)

                            Catch ex As Exception

                            End Try
                        Else
                            ' Overwriting a report clears runtime filters and parameters, saves in
                            ' place, and refreshes LastUpdated on its Custom-group ReportList row,
                            ' in UTC, in each provider's date format.
                            fp_RemoveFilters(Report)
                            CrystalReportViewer1.ReportSource.SaveAs(CrystalReportViewer1.ReportSource.FileName)
                            If gs_DataProvider = "SQL" Then
                                strSQL = "UPDATE ReportList SET LastUpdated= ' " & gf_ConvertDateToISOFormat(TimeZone.CurrentTimeZone.ToUniversalTime(Now())) & " ' WHERE ReportFileName='" & fp_SqlText(strRptName) & "' AND ReportGroup='Custom';"
                            Else
                                strSQL = "UPDATE ReportList SET LastUpdated=  " & gf_GetDecimalDate(TimeZone.CurrentTimeZone.ToUniversalTime(Now())) & " WHERE ReportFileName='" & fp_SqlText(strRptName) & "' AND ReportGroup='Custom';"
                            End If
                            gf_ExecuteQuery(strSQL, Nothing)
                        End If
                    End If
                End If
            End If


        Catch ex As Exception
            gp_ExceptionHandler(ex, False, True)
        End Try


    End Sub

    ''' <summary>
    ''' Restores the record selection formula from g_oSelFormula, then removes runtime parameters:
    ''' those whose name starts with PARAM and whose description is BQE_RUNTIME_PARAMETER. Each of
    ''' the Count passes looks only at Item(0). Removing it moves the next parameter to the front,
    ''' so matching parameters at the start of the list are removed in turn, and once Item(0)
    ''' doesn't match, the remaining passes change nothing. Errors are swallowed, so a save still
    ''' goes ahead with whatever was removed.
    ''' </summary>
    Private Sub fp_RemoveFilters(ByRef prpt As ReportDocument)
        Try
            prpt.DataDefinition.RecordSelectionFormula = g_oSelFormula
            Dim intCount        As Integer
            Dim parmField       As CrystalDecisions.ReportAppServer.DataDefModel.ParameterField
            Dim obj As CrystalDecisions.ReportAppServer.ClientDoc.ISCDReportClientDocument

            obj = prpt.ReportClientDocument
            For intCount = 0 To obj.DataDefController.DataDefinition.ParameterFields.Count - 1

                Dim intLength       As Integer = obj.DataDefController.DataDefinition.ParameterFields.Count

                If obj.DataDefController.DataDefinition.ParameterFields.Item(0).Name.StartsWith("PARAM") And obj.DataDefController.DataDefinition.ParameterFields.Item(0).Description = "BQE_RUNTIME_PARAMETER" Then
                    parmField = New CrystalDecisions.ReportAppServer.DataDefModel.ParameterFieldClass()
                    parmField = obj.DataDefController.DataDefinition.ParameterFields.Item(0)

                    ' The parameter is removed from the result fields first and then from the
                    ' parameter list.
                    obj.DataDefController.ResultFieldController.Remove(parmField)
                    obj.DataDefController.ParameterFieldController.Remove(parmField)
                End If
            Next intCount


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Applies the current theme to every ToolStrip inside the viewer. The Pear theme gets its
    ''' stretched background. Any other theme gets the blue background, and app styling is also
    ''' turned off on TB so its tiled blue image shows. Usage tracking starts here and is ended in
    ''' FormClosed.
    ''' </summary>
    Private Sub frmRptView_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        For Each CTL As Control In CrystalReportViewer1.Controls
            'Check The control belongs to Toolstrip or not 
            If TypeOf (CTL) Is ToolStrip Then

                Select Case gs_CurrentTheme
                    Case "Pear"
                        CTL.BackgroundImage = My.Resources.TBPear
                        CTL.BackgroundImageLayout = ImageLayout.Stretch
                    Case Else

                        TB.UseAppStyling = False
                        CTL.BackgroundImage = My.Resources.TBBlue
                        CTL.BackgroundImageLayout = ImageLayout.Stretch
                        TB.Appearance.ImageBackground = My.Resources.TBBlue
                        TB.Appearance.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Tiled

                End Select
                
            End If
        Next


        If Not objBQInstrumentGlobal Is Nothing Then
            objBQInstrumentGlobal.StartUsageTrack(Me.Name)
        End If

    End Sub

    ''' <summary>
    ''' Forgets the selected object, so a font or item edit needs a fresh click after focus returns.
    ''' </summary>
    Private Sub frmRptView_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
        g_ReportObject = Nothing
    End Sub

    ''' <summary>
    ''' Records the subreport opened by drill-down; the ViewChanged handler may set g_SRName again
    ''' when the view switches.
    ''' </summary>
    Private Sub CrystalReportViewer1_DrillDownSubreport(source As Object, e As CrystalDecisions.Windows.Forms.DrillSubreportEventArgs) Handles CrystalReportViewer1.DrillDownSubreport
        g_SRName = e.NewSubreportName
    End Sub


    ''' <summary>
    ''' Opens a page setup dialog over the report's current print options. If the main form's shared
    ''' printer document has valid settings, its printer name is applied to the report first. The
    ''' options are copied into new PrinterSettings and PageSettings for a PrintDocument, and copied
    ''' back to the report only on OK, followed by a refresh. After OK, and only while that shared
    ''' printer stays valid, it is replaced by the dialog's document and gb_UserPrinter is set.
    ''' Errors are swallowed.
    ''' </summary>
    Public Sub fp_PrinterANDPageSetup()
        ' this function displays the pageSetup Dialog
        Try
            Dim objRptDoc As ReportDocument
            Dim objPrintDoc As PrintDocument
            Dim objPrintSetting As PrinterSettings
            Dim objPageSetting As PageSettings

            objRptDoc = CrystalReportViewer1.ReportSource
            Dim prtDoc As New PrintDocument

            If frmMain.DefInstance.BillQuickPrinter.PrinterSettings.IsValid Then
                objRptDoc.PrintOptions.PrinterName = frmMain.DefInstance.BillQuickPrinter.PrinterSettings.PrinterName
            End If

            objPrintSetting = New PrinterSettings
            objPageSetting = New PageSettings

            objRptDoc.PrintOptions.CopyTo(objPrintSetting, objPageSetting)

            objPrintDoc = New PrintDocument
            objPrintDoc.PrinterSettings = objPrintSetting
            objPrintDoc.DefaultPageSettings = objPageSetting

            PageSetupDialog1.Document = objPrintDoc
            ' Printer choice is hidden, so this dialog edits only page settings.
            PageSetupDialog1.AllowPrinter = False
            Dim dlg As System.Windows.Forms.DialogResult

            dlg = PageSetupDialog1.ShowDialog()

            If dlg = DialogResult.OK Then
                Dim objRptPrinterSettings As New PrinterSettings
                Dim objRptPageSettings As New PageSettings
                objRptPrinterSettings = objPrintDoc.PrinterSettings
                objRptPageSettings = objPrintDoc.DefaultPageSettings
                objRptDoc.PrintOptions.CopyFrom(objRptPrinterSettings, objRptPageSettings)
                CrystalReportViewer1.RefreshReport()
                If frmMain.DefInstance.BillQuickPrinter.PrinterSettings.IsValid Then
                    frmMain.DefInstance.BillQuickPrinter = PageSetupDialog1.Document
                    gb_UserPrinter = True
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as fp_PrinterANDPageSetup, but with the print dialog, so the printer can be
    ''' changed too. The report is not refreshed after OK.
    ''' </summary>
    Public Sub fp_PrinterANDPageSetup2()
        ' this function displays the Print Dialog
        Try
            Dim objRptDoc As ReportDocument
            Dim objPrintDoc As PrintDocument
            Dim objPrintSetting As PrinterSettings
            Dim objPageSetting As PageSettings

            objRptDoc = CrystalReportViewer1.ReportSource
            Dim prtDoc As New PrintDocument

            If frmMain.DefInstance.BillQuickPrinter.PrinterSettings.IsValid Then
                objRptDoc.PrintOptions.PrinterName = frmMain.DefInstance.BillQuickPrinter.PrinterSettings.PrinterName
            End If

            objPrintSetting = New PrinterSettings
            objPageSetting = New PageSettings

            objRptDoc.PrintOptions.CopyTo(objPrintSetting, objPageSetting)

            objPrintDoc = New PrintDocument
            objPrintDoc.PrinterSettings = objPrintSetting
            objPrintDoc.DefaultPageSettings = objPageSetting

            PrintDialog1.Document = objPrintDoc
            Dim dlg As System.Windows.Forms.DialogResult

            dlg = PrintDialog1.ShowDialog()

            If dlg = DialogResult.OK Then
                Dim objRptPrinterSettings As New PrinterSettings
                Dim objRptPageSettings As New PageSettings
                objRptPrinterSettings = objPrintDoc.PrinterSettings
                objRptPageSettings = objPrintDoc.DefaultPageSettings
                objRptDoc.PrintOptions.CopyFrom(objRptPrinterSettings, objRptPageSettings)
                If frmMain.DefInstance.BillQuickPrinter.PrinterSettings.IsValid Then
                    frmMain.DefInstance.BillQuickPrinter = PrintDialog1.Document
                    gb_UserPrinter = True
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the email form for the current report in the requested format. The attachment name is
    ''' the report file name with its extension replaced. For example, C:\R\Sales.rpt: the last
    ''' separator is at 4 and the last dot at 10, so Substring(5, 5) gives Sales, which becomes
    ''' Sales.pdf, Sales.xls or Sales.doc; WORD and any other value get .doc. The subject is the
    ''' report's ReportList name, or "Attachment: " plus the file name when none is found.
    ''' </summary>
    Private Sub fp_SendReportMail(ByVal pFormat As String)

        Try

            Dim objRptDoc As ReportDocument


            objRptDoc = CrystalReportViewer1.ReportSource

            Dim pExportOpts As New MicrosoftMailDestinationOptions
            Dim strFileName As String
            Dim strReportName As String
            Dim strSQL As String
            Dim rsTemp As OleDbDataReader


            strReportName = objRptDoc.FileName.Substring(objRptDoc.FileName.LastIndexOf(Path.DirectorySeparatorChar) + 1)

            If pFormat = "PDF" Then
                ' The name is cut between the last separator and the last dot, so a dot inside a
                ' folder name with none in the file name would give a negative length and end in
                ' the empty catch.
                strFileName = objRptDoc.FileName.Substring(objRptDoc.FileName.LastIndexOf(Path.DirectorySeparatorChar) + 1, objRptDoc.FileName.LastIndexOf(".") - 1 - objRptDoc.FileName.LastIndexOf(Path.DirectorySeparatorChar)) & ".pdf"
            ElseIf pFormat = "EXCEL" Then
                strFileName = objRptDoc.FileName.Substring(objRptDoc.FileName.LastIndexOf(Path.DirectorySeparatorChar) + 1, objRptDoc.FileName.LastIndexOf(".") - 1 - objRptDoc.FileName.LastIndexOf(Path.DirectorySeparatorChar)) & ".xls"
            Else
                strFileName = objRptDoc.FileName.Substring(objRptDoc.FileName.LastIndexOf(Path.DirectorySeparatorChar) + 1, objRptDoc.FileName.LastIndexOf(".") - 1 - objRptDoc.FileName.LastIndexOf(Path.DirectorySeparatorChar)) & ".doc"
            End If

            Dim fEmail As New frmGlobalEmail(strFileName)

            If Not gb_NonMdi Then
                fEmail.MdiParent = frmMain.DefInstance
            Else
                fEmail.ShowInTaskbar = True
            End If
            fEmail.g_MailFormat = pFormat
            fEmail.g_ReportObject = objRptDoc
            ' From here on FormClosed will not dispose the document, because the email form now
            ' holds a reference to it.
            g_IsInMail = True
            strSQL = "SELECT ReportName FROM ReportList WHERE ReportFileName = '" & fp_SqlText(strReportName) & "';"

            strReportName = gf_ExecuteQueryScalar(strSQL, cnGlobal)

            If strReportName <> "" Then
                CType(fEmail.utxtSubject, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Text = strReportName
            Else
                CType(fEmail.utxtSubject, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Text = "Attachment: " & strFileName
            End If

            ' strReportName now holds the ReportList lookup result, so the title reads "Email - "
            ' with nothing after it when no row was found.
            fEmail.Text = "Email - " & strReportName
            fEmail.Show()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' On refresh, copies the report's ParameterFields into the viewer whenever the two counts
    ''' differ, so the viewer's parameter list matches the document. ReportSource is typed Object,
    ''' so this is late bound, and any failure is ignored.
    ''' </summary>
    Private Sub CrystalReportViewer1_ReportRefresh(source As Object, e As CrystalDecisions.Windows.Forms.ViewerEventArgs) Handles CrystalReportViewer1.ReportRefresh
        Try

            If CrystalReportViewer1.ParameterFieldInfo.Count <> CrystalReportViewer1.ReportSource.ParameterFields.count Then
                CrystalReportViewer1.ParameterFieldInfo = CrystalReportViewer1.ReportSource.ParameterFields

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs when the pointer image's asynchronous load finishes. A "could not find file" error, as
    ''' caused by fp_ShowPointer, swaps in InitialImage. The handler then spins until one second has
    ''' passed and hides the pointer, and an exception also hides it.
    ''' </summary>
    Private Sub PBPointer_LoadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles PBPointer.LoadCompleted
        Dim EndTime As Date

        Try
            If e.Error IsNot Nothing AndAlso e.Error.Message.ToUpper.Contains("COULD NOT FIND FILE") Then
                PBPointer.Image = PBPointer.InitialImage
            End If
            EndTime = Now.AddSeconds(1)
            Do Until Now() >= EndTime
                'Do nothing just wait
            Loop
            PBPointer.Visible = False
        Catch ex As Exception
            PBPointer.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Applies one chosen font and color to every object in the report, and to the objects inside
    ''' each subreport one level down, after a confirmation (default No). Choosing Yes to the size
    ''' question applies the dialog font as is. Choosing No keeps each object's own size and takes
    ''' family, style, unit and character set from the dialog: a 10 pt field with Arial 14 pt bold
    ''' chosen becomes Arial 10 pt bold. Objects are late bound through Object, so those without
    ''' ApplyFont, font or color throw and are skipped by their own catch. Only a confirmed font
    ''' dialog marks the report modified and refreshes it.
    ''' </summary>
    Private Sub fp_ChangeReportAllFonts()
        Dim f As Integer
        Dim Rpt2 As Integer
        Dim msg As System.Windows.Forms.DialogResult
        Dim fnt As Font
        Dim oReportDocument As ReportDocument
        Dim ob As Object
        Dim oSubReportObject As SubreportObject
        Dim sr As ReportDocument
        Dim oSR As Object
        FontDialog1.AllowScriptChange = False
        FontDialog1.ShowColor = True
        FontDialog1.ShowEffects = True
        FontDialog1.FontMustExist = True
        msg = MessageBox.Show("This will change the font for all items on the report." & vbLf & "Do you want to continue?", My.Resources.ApplicationName, MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If msg = Windows.Forms.DialogResult.No Then Exit Sub
        msg = FontDialog1.ShowDialog()
        If msg = Windows.Forms.DialogResult.OK Then
            oReportDocument = CrystalReportViewer1.ReportSource
            msg = MessageBox.Show("Do you want to change the font size also?", My.Resources.ApplicationName, MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
            If msg = Windows.Forms.DialogResult.Yes Then
                For f = 0 To oReportDocument.ReportDefinition.ReportObjects.Count - 1
                    Try

                        ob = oReportDocument.ReportDefinition.ReportObjects.Item(f)

                        ' A subreport object has no text of its own, so its subreport's objects
                        ' are changed instead; nested subreports inside it are not walked.
                        If ob.kind = ReportObjectKind.SubreportObject Then
                            oSubReportObject = CType(oReportDocument.ReportDefinition.ReportObjects.Item(f), SubreportObject)
                            sr = oReportDocument.Subreports(oSubReportObject.SubreportName)
                            For Rpt2 = 0 To sr.ReportDefinition.ReportObjects.Count - 1
                                Try
                                    oSR = sr.ReportDefinition.ReportObjects.Item(Rpt2)
                                    oSR.ApplyFont(FontDialog1.Font)
                                    oSR.color = FontDialog1.Color
                                Catch ex As Exception

                                End Try
                            Next Rpt2
                        Else
                            ob.ApplyFont(FontDialog1.Font)
                            ob.color = FontDialog1.Color
                        End If
                    Catch ex As Exception
                        'The Type of ReportObjectkind is Not SubReportObject
                    End Try
                Next f
            Else
                For f = 0 To oReportDocument.ReportDefinition.ReportObjects.Count - 1
                    Try
                        ob = oReportDocument.ReportDefinition.ReportObjects.Item(f)
                        If ob.kind = ReportObjectKind.SubreportObject Then
                            oSubReportObject = CType(oReportDocument.ReportDefinition.ReportObjects.Item(f), SubreportObject)
                            sr = oReportDocument.Subreports(oSubReportObject.SubreportName)
                            For Rpt2 = 0 To sr.ReportDefinition.ReportObjects.Count - 1
                                Try
                                    oSR = sr.ReportDefinition.ReportObjects.Item(Rpt2)
                                    fnt = New Font(FontDialog1.Font.FontFamily, oSR.font.size, FontDialog1.Font.Style, FontDialog1.Font.Unit, FontDialog1.Font.GdiCharSet)
                                    oSR.ApplyFont(fnt)
                                    oSR.color = FontDialog1.Color
                                Catch exRpt2 As Exception
                                    'may be the item is not a Textobject 
                                End Try
                            Next Rpt2

                        Else
                            fnt = New Font(FontDialog1.Font.FontFamily, ob.font.size, FontDialog1.Font.Style, FontDialog1.Font.Unit, FontDialog1.Font.GdiCharSet)
                            ob.ApplyFont(fnt)
                            ob.color = FontDialog1.Color
                        End If
                    Catch ex As Exception
                        'The Type of ReportObjectkind is Not SubReportObject
                    End Try
                Next f
            End If
            ' This is reached only when the font dialog is confirmed, so the report then counts
            ' as changed.
            g_ReportModified = True
            CrystalReportViewer1.RefreshReport()
        End If
    End Sub

    ''' <summary>
    ''' Finds stored references to the original template and, after the user agrees, points them at
    ''' the new file. It looks first in BQSTable global settings (ParamValue), then in Project
    ''' default template columns: the statement file for reports, and the invoice, MI and joint
    ''' invoice files for invoices. With security on and a user other than SUPERVISOR, the settings
    ''' part needs gi_MainSec(20) and gi_SettingsSec(1) both equal to 1. The project part needs
    ''' gi_MainSec(16) and gi_ProjectSec(1) both equal to 1. Errors are swallowed.
    ''' </summary>
    Private Sub fp_CheckSettings(ByVal pTemplateName As String, ByVal pNewTemplateName As String, ByRef pIsInvoice As Boolean)
        Dim blnSecSource As Boolean
        Dim blnSecSouceInvoice As Boolean
        Dim strSQL As String
        Dim strCount As String
        Dim msg As System.Windows.Forms.DialogResult
        Dim msg2 As String
        Dim strAlso As String

        msg = Nothing
        blnSecSource = True
        blnSecSouceInvoice = True

        If gb_SecurityOn = True And Not gs_UserID.ToUpper = "SUPERVISOR" Then
            If Not (gi_MainSec(20) = 1 And gi_SettingsSec(1) = 1) Then
                blnSecSource = False
            End If
            If Not (gi_MainSec(16) = 1 And gi_ProjectSec(1) = 1) Then
                blnSecSouceInvoice = False
            End If


        End If
        Try

            If pIsInvoice = False Then
                ' Stored settings hold paths relative to the report or invoice folder. For
                ' example, with gs_ReportDir of C:\Rpts\, C:\Rpts\Project\X.rpt becomes
                ' Project\X.rpt, and the new name becomes Saved Reports\Y.rpt.
                pTemplateName = pTemplateName.Replace(gs_ReportDir, "")
                pNewTemplateName = "Saved Reports\" & pNewTemplateName
            Else
                pTemplateName = pTemplateName.Replace(gs_InvoiceDir, "")
                pNewTemplateName = "Saved Invoices\" & pNewTemplateName
            End If

            If blnSecSource = True Then

                If gs_DataProvider <> "SQL" Then
                    strSQL = "SELECT COUNT(*) FROM BQSTable WHERE ParamValue ='" & fp_SqlText(pTemplateName) & "'"
                Else
                    ' For SQL the comparison is LIKE, with brackets, underscores and percent signs
                    ' escaped by fp_SqlLikeText, so it matches the literal path.
                    strSQL = "SELECT COUNT(*) FROM BQSTable WHERE ParamValue LIKE '" & fp_SqlLikeText(pTemplateName) & "'"
                End If
                strCount = gf_ExecuteQueryScalar(strSQL, Nothing)
                If Not strCount = "" Then
                    If CDbl(strCount) > 0 Then
                        msg = MessageBox.Show(My.Resources.ApplicationName & " has located " & strCount & " Global Settings that refer to the report file you modified." & vbLf & "Do you want to point them to the new file?", My.Resources.ApplicationName, MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                        ' Puts "also " into the project message that follows, since the user has
                        ' already been asked about global settings.
                        strAlso = "also "

                    End If


                End If
                ' msg is Yes only if the settings prompt above was shown and accepted; it stays
                ' Nothing when no settings matched or the check was skipped.
                If msg = Windows.Forms.DialogResult.Yes Then
                    If gs_DataProvider <> "SQL" Then
                        strSQL = "UPDATE BQSTable SET ParamValue='" & fp_SqlText(pNewTemplateName) & "'  WHERE ParamValue ='" & fp_SqlText(pTemplateName) & "'"
                    Else
                        strSQL = "UPDATE BQSTable SET ParamValue='" & fp_SqlText(pNewTemplateName) & "'  WHERE ParamValue LIKE '" & fp_SqlLikeText(pTemplateName) & "'"

                    End If
                    gf_ExecuteQuery(strSQL, Nothing)
                End If

            End If

            ' For reports, the Project statement column is compared by bare file name.
            ' Project\X.rpt becomes X.rpt and Saved Reports\Y.rpt becomes Y.rpt, while invoice
            ' names keep their relative folder.
            If pIsInvoice = False Then
                pTemplateName = pTemplateName.Substring(pTemplateName.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                pNewTemplateName = pNewTemplateName.Substring(pNewTemplateName.LastIndexOf("\") + 1)

            End If
            If blnSecSouceInvoice = True Then
                If pIsInvoice = False Then
                    strSQL = "SELECT COUNT(*) FROM Project WHERE ProjectStatementFile='" & fp_SqlText(pTemplateName) & "'"
                Else
                    strSQL = "SELECT COUNT(*) FROM Project WHERE ProjectInvoiceFile='" & fp_SqlText(pTemplateName) & "' "
                    strSQL = strSQL & "OR ProjectMIFile='" & fp_SqlText(pTemplateName) & "' "
                    strSQL = strSQL & "OR ProjectJointInvFile='" & fp_SqlText(pTemplateName) & "' "
                End If
                strCount = gf_ExecuteQueryScalar(strSQL, Nothing)
                ' Reset so a Yes from the settings prompt cannot trigger the project update on its
                ' own.
                msg = Windows.Forms.DialogResult.None
                If Not strCount = "" Then
                    If CDbl(strCount) > 0 Then
                        msg = MessageBox.Show(My.Resources.ApplicationName & " " & strAlso & "found the original template assigned as a default template for " & strCount & " " & gs_Project_CusLabels(0) & "(s)." & vbLf & "Do you want to update these " & gs_Project_CusLabels(0) & "(s)? ", My.Resources.ApplicationName, MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    End If
                End If
                ' For invoices, each of the three template columns is updated separately, so a
                ' project is repointed in every column that held the old name.
                If msg = Windows.Forms.DialogResult.Yes Then
                    If pIsInvoice = False Then
                        strSQL = "UPDATE Project SET ProjectStatementFile='" & fp_SqlText(pNewTemplateName) & "' WHERE ProjectStatementFile ='" & fp_SqlText(pTemplateName) & "'"
                        gf_ExecuteQuery(strSQL, Nothing)
                    Else
                        strSQL = "UPDATE Project SET ProjectInvoiceFile='" & fp_SqlText(pNewTemplateName) & "' WHERE ProjectInvoiceFile ='" & fp_SqlText(pTemplateName) & "'"
                        gf_ExecuteQuery(strSQL, Nothing)
                        strSQL = "UPDATE Project SET ProjectMIFile='" & fp_SqlText(pNewTemplateName) & "' WHERE ProjectMIFile ='" & fp_SqlText(pTemplateName) & "'"
                        gf_ExecuteQuery(strSQL, Nothing)
                        strSQL = "UPDATE Project SET ProjectJointInvFile='" & fp_SqlText(pNewTemplateName) & "' WHERE ProjectJointInvFile ='" & fp_SqlText(pTemplateName) & "'"
                        gf_ExecuteQuery(strSQL, Nothing)
                    End If

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Copies every ReportControl row of the original report to the new report ID, with a fresh
    ''' ReportControlID and the current UTC time. The SQL provider does this in one INSERT ...
    ''' SELECT and returns True when gf_ExecuteQuery returns more than zero. The other provider
    ''' reads the rows and inserts them one at a time; the result depends on the last insert's
    ''' return value, and no rows gives False. Any exception returns False.
    ''' </summary>
    Private Function fp_CopyReportSecurity(ByVal pTempOrgID As String, ByVal pTempNewID As String) As Boolean

        Dim strSQL As String
        Dim iRet As Integer
        Dim rsTemp As OleDbDataReader

        Try

            If gs_DataProvider.ToUpper = "SQL" Then
                strSQL = "INSERT INTO ReportControl (ReportID,EmployeeID,ReportControlID,LastUpdated ) "
                ' NewID() gives each copied row its own identifier inside the single statement.
                strSQL = strSQL & "SELECT '" & fp_SqlText(pTempNewID) & "',EmployeeID,NewID() AS myGUid,"
                strSQL = strSQL & "'" & gf_ConvertDateToISOFormat(TimeZone.CurrentTimeZone.ToUniversalTime(Now())) & "'"
                strSQL = strSQL & "FROM ReportControl "
                strSQL = strSQL & "WHERE ReportControl.ReportID = '" & fp_SqlText(pTempOrgID) & "';"

                iRet = gf_ExecuteQuery(strSQL, cnGlobal)

                If iRet > 0 Then
                    fp_CopyReportSecurity = True
                Else
                    fp_CopyReportSecurity = False
                End If
                Exit Function
            Else
                Try
                    strSQL = "SELECT * FROM ReportControl WHERE ReportID = {guid {" & pTempOrgID & "}}"
                    Dim oCmd As OleDbCommand = New OleDbCommand(strSQL, cnGlobal)
                    rsTemp = oCmd.ExecuteReader()
                    oCmd.Dispose()

                    While rsTemp.Read
                        strSQL = "INSERT INTO ReportControl ( ReportID, EmployeeID, LastUpdated, ReportControlID ) VALUES("
                        strSQL = strSQL & "{guid {" & pTempNewID & "}}, "
                        strSQL = strSQL & "'" & fp_SqlText(rsTemp("EmployeeID").ToString) & "', "
                        strSQL = strSQL & gf_GetDecimalDate(TimeZone.CurrentTimeZone.ToUniversalTime(Now())) & ", "
                        ' Each inserted row gets a new GUID, written in the {guid {...}} literal
                        ' form this provider uses.
                        strSQL = strSQL & "{guid {" & System.Guid.NewGuid().ToString & "}});"
                        iRet = gf_ExecuteQuery(strSQL, cnGlobal)
                    End While

                    rsTemp.Close()

                    If iRet > 0 Then
                        fp_CopyReportSecurity = True
                    Else
                        fp_CopyReportSecurity = False
                    End If
                    Exit Function
                Catch ex As Exception
                    If Not rsTemp.IsClosed Then
                        rsTemp.Close()
                    End If
                    fp_CopyReportSecurity = False
                    Exit Function
                End Try
            End If
        Catch ex As Exception
            fp_CopyReportSecurity = False
            Exit Function
        End Try
        fp_CopyReportSecurity = True
    End Function
End Class
