' Handles the sync settings form's control events. Account combos open their drop-down lists from
' the keyboard, and an empty second combo in a pair is filled from its first combo. Per-item send
' and get options are recorded into the shared fs_SendValues and fs_GetValues arrays, at the row
' held in fi_CurrentSendItem or fi_CurrentGetItem. Picking an entry in lstSendItems or lstGetItems
' sets that row, refills the combos, loads the stored settings and pushes them into the controls,
' so the checkbox and option handlers write to whichever item was selected last. Toolbar clicks
' show help, save (running a one-time database upgrade when the sync-settings-used flag is not
' "1"), or close the form. Choosing a version opens both connections, loads companies and builds
' the item lists, while the payroll section stores and reloads eight payroll items and a flag per
' employee in the PTPayroll table.
Option Strict Off
Option Explicit On

Imports BQPTIntegration100.MakeConnections
Imports BQPTIntegration100.BQPTMain
Imports System.Data
Imports System.Data.OleDb
Imports Infragistics.Win

Imports BQPTIntegration100.MakeConnections.clsDatabaseLibrary
Imports BQPTIntegration100.Support

Imports BQInstrument100.clsCommonFunc

Namespace BQSyncSettings
Partial Public Class clsSyncSettings

    Inherits System.Windows.Forms.Form

