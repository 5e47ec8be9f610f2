' Drives a tabbed wizard that exports invoices to a LEDES file. StartWizard opens the shared OLE
' DB connection cnGlobal, works out the export file name and shows the form. The Load handler then
' fills the invoice grid and restores earlier choices from the registry. Toolbar clicks move
' between tabs, skipping tab 5, 6 or 7 when chkMapBQActCode, chkMapBQExpCode or
' chkMapCustomSettings is cleared, and fp_validateData checks each tab that Next reaches. Finish
' runs the export routine that matches _exportTo, and closing the form disposes cnGlobal.
Imports System.Data.OleDb

Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Routes toolbar clicks by tool key. Finish is disabled right after the export runs, so it
    ''' cannot start again until Next re-enables it on reaching the last tab.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UT.ToolClick
        Select Case e.Tool.Key
            Case "kHelp"
                Try
                    ' Opens help topic 183 from the path set in StartWizard; any failure, such as
                    ' a missing help file, is ignored.
                    Help.ShowHelp(Me.ActiveControl, gsHelpFilePath, System.Windows.Forms.HelpNavigator.TopicId, "183")
                Catch ex As Exception
                End Try
            Case "kCancel"
                Me.Close()
            Case "kPrevious"
                fp_Previous_Clicked()
            Case "kNext"
                fp_Next_clicked()
            Case "kFinish"
                cmdFinsh_Click()
                UT.Tools("kFinish").SharedProps.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Moves back one tab, or further when the tab behind was hidden by a cleared check box; i
    ''' counts how many tabs to step back. Example: from tab 8 with all three check boxes cleared, i
    ''' grows to 2, 3 and then 4, landing on tab 4.
    ''' </summary>
    Private Sub fp_Previous_Clicked()
        Dim i As Int16
        i = 1
        If tabBQTSWizard.SelectedTab.Index > 0 Then
            ' Only tabs above 4 can have hidden tabs (5, 6, 7) behind them; lower tabs always step
            ' back by exactly one.
            If tabBQTSWizard.SelectedTab.Index > 4 Then
                If tabBQTSWizard.SelectedTab.Index = 8 And Not chkMapCustomSettings.Checked Then
                    i = i + 1
                End If
                ' Index - i + 1 is one above the current candidate tab index - i; when it is 7 the
                ' candidate is tab 6, which is skipped if chkMapBQExpCode is cleared.
                If tabBQTSWizard.SelectedTab.Index - i + 1 = 7 And Not chkMapBQExpCode.Checked Then
                    i = i + 1
                End If
                ' Same test one tab lower: candidate tab 5 is skipped when chkMapBQActCode is
                ' cleared.
                If tabBQTSWizard.SelectedTab.Index - i + 1 = 6 And Not chkMapBQActCode.Checked Then
                    i = i + 1
                End If
                ' i starts at 1 and only grows, so the IIf always yields i.
                tabBQTSWizard.Tabs.Item(tabBQTSWizard.SelectedTab.Index - IIf(i = 0, 1, i)).Selected = True
            Else
                tabBQTSWizard.Tabs.Item(tabBQTSWizard.SelectedTab.Index - 1).Selected = True
            End If

            ' On the first tab there is nowhere earlier to go; on any other tab Next is available
            ' again and Finish is withdrawn because the last tab has been left.
            If tabBQTSWizard.SelectedTab.Index = 0 Then
                UT.Tools("kPrevious").SharedProps.Enabled = False
            Else
                UT.Tools("kNext").SharedProps.Enabled = True
                UT.Tools("kFinish").SharedProps.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of fp_Previous_Clicked: i counts tabs to step forward, growing past tab 5, 6 or 7
    ''' when its check box is cleared. Example: from tab 4 with all three cleared, i becomes 2, 3
    ''' and 4, landing on tab 8; from tab 5 with only chkMapBQExpCode cleared, i becomes 2 and the
    ''' wizard lands on tab 7.
    ''' </summary>
    Private Sub fp_Next_clicked()
        Dim i As Int16
        i = 1
        If tabBQTSWizard.SelectedTab.Index < tabBQTSWizard.Tabs.Count - 1 Then
            If tabBQTSWizard.SelectedTab.Index = 4 And Not chkMapBQActCode.Checked Then
                i = i + 1
            End If
            ' When index + i - 1 is 5 the candidate is tab 6, skipped if chkMapBQExpCode is
            ' cleared; the next test does the same for tab 7 and chkMapCustomSettings.
            If tabBQTSWizard.SelectedTab.Index + i - 1 = 5 And Not chkMapBQExpCode.Checked Then
                i = i + 1
            End If
            If tabBQTSWizard.SelectedTab.Index + i - 1 = 6 And Not chkMapCustomSettings.Checked Then
                i = i + 1
            End If
            tabBQTSWizard.Tabs.Item(tabBQTSWizard.SelectedTab.Index + IIf(i = 0, 1, i)).Selected = True

            ' Finish is offered only on the last tab.
            If tabBQTSWizard.SelectedTab.Index = tabBQTSWizard.Tabs.Count - 1 Then
                UT.Tools("kNext").SharedProps.Enabled = False
                UT.Tools("kFinish").SharedProps.Enabled = True
            Else
                UT.Tools("kNext").SharedProps.Enabled = True
                UT.Tools("kFinish").SharedProps.Enabled = False
            End If
            If tabBQTSWizard.SelectedTab.Index > 0 Then
                UT.Tools("kPrevious").SharedProps.Enabled = True
            End If
            ' Validation runs against the tab just reached, so its checks can send the wizard back
            ' to an earlier tab.
            fp_validateData()
        End If
    End Sub

    ''' <summary>
    ''' Sets APP_PATH, gsHelpFilePath, cnGlobal and strBQExpFile, which the other handlers read,
    ''' before showing the form. Any exception is shown in a message box, and since Me.Show comes
    ''' last the form then stays hidden.
    ''' </summary>
    Public Sub StartWizard()
        Try
            ' Folder of the running executable, without the trailing separator.
            APP_PATH = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar))
            gsHelpFilePath = APP_PATH & "\BILLQUICK10.chm"
            ' cnGlobal stays open for the life of the form and is disposed in the FormClosed
            ' handler.
            cnGlobal = New OleDb.OleDbConnection(gs_ConnectString)
            cnGlobal.Open()

            txtBQDatabase.Text = gs_DBDir

            ' Default name in the program folder, used only when the registry holds no saved
            ' BQExportFileName.
            strBQExpFile = APP_PATH & "\BQInvoicesToLedesExportData_" & Format(Now.Date, "MMddyyyy") & ".LDS"
            strBQExpFile = gf_GetRegSetting("BQ100", "BQLEDES", "BQExportFileName", strBQExpFile)

            ' Everything from the last "_" in the file name is replaced by "_", today's MMddyyyy
            ' date and ".lds". For example, "X\Data_old.lds" becomes "X\Data_" + today + ".lds".
            ' A file name with no "_" loses only its extension: "X_1\Data.lds" becomes
            ' "X_1\Data_" + today + ".lds".
            Dim iCut As Integer = strBQExpFile.LastIndexOf("_")
            If iCut <= strBQExpFile.LastIndexOfAny(New Char() {"\"c, "/"c}) Then iCut = strBQExpFile.Length - IO.Path.GetExtension(strBQExpFile).Length
            strBQExpFile = strBQExpFile.Remove(iCut, strBQExpFile.Length - iCut) & "_" & Format(Now.Date, "MMddyyyy") & ".lds"
            txtLedesExportDatafile.Text = strBQExpFile

            Me.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the company name and employer ID from the first Company row; an empty result leaves
    ''' both fields unchanged.
    ''' </summary>
    Private Sub ff_getCompanyDetail()
        Dim rs As New DataTable
        Dim qString As String
        Dim cName As String
        qString = "SELECT CoEmployerID, CoName FROM Company;"
        rs = gf_genericQueryExecute(qString, gs_ConnectString)
        If rs.Rows.Count > 0 Then
            If Not IsDBNull(rs.Rows(0).Item("CoName")) Then cName = rs.Rows(0).Item("CoName") Else cName = ""
            ' Names longer than 26 characters are cut to 25: a 30-character name keeps its first
            ' 25, while a 26-character name is kept whole.
            If cName.Length > 26 Then
                txtCoName.Text = cName.Substring(0, 25)
            Else
                txtCoName.Text = cName
            End If
            ' A null employer ID only prompts the user; txtEmployerID keeps whatever it held.
            If IsDBNull(rs.Rows(0).Item("CoEmployerID")) Then
                MsgBox("Please Specify the Company Employer ID for your Company", MsgBoxStyle.Information, "Message")
            Else
                txtEmployerID.Text = rs.Rows(0).Item("CoEmployerID")
            End If
        End If
    End Sub
    ''' <summary>
    ''' CreateSubKey opens the key under HKEY_CURRENT_USER when it exists and creates it otherwise,
    ''' so repeated saves overwrite the same named value.
    ''' </summary>
    Public Sub gp_WritetoReg(ByRef BufferString As String, ByRef TheKey As String, ByRef TheKeyValue As String)
        Dim RegCheck As Microsoft.Win32.RegistryKey
        RegCheck = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(BufferString)
        RegCheck.SetValue(TheKey, TheKeyValue)
        RegCheck.Close()
    End Sub
    ''' <summary>
    ''' Returns the first column of the first row as text, or an empty string for a blank query, a
    ''' null result or any error. On Error Resume Next lets a failed ExecuteScalar leave pScalar as
    ''' Nothing and pValue unset, which the final test turns into an empty string.
    ''' </summary>
    Private Function gf_ExecuteQueryScalar(ByVal pString As String, ByRef BQConn As OleDbConnection) As String
        Dim pValue As String
        Dim pItemCommand As OleDbCommand
        Dim pScalar As Object
        gf_ExecuteQueryScalar = ""
        If pString.Trim = "" Then Exit Function
        On Error Resume Next
        pItemCommand = New OleDbCommand
        With pItemCommand
            .Connection = BQConn
            .CommandType = CommandType.Text
            .CommandText = pString
        End With
        pScalar = pItemCommand.ExecuteScalar()
        pValue = pScalar.ToString()
        pItemCommand = Nothing
        If pValue = Nothing Or pValue = String.Empty Then pValue = ""
        gf_ExecuteQueryScalar = pValue
    End Function
    ''' <summary>
    ''' Releases the connection opened in StartWizard; the form is disposed in Finally even if that
    ''' fails.
    ''' </summary>
    Private Sub frmBilllQuickInvoicesToLedesExportMainWiz_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            If Not cnGlobal Is Nothing Then
                cnGlobal.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The check boxes restored here from the registry decide which optional tabs the navigation
    ''' methods skip.
    ''' </summary>
    Private Sub frmBQToIntuitPayRollMainWiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ar As Object
        gp_SetTabs(tabBQTSWizard)
        tabBQTSWizard.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        fp_fillGrid()
        ddtStartDate.DateTime = ff_MinDate()
        ddtEndDate.DateTime = ff_MaxDate()
        fp_fillClientCombo()
        fp_getDatasetGridmapping()
        ' Invoices passed in through gs_InvoiceString are added after the standard grid fill.
        If gs_InvoiceString IsNot Nothing Then
            fp_fillGridWithExternalInvoices()
        End If
        cmbClientID.Text = gf_GetRegSetting("BQ100", "BQLEDES", "ClientID", "")
        cmbExpClientID.Text = gf_GetRegSetting("BQ100", "BQLEDES", "cmbExpClientID", "")
        fp_CreateProjectTable()
        fp_fillProjectCombo(chkFixedProjects.Checked)

        ar = gf_GetfromReg(REGKEY, "TKFNAme")
        ' A missing or empty registry value becomes "False"; the resulting text is converted to
        ' the Boolean Checked property.
        uchkDisplayTimeKeeper.Checked = IIf(ar Is Nothing Or ar = "", "False", ar)
        ar = gf_GetfromReg(REGKEY, "MapCustomSettings")
        chkMapCustomSettings.Checked = IIf(ar Is Nothing Or ar = "", "False", ar)
        ar = gf_GetfromReg(REGKEY, "chkSalesTaxasSeperate")
        chkSalesTaxasSeperate.Checked = IIf(ar Is Nothing Or ar = "", "False", ar)
        ar = gf_GetfromReg(REGKEY, "chkMapBQActCode")
        chkMapBQActCode.Checked = IIf(ar Is Nothing Or ar = "", "False", ar)
        ar = gf_GetfromReg(REGKEY, "ChkActivityCodeTaskCode")
        ChkActivityCodeTaskCode.Checked = IIf(ar Is Nothing Or ar = "", "False", ar)
        txtSeperator.Text = gf_GetfromReg(REGKEY, "txtSeperator")
        ar = gf_GetfromReg(REGKEY, "chkMapBQExpCode")
        chkMapBQExpCode.Checked = IIf(ar Is Nothing Or ar = "", "False", ar)
        cmbClientMatterID.Text = gf_GetfromReg(REGKEY, "cmbClientMatterID")
        ' Defaults the matter ID source to "Client ID" when nothing was saved.
        If cmbClientMatterID.Text.Trim = "" Then
            cmbClientMatterID.Text = "Client ID"
        End If

        ' The radio buttons mirror _exportTo, which also picks the export routine in
        ' cmdFinsh_Click; any other value leaves them as they were.
        Select Case _exportTo
            Case ExportFormat.LEDES1998B
                rd19998B.Checked = True
                rd2kXML.Checked = Not rd19998B.Checked
            Case ExportFormat.K2XML
                rd19998B.Checked = False
                rd2kXML.Checked = Not rd19998B.Checked
        End Select
    End Sub

    ''' <summary>
    ''' Loads one row per invoice number into gridInvoices. Rows are grouped by TransactionInvNum,
    ''' bill amounts are summed and other columns take Max (Min for TransactionJointInv). Invoice
    ''' number '0', drafts and rows with a non-empty PayID are left out, and chkJtInvOnly adds a
    ''' filter for TransactionJointInv &lt;&gt; 0.
    ''' </summary>
    Private Sub fp_fillGrid()
        Dim sQuery As String
        Dim rs As DataTable
        sQuery = ""
        If chkJtInvOnly.Checked = False Then
            If gs_DataProvider = "JET" Then
                sQuery = _
                    "SELECT Max(transactionTable.TransactionInvNum) AS TransactionInvNum,Max(TransactionTable.EmployeeID) AS EmployeeID, " & _
                    "Max(transactionTable.TransactionInvDateFrom) AS TransactionInvDateFrom, Sum(transactionTable.TransactionInvBillAmt) AS TransactionInvBillAmt, " & _
                    "Max(transactionTable.TransactionInvDateTo) AS TransactionInvDateTo, Max(transactionTable.ClientID) AS ClientID, " & _
                    "Max(transactionTable.InvoiceDate) AS InvoiceDate, Max(transactionTable.ProjectID) AS ProjectID, " & _
                    "Max(transactionTable.TransactionID) AS TransactionID, MIN(transactionTable.TransactionJointInv) AS TransactionJointInv"

                ' In Jet SQL the two Chr(34) characters form an empty string literal, so PayID
                ' must be empty or null.
                sQuery = sQuery & ", Max(transactionTable.InvRetainerAmtApplied) AS InvRetainerAmtApplied  " & _
                                " FROM transactionTable WHERE (((transactionTable.TransactionInvNum)<>'0')) " & _
                                "And (transactionTable.IsDraft=0 Or transactionTable.IsDraft Is Null) And (transactionTable.PayID=" & Chr(34) & _
                                Chr(34) & " Or transactionTable.PayID Is Null) GROUP BY transactionTable.TransactionInvNum;"

            ElseIf gs_DataProvider = "SQL" Then
                ' SQL Server form: TransactionID and PayID are converted to VARCHAR(40) before Max
                ' and before the empty-string test.
                sQuery = "SELECT Max(transactionTable.TransactionInvNum) AS TransactionInvNum,Max(TransactionTable.EmployeeID) AS EmployeeID, " & _
                    "Max(transactionTable.TransactionInvDateFrom) AS TransactionInvDateFrom, Sum(transactionTable.TransactionInvBillAmt) AS TransactionInvBillAmt, " & _
                    "Max(transactionTable.TransactionInvDateTo) AS TransactionInvDateTo, Max(transactionTable.ClientID) AS ClientID, " & _
                    "Max(transactionTable.InvoiceDate) AS InvoiceDate, Max(transactionTable.ProjectID) AS ProjectID, " & _
                    "Max(CONVERT(VARCHAR(40),transactionTable.TransactionID)) AS TransactionID, MIN(transactionTable.TransactionJointInv) AS TransactionJointInv"

                sQuery = sQuery & ", Max(transactionTable.InvRetainerAmtApplied) AS InvRetainerAmtApplied  " & _
                                " FROM transactionTable WHERE (((transactionTable.TransactionInvNum)<>'0')) " & _
                                         "AND (IsDraft = 0 OR IsDraft Is Null) AND (CONVERT(VARCHAR(40),PayID) is NULL  OR CONVERT(VARCHAR(40),PayID)='' )  " & _
                                         "GROUP BY transactionTable.TransactionInvNum;"
            End If

        Else
            If gs_DataProvider = "JET" Then
                sQuery = "SELECT Max(transactionTable.TransactionInvNum) AS TransactionInvNum,Max(TransactionTable.EmployeeID) AS EmployeeID, " & _
                               "Max(transactionTable.TransactionInvDateFrom) AS TransactionInvDateFrom, Sum(transactionTable.TransactionInvBillAmt) AS TransactionInvBillAmt, " & _
                               "Max(transactionTable.TransactionInvDateTo) AS TransactionInvDateTo, Max(transactionTable.ClientID) AS ClientID, " & _
                               "Max(transactionTable.InvoiceDate) AS InvoiceDate, Max(transactionTable.ProjectID) AS ProjectID, " & _
                               "Max(transactionTable.TransactionID) AS TransactionID, MIN(transactionTable.TransactionJointInv) AS TransactionJointInv,"

                sQuery = sQuery & " Max(transactionTable.InvRetainerAmtApplied) AS InvRetainerAmtApplied " & _
                                   " FROM transactionTable WHERE (((transactionTable.TransactionInvNum)<>'0')) " & _
                                                                "And (transactionTable.IsDraft=0 Or transactionTable.IsDraft Is Null) And (transactionTable.PayID=" & Chr(34) & Chr(34) & " Or transactionTable.PayID Is Null) AND (transactionTable.TransactionJointInv<>0) GROUP BY transactionTable.TransactionInvNum;"

            ElseIf gs_DataProvider = "SQL" Then
                sQuery = "SELECT Max(transactionTable.TransactionInvNum) AS TransactionInvNum,Max(TransactionTable.EmployeeID) AS EmployeeID, " & _
                              "Max(transactionTable.TransactionInvDateFrom) AS TransactionInvDateFrom, Sum(transactionTable.TransactionInvBillAmt) AS TransactionInvBillAmt, " & _
                              "Max(transactionTable.TransactionInvDateTo) AS TransactionInvDateTo, Max(transactionTable.ClientID) AS ClientID, " & _
                              "Max(transactionTable.InvoiceDate) AS InvoiceDate, Max(transactionTable.ProjectID) AS ProjectID, " & _
                              "Max(CONVERT(VARCHAR(40),transactionTable.TransactionID)) AS TransactionID, MIN(transactionTable.TransactionJointInv) AS TransactionJointInv,"

                sQuery = sQuery & " Max(transactionTable.InvRetainerAmtApplied) AS InvRetainerAmtApplied" & _
                                  " FROM transactionTable WHERE (((transactionTable.TransactionInvNum)<>'0')) " & _
                                              "AND (IsDraft = 0 OR IsDraft Is Null) AND (CONVERT(VARCHAR(40),PayID) is NULL  OR CONVERT(VARCHAR(40),PayID)='' ) AND (transactionTable.TransactionJointInv<>0)  GROUP BY transactionTable.TransactionInvNum;"
            End If
        End If

        ' Any gs_DataProvider other than JET or SQL leaves sQuery empty when it reaches
        ' gf_genericQueryExecute.
        rs = New DataTable
        rs = gf_genericQueryExecute(sQuery, gs_ConnectString)
        gridInvoices.DataSource = rs
    End Sub

    Private Sub tabBQTSWizard_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabBQTSWizard.SelectedTabChanged
    End Sub
    ''' <summary>
    ''' Checks the tab just selected by fp_Next_clicked; tabs with an empty case need no check.
    ''' </summary>
    Private Sub fp_validateData()
        Select Case tabBQTSWizard.SelectedTab.Key
            Case "kWelcome"
            Case "kSelectDB"
            Case "kCoName1"
                ' An empty file name sends the user back to kSelectDB; otherwise it becomes
                ' strBQExpFile and is saved for the next run. Company details are loaded in both
                ' cases.
                If txtLedesExportDatafile.Text <> "" Then
                    strBQExpFile = txtLedesExportDatafile.Text
                    If strBQExpFile = "" Or IsDBNull(strBQExpFile) Then
                        MessageBox.Show("Please specify the file name to export data.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        tabBQTSWizard.Tabs.Item("kSelectDB").Selected = True
                    Else
                        gp_WritetoReg(REGKEY, "BQExportFileName", strBQExpFile)
                    End If
                Else
                    MessageBox.Show("Please specify the file name to export data.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tabBQTSWizard.Tabs.Item("kSelectDB").Selected = True
                End If
                Call ff_getCompanyDetail()
            Case "kInvoice"
            Case "kMapAC"
            Case "kCustomSettings"
            Case "kFinish"
                ' With chkInvNo checked, at least one grid row must be selected; otherwise the
                ' wizard returns to kInvoice with Next on and Finish off.
                If chkInvNo.Checked Then
                    If gridInvoices.Selected.Rows.Count < 1 Then
                        MessageBox.Show("You have not selected any invoice(s).", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        tabBQTSWizard.Tabs.Item("kInvoice").Selected = True
                        UT.Tools("kFinish").SharedProps.Enabled = False
                        UT.Tools("kNext").SharedProps.Enabled = True
                        txtEmployerID.Focus()
                    End If
                End If
                fp_finish()
        End Select
    End Sub
    ''' <summary>
    ''' Saves the client selections, ignoring registry errors, and sets the finish page text; the
    ''' export itself runs only when Finish is clicked.
    ''' </summary>
    Private Sub fp_finish()
        Try
            gp_WritetoReg(REGKEY, "ClientID", cmbClientID.Text)
            gp_WritetoReg(REGKEY, "cmbExpClientID", cmbExpClientID.Text)
        Catch ex As Exception
        End Try
        lblFinishMessage.Text = "Finish!"
        lblDoneMessage.Visible = False
        lblFinishMessageBody.Visible = True
        lblBQExportDataFilePath.Text = "The location of your LEDES export data file is : " & strBQExpFile
    End Sub
    ''' <summary>
    ''' Runs the export that matches _exportTo; any other value exports nothing.
    ''' </summary>
    Private Sub cmdFinsh_Click()
        Select Case _exportTo
            Case ExportFormat.K2XML
                ExportLEDES2KXML()
            Case ExportFormat.LEDES1998B
                ExportLedes1998B()
        End Select
    End Sub
End Class