#Region "clsSyncSettings - Dependant Control Events"

    ''' <summary>
    ''' One KeyUp handler shared by several account combos. Tab is ignored so that moving focus
    ''' through the form does not open a list, and any other key hands the sender to gp_ddkeyup. On
    ''' Error Resume Next lets any error raised there pass without a message.
    ''' </summary>
    Private Sub cmb2a_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb2a.KeyUp, cmbPaymentCashAcct.KeyUp, cmbInvoiceGLAcct.KeyUp, cmbInvoiceArAcct.KeyUp, cmbActivityCostSalesAcct.KeyUp, cmbActivityInventoryAcct.KeyUp, cmbActivityGLSalesAcct.KeyUp, cmbActivityGLIncomeAcct.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, sender)        'Activate dropdown list.
    End Sub

    ''' <summary>
    ''' Same Tab filter as above, but the combo is passed by name rather than through sender. The
    ''' handlers that follow repeat this pattern, one combo each.
    ''' </summary>
    Private Sub cmb2b_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb2b.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, cmb2b)        'Activate dropdown list.

    End Sub

    Private Sub cmb3a_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb3a.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, cmb3a)        'Activate dropdown list.

    End Sub

    Private Sub cmb3b_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb3b.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, cmb3b)        'Activate dropdown list.

    End Sub

#Region "GET- Dependant Tab control events"

    ''' <summary>
    ''' Get-tab counterparts of the KeyUp handlers above, with the same Tab filter and one handler
    ''' per combo.
    ''' </summary>
    Private Sub cmbG2a_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbG2a.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, cmbG2a)        'Activate dropdown list.
    End Sub

    Private Sub cmbG2b_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbG2b.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, cmbG2b)        'Activate dropdown list.
    End Sub

    Private Sub cmbG3a_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbG3a.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, cmbG3a)        'Activate dropdown list.
    End Sub

    Private Sub cmbG3b_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbG3b.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Tab Then Exit Sub
        gp_ddkeyup(e, cmbG3b)        'Activate dropdown list.
    End Sub

#End Region

    ''' <summary>
    ''' Entering the second combo of a pair while it is still empty prefills it from the first. For
    ''' example, if cmb2a shows 1200 and cmb2b is blank, cmb2b becomes 1200 on focus. A value
    ''' already in cmb2b is never overwritten.
    ''' </summary>
    Private Sub cmb2b_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb2b.Enter
        On Error Resume Next
        If cmb2b.Text = "" Then
            cmb2b.Text = cmb2a.Text
        End If
    End Sub

    Private Sub cmb3b_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb3b.Enter
        On Error Resume Next
        If cmb3b.Text = "" Then
            cmb3b.Text = cmb3a.Text
        End If
    End Sub

    ''' <summary>
    ''' Same prefill rule for the Get-tab pair, copying cmbG2a into an empty cmbG2b.
    ''' </summary>
    Private Sub cmbG2b_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbG2b.Enter
        On Error Resume Next
        If cmbG2b.Text = "" Then
            cmbG2b.Text = cmbG2a.Text
        End If
    End Sub

    Private Sub cmbG3b_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbG3b.Enter
        On Error Resume Next
        If cmbG3b.Text = "" Then
            cmbG3b.Text = cmbG3a.Text
        End If
    End Sub

#End Region

#Region "Send Tab - Dependant Control Events"

    ''' <summary>
    ''' The order here matters. The index is stored first, so the helpers and any CheckedChanged
    ''' events raised while values are assigned address the newly selected row. The combos are
    ''' refilled for that item before its stored settings are fetched and pushed into the controls.
    ''' </summary>
    Private Sub lstSendItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSendItems.SelectedIndexChanged
        On Error Resume Next
        fi_CurrentSendItem = lstSendItems.SelectedIndex
        fp_FillSendCombos(fi_CurrentSendItem)
        fp_GetSendSettings(fi_CurrentSendItem)
        fp_AssignSendValues()
    End Sub

    ''' <summary>
    ''' Get-tab version of the sequence above, using fi_CurrentGetItem and the GET helpers in the
    ''' same order.
    ''' </summary>
    Private Sub lstGetItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstGetItems.SelectedIndexChanged
        On Error Resume Next
        fi_CurrentGetItem = lstGetItems.SelectedIndex
        fp_FillGetCombos(fi_CurrentGetItem)
        fp_GetGETSettings(fi_CurrentGetItem)
        fp_AssignGetValues()
    End Sub

    Private Sub chkDoNotSend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDoNotSend.CheckedChanged
        On Error Resume Next
        ' Column 10 of the current send row holds the do-not-send state. Checked is assigned
        ' directly, and with Option Strict Off it is converted implicitly to the array's element
        ' type.
        fs_SendValues(fi_CurrentSendItem, 10) = chkDoNotSend.Checked
    End Sub

    Private Sub chkIgnoreLastSyncDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIgnoreLastSyncDate.CheckedChanged

        On Error Resume Next
        ' Column 11 of the current send row holds the ignore-last-sync-date state, stored the same
        ' way as column 10.
        fs_SendValues(fi_CurrentSendItem, 11) = chkIgnoreLastSyncDate.Checked
    End Sub

    ''' <summary>
    ''' The three option buttons share this handler and write a code into column 12: Never gives
    ''' "1", Always gives "2", MostRecent gives "3". CheckedChanged fires both for the button being
    ''' cleared and for the one being set, so the buttons are tested in a fixed order instead of
    ''' using sender. If none is checked, the column is left as it was.
    ''' </summary>
    Private Sub optOverWrite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMostRecent.CheckedChanged, optAlways.CheckedChanged, optNever.CheckedChanged
        If optNever.Checked Then
            fs_SendValues(fi_CurrentSendItem, 12) = "1"
        ElseIf optAlways.Checked Then
            fs_SendValues(fi_CurrentSendItem, 12) = "2"
        ElseIf optMostRecent.Checked Then
            fs_SendValues(fi_CurrentSendItem, 12) = "3"
        End If
    End Sub

    ''' <summary>
    ''' The four paired combos get fixed widths on band 0: 140 for the first column and 220 for the
    ''' second. The shared color scheme is applied after the widths are set.
    ''' </summary>
    Private Sub comboGeneral_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmb2a.InitializeLayout, cmb2b.InitializeLayout, cmb3a.InitializeLayout, cmb3b.InitializeLayout
        With e.Layout.Bands(0)

            .Columns(0).Width = 140
            .Columns(1).Width = 220

        End With

        gp_SetColorScheme(sender, False, False, True, True, 10)

    End Sub
    ''' <summary>
    ''' These combos get only the shared color scheme, so their columns keep their default widths.
    ''' </summary>
    Private Sub ComboGeneral2_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbG3b.InitializeLayout, cmbG3a.InitializeLayout, cmbVendorBillSalesAcc.InitializeLayout, cmbVendorBillAPAcc.InitializeLayout, cmbG2b.InitializeLayout, cmbG2a.InitializeLayout, cmbPaymentCashAcct.InitializeLayout, cmbInvoiceGLAcct.InitializeLayout, cmbInvoiceArAcct.InitializeLayout, cmbActivityGLIncomeAcct.InitializeLayout, cmbActivityGLSalesAcct.InitializeLayout, cmbActivityCostSalesAcct.InitializeLayout, cmbActivityInventoryAcct.InitializeLayout
        gp_SetColorScheme(sender, False, False, True, True, 10)
    End Sub

#Region "Get- Dependant Tab Control Events"

    ''' <summary>
    ''' Get-tab column 10 holds the do-not-get state, written to the row chosen by
    ''' fi_CurrentGetItem.
    ''' </summary>
    Private Sub chkDoNotGet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDoNotGet.CheckedChanged
        On Error Resume Next
        fs_GetValues(fi_CurrentGetItem, 10) = chkDoNotGet.Checked
    End Sub

    Private Sub chkIgnoreLastSyncDateGet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIgnoreLastSyncDateGet.CheckedChanged
        On Error Resume Next
        ' Get-tab column 11 holds the ignore-last-sync-date state for the current get item.
        fs_GetValues(fi_CurrentGetItem, 11) = chkIgnoreLastSyncDateGet.Checked
    End Sub

    ''' <summary>
    ''' Uses the same codes as the send options: Never "1", Always "2", MostRecent "3", written into
    ''' column 12 of the current get row. If no button is checked, the stored value is kept.
    ''' </summary>
    Private Sub optOverwriteGet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMostRecentGet.CheckedChanged, optAlwaysGet.CheckedChanged, optNeverGet.CheckedChanged
        If optNeverGet.Checked Then
            fs_GetValues(fi_CurrentGetItem, 12) = "1"
        ElseIf optAlwaysGet.Checked Then
            fs_GetValues(fi_CurrentGetItem, 12) = "2"
        ElseIf optMostRecentGet.Checked Then
            fs_GetValues(fi_CurrentGetItem, 12) = "3"
        End If

    End Sub
#End Region
#End Region


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Dispatches on the toolbar tool key. Help opens the compiled help file under gsHelpFilePath
    ''' at a fixed topic ID. Save opens BQConn if it is closed, then checks the sync-settings-used
    ''' setting, which defaults to "0" when it is absent. Close closes the form. Any exception from
    ''' these steps is shown in a message box instead of propagating.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick

        Dim lngMsgBoxReturn As Integer
        Dim strCaption As String

        Try
            Select Case e.Tool.Key
                Case "Help"
                    Help.ShowHelp(Me.ActiveControl, gsHelpFilePath & "\BillQuick10.chm", HelpNavigator.TopicId, "322")
                Case "Save"
                    If BQConn.State = ConnectionState.Closed Then
                        BQConn.Open()
                    End If

                    'The below function gf_GetSettings is used to check the sync settings used key. If this key doesn't exist, then it is first time user using Peachtree.

                    If gf_GetSettings("PEACHT", "_SYNCSETTINGSUSED", BQConn, "0") <> "1" Then
                        ' The wait cursor is set before the confirmation prompt is built and
                        ' shown.
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        strCaption = "It seems you are using Peachtree integration for the first time." & vbNewLine
                        strCaption = strCaption & "To enable Peachtree integration, your data file needs to be upgraded." & vbNewLine
                        strCaption = strCaption & "Prior to upgrading your data file make sure no one is using BillQuick." & vbNewLine
                        strCaption = strCaption & "Please make sure all the forms are closed in your BillQuick. When ready, click on Yes."

                        lngMsgBoxReturn = MsgBox(strCaption, vbYesNo + vbQuestion, "Peachtree Accounting")

                        ' Any answer other than Yes abandons the whole save, so neither the
                        ' upgrade nor fp_SaveSettings runs.
                        If lngMsgBoxReturn <> vbYes Then Exit Sub

                        ' The database upgrade runs only on this first-use path. The settings are
                        ' then saved in the same click.
                        fp_updateDB()

                    End If
                    ' Reached on every Save once the flag reads "1", or right after the upgrade
                    ' has run.
                    fp_SaveSettings()
                Case "Close"
                    Me.Close()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Message")
        End Try
    End Sub

    ''' <summary>
    ''' Switching to the Send or Get tab with nothing selected picks the first item. That raises
    ''' SelectedIndexChanged, so the tab opens with item 0's settings loaded and a valid current
    ''' row. This assumes the list holds at least one item.
    ''' </summary>
    Private Sub UltraTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged
        Select Case e.Tab.Key
            Case "TabGeneral"
            Case "TabSend"
                If lstSendItems.SelectedItem Is Nothing Then
                    lstSendItems.SelectedIndex = 0
                End If
            Case "TabGet"
                If lstGetItems.SelectedItem Is Nothing Then
                    lstGetItems.SelectedIndex = 0
                End If
        End Select
    End Sub

    Private Sub UltraTabPageControl1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles UltraTabPageControl1.Paint

    End Sub

    Private Sub PeachVersion_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)

    End Sub

    Private Sub DirList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Opens the company dialog modally, passing it the application object and the txtCoName
    ''' control. Nothing is read back here after the dialog closes.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim frmComp As New frmCompany(pApplicaion, txtCoName)
        frmComp.ShowDialog()

    End Sub

    Private Sub txtCoName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCoName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The setup runs only while pApplicaion is Nothing, so once a version has been accepted, later
    ''' closes of this drop-down do nothing. The steps are: open the main connection, save the
    ''' chosen version under PEACHT/_VERSION, open the second connection, keep its application
    ''' object, load the company list, build the item lists and close everything. An exception at
    ''' any step shows the version prompt instead.
    ''' </summary>
    Private Sub cmbVersion_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVersion.DropDownClosed
        If pApplicaion Is Nothing Then
            Try
                Dim OpenConnection As New MakeConnections.clsConnection
                Dim blnResult As Boolean
                blnResult = OpenConnection.OpenBQConnection(True)
                If blnResult = False Then
                    Exit Sub
                Else

                    If BQConn.State = ConnectionState.Closed Then
                        BQConn.Open()
                    End If

                End If

                ' cnGlobal and BQConn now refer to the same connection object.
                cnGlobal = BQConn
                gf_WriteSettings("PEACHT", "_VERSION", cmbVersion.Text, BQConn)

                ' The version has already been written by this point, so a failure here leaves it
                ' saved. OpenBQConnection(False) is called and the handler stops, with pApplicaion
                ' still Nothing, so the next drop-down close tries again.
                If OpenConnection.OpenPTConnection() = False Then
                    OpenConnection.OpenBQConnection(False)
                    Exit Sub
                End If
                ' Setting pApplicaion is what makes later calls to this handler skip the setup
                ' block.
                pApplicaion = PTApplication
                Call LoadCompanyList("")

                ' The send and get lists use the same names at different positions. For example,
                ' EL is index 9 for send but 7 for get, with INV and PAYMENT moved up to 7 and 8
                ' on send, so the same index can name different items on the two tabs.
                fs_SendItemList(0) = "ACTIVITY"
                fs_SendItemList(1) = "EXPENSEITEM"
                fs_SendItemList(2) = "EMP"
                fs_SendItemList(3) = "VENDOR"
                fs_SendItemList(4) = "CLIENT"
                fs_SendItemList(5) = "PROJECT"
                fs_SendItemList(6) = "TE"
                fs_SendItemList(7) = "INV"
                fs_SendItemList(8) = "PAYMENT"
                fs_SendItemList(9) = "EL"
                fs_SendItemList(10) = "ACCOUNTS"
                fs_SendItemList(11) = "VENDORBILL"

                fs_GetItemList(0) = "ACTIVITY"
                fs_GetItemList(1) = "EXPENSEITEM"
                fs_GetItemList(2) = "EMP"
                fs_GetItemList(3) = "VENDOR"
                fs_GetItemList(4) = "CLIENT"
                fs_GetItemList(5) = "PROJECT"
                fs_GetItemList(6) = "TE"
                fs_GetItemList(7) = "EL"
                fs_GetItemList(8) = "INV"
                fs_GetItemList(9) = "PAYMENT"
                fs_GetItemList(10) = "ACCOUNTS"
                fs_GetItemList(11) = "VENDORBILL"

                ' Both connections are closed once the lists are built. Handlers that need BQConn
                ' later reopen it themselves when it is closed.
                OpenConnection.CloseBQConnection()
                OpenConnection.ClosePTConnection()
                BQConn.Close()

            Catch ex As Exception
                MessageBox.Show("Please select the Peachtree version that is installed on your system. For more information refer to help.", "BillQuick <--> Peachtree Integration 2007", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Exactly one of the two pickers is enabled. It is the employee combo when optEmp is checked,
    ''' otherwise the group combo.
    ''' </summary>
    Private Sub optEmp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEmp.CheckedChanged

        If optEmp.Checked = True Then
            cmbEmpPayroll.Enabled = True
            cmbEmpPayrollGroups.Enabled = False
        Else
            cmbEmpPayroll.Enabled = False
            cmbEmpPayrollGroups.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the current payroll combo values for one employee or for every member of a group. The
    ''' table is created on each click, and the error raised when it already exists is swallowed, so
    ''' repeated clicks are harmless. If neither option is checked, nothing is written.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        Dim OleDBCmd As New OleDb.OleDbCommand
        Dim strSql As String

        OleDBCmd.Connection = BQConn
        If BQConn.State = ConnectionState.Closed Then
            BQConn.Open()
        End If

        Dim rsTemp As DataTable

        Try
            strSql = "CREATE TABLE PTPayroll (EmployeeID VARCHAR(65), EntryType INT, PayrollItem  VARCHAR(95));"
            OleDBCmd.CommandText = strSql
            OleDBCmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        ' Blank or whitespace-only picker text stops the click with a prompt, before any rows are
        ' touched.
        If optEmp.Checked = True And Trim(cmbEmpPayroll.Text) = "" Then
            MsgBox("Please select the employee.", MsgBoxStyle.Information, "Message")
            Exit Sub
        End If
        If optEmpGroup.Checked = True And Trim(cmbEmpPayrollGroups.Text) = "" Then
            MsgBox("Please select the employee group.", MsgBoxStyle.Information, "Message")
            Exit Sub
        End If

        If optEmp.Checked = True Then
            ' For a single employee, the ID is cleaned first, which trims it and removes single
            ' quotes.
            Call subAddEmpSett(gf_CleanString2(Trim(cmbEmpPayroll.Text)))
        ElseIf optEmpGroup.Checked = True Then
            ' Quotes in the group ID are doubled for the SQL literal. Member IDs are then read
            ' from EmployeeGroupDetail, and the same eight items and flag are written for each
            ' one. A group with no members writes nothing.
            strSQL = "SELECT EmployeeID FROM EmployeeGroupDetail WHERE EGID = '" & Replace(Trim(cmbEmpPayrollGroups.Text), "'", "''") & "'"
            rsTemp = gf_GetDataTable(BQConn, strSQL, 1, 50000, 50000, True)

            If Not rsTemp Is Nothing Then
                If rsTemp.Rows.Count > 0 Then
                    For i As Integer = 0 To rsTemp.Rows.Count - 1
                        subAddEmpSett(rsTemp.Rows(i).Item("EmployeeID") & "")
                    Next
                End If
            End If
            rsTemp = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Replaces an employee's payroll settings. All existing rows for the ID are deleted, then nine
    ''' rows are inserted: EntryType 1 to 8 from cmbPayrollItems1 to 8, and EntryType 81 holding the
    ''' cmbFlag text. For example, ID O'Neil is written as O''Neil inside the literal, and an item
    ''' combo showing "_Add New ..." is stored as an empty string.
    ''' </summary>
    Private Sub subAddEmpSett(ByVal strEmpID As String)

        Dim i As Integer
        Dim OleDBCmd As New OleDb.OleDbCommand
        Dim strSql As String

        OleDBCmd.Connection = BQConn
        If BQConn.State = ConnectionState.Closed Then
            BQConn.Open()
        End If

        ' Single quotes are doubled once here, so every statement below can embed the ID in
        ' quotes.
        strEmpID = Replace(strEmpID, "'", "''")

        strSql = "DELETE FROM PTPayroll WHERE EmployeeID = '" & strEmpID & "';"
        OleDBCmd.CommandText = strSql
        OleDBCmd.ExecuteNonQuery()

        For i = 1 To 8

            strSql = "INSERT INTO PTPayroll (EmployeeID, EntryType, PayrollItem) VALUES("
            strSql = strSql & "'" & strEmpID & "'" & ","
            strSql = strSql & i & ","

            Select Case i
                Case 1
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems1.Text) & "');"

                Case 2
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems2.Text) & "');"

                Case 3
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems3.Text) & "');"

                Case 4
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems4.Text) & "');"

                Case 5
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems5.Text) & "');"

                Case 6
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems6.Text) & "');"

                Case 7
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems7.Text) & "');"

                Case 8
                    strSql = strSql & "'" & gf_CleanString2(cmbPayrollItems8.Text) & "');"

            End Select

            OleDBCmd.CommandText = strSql
            OleDBCmd.ExecuteNonQuery()
        Next

        strSql = "INSERT INTO PTPayroll (EmployeeID, EntryType, PayrollItem) VALUES("
        strSql = strSql & "'" & strEmpID & "'" & ",81,"
        strSql = strSql & "'" & gf_CleanString2(cmbFlag.Text) & "');"
        OleDBCmd.CommandText = strSql
        OleDBCmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Normalizes combo text for storage. Blank or whitespace-only input gives "", and the
    ''' placeholder "_Add New ..." (after trimming) also gives "". Anything else is trimmed and
    ''' stripped of single quotes, so "  O'Brien " becomes "OBrien".
    ''' </summary>
    Function gf_CleanString2(ByVal strInput As String) As String

        Dim strReturnStr As String
        If strInput.Trim = "" Then Return ""
        strInput = strInput.Trim
        If strInput = "_Add New ..." Then
            strReturnStr = ""
        Else
            strInput = strInput.Replace("'", "")
            strReturnStr = strInput
        End If

        gf_CleanString2 = strReturnStr

    End Function

    ''' <summary>
    ''' Shows an employee's stored payroll settings. All eight combos are first reset to
    ''' cmbDefaultPayroll's text and the flag to "Flag1", so any entry type with no stored row, or
    ''' with a null PayrollItem, keeps the default. Rows are then applied by EntryType, 1 to 8 and
    ''' 81, and other types are ignored. Errors go to gp_ErrHandler under this handler's label.
    ''' </summary>
    Private Sub cmbEmpPayroll_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEmpPayroll.AfterCloseUp

        On Error GoTo ClosePopUp_Error

        Dim strSelectedEmployee As String

        Dim lngLoopCounter As Integer
        Dim intEntryType As Integer
        Dim rsTemp As DataTable
        Dim strSQL As String

        strSelectedEmployee = cmbEmpPayroll.Text
        If strSelectedEmployee = "" Then Exit Sub

        cmbPayrollItems1.Text = cmbDefaultPayroll.Text
        cmbPayrollItems2.Text = cmbDefaultPayroll.Text
        cmbPayrollItems3.Text = cmbDefaultPayroll.Text
        cmbPayrollItems4.Text = cmbDefaultPayroll.Text
        cmbPayrollItems5.Text = cmbDefaultPayroll.Text
        cmbPayrollItems6.Text = cmbDefaultPayroll.Text
        cmbPayrollItems7.Text = cmbDefaultPayroll.Text
        cmbPayrollItems8.Text = cmbDefaultPayroll.Text
        cmbFlag.Text = "Flag1"

        ' The ID is cleaned the same way as when saving from the single-employee path, so the
        ' lookup matches the value stored there.
        strSelectedEmployee = gf_CleanString2(strSelectedEmployee)

        strSQL = "SELECT * FROM PTPayroll WHERE EmployeeID = '" & strSelectedEmployee & "';"

        rsTemp = gf_GetDataTable(BQConn, strSQL, 1, 50000, 50000, True)

        If Not rsTemp Is Nothing Then
            If rsTemp.Rows.Count > 0 Then
                For lngLoopCounter = 0 To rsTemp.Rows.Count - 1

                    ' A null EntryType ends the whole handler, so rows after it are not applied.
                    If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("EntryType")) Then Exit Sub
                    intEntryType = rsTemp.Rows(lngLoopCounter).Item("EntryType")

                    Select Case intEntryType

                        Case 1
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems1.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 2
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems2.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 3
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems3.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 4
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems4.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 5
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems5.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 6
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems6.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 7
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems7.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 8
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbPayrollItems8.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                        Case 81
                            If IsDBNull(rsTemp.Rows(lngLoopCounter).Item("PayrollItem")) = False Then
                                cmbFlag.Text = rsTemp.Rows(lngLoopCounter).Item("PayrollItem")
                            End If
                    End Select

                Next
            End If
        End If
        rsTemp = Nothing

        Exit Sub

ClosePopUp_Error:

        gp_ErrHandler(Err.Number, Err.Description, "cmbEmpPayroll_Closeup_Event", False)
    End Sub

    ''' <summary>
    ''' Shared layout for the payroll item, default and flag combos. The first column is sized to
    ''' the combo's own width so it fills the drop-down. sender is late-bound under Option Strict
    ''' Off, so DisplayLayout and Name are resolved at run time. Only cmbFlag also hides its column
    ''' headers.
    ''' </summary>
    Private Sub cmbDefaultPayroll_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbDefaultPayroll.InitializeLayout, cmbPayrollItems1.InitializeLayout, cmbPayrollItems2.InitializeLayout, cmbPayrollItems3.InitializeLayout, cmbPayrollItems4.InitializeLayout, cmbPayrollItems5.InitializeLayout, cmbPayrollItems6.InitializeLayout, cmbPayrollItems7.InitializeLayout, cmbPayrollItems8.InitializeLayout, cmbFlag.InitializeLayout

        Call gp_SetColorScheme(sender, False, False, False, False, 10)
        sender.DisplayLayout.Bands(0).Columns(0).Width = sender.Width

        If sender.Name = "cmbFlag" Then
            cmbFlag.DisplayLayout.Bands(0).ColHeadersVisible = False
        End If

    End Sub

    ''' <summary>
    ''' Sets captions on the employee list and marks EmployeeID as sorted ascending. The columns are
    ''' looked up by key, so the bound data must include EmployeeID, EmpFName and EmpLName.
    ''' </summary>
    Private Sub cmbEmpPayroll_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbEmpPayroll.InitializeLayout

        Dim ugCurrentBand As UltraWinGrid.UltraGridBand

        Call gp_SetColorScheme(sender, False, False, False, False, 10)

        With Me.cmbEmpPayroll                                  'Employee List
            ugCurrentBand = .DisplayLayout.Bands(0)

            ugCurrentBand.Columns("EmployeeID").Header.Caption = "Employee ID"
            ugCurrentBand.Columns("EmployeeID").SortIndicator = UltraWinGrid.SortIndicator.Ascending

            ugCurrentBand.Columns("EmpFName").Header.Caption = "First Name"
            ugCurrentBand.Columns("EmpLName").Header.Caption = "Last Name"

        End With

        ugCurrentBand = Nothing

    End Sub

    Private Sub cmbEmpPayrollGroups_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbEmpPayrollGroups.InitializeLayout

        Dim ugCurrentBand As UltraWinGrid.UltraGridBand

        Call gp_SetColorScheme(sender, False, False, False, False, 10)

        ' The two group columns each get half the combo width. Width / 2 is a Double and is
        ' converted on assignment, which rounds half to even, so a width of 175 gives 87.5, stored
        ' as 88.
        Me.cmbEmpPayrollGroups.DisplayLayout.Bands(0).Columns(0).Width = cmbEmpPayrollGroups.Width / 2
        Me.cmbEmpPayrollGroups.DisplayLayout.Bands(0).Columns(1).Width = cmbEmpPayrollGroups.Width / 2

        ugCurrentBand = Me.cmbEmpPayrollGroups.DisplayLayout.Bands(0)
        ' Column lookup by key requires the bound data to include EGID and EGName.
        ugCurrentBand.Columns("EGID").Header.Caption = "Group ID"
        ugCurrentBand.Columns("EGID").SortIndicator = UltraWinGrid.SortIndicator.Ascending
        ugCurrentBand.Columns("EGName").Header.Caption = "Group Name"
        ugCurrentBand = Nothing

    End Sub

End Class
End Namespace
