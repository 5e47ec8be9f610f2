' Form code for linking a chosen Peachtree company to the local BQ database: it lists companies,
' opens one, loads the Send, Get, account, payroll and version settings into the controls, and
' writes them back. Settings are read and written through gf_GetSettings and gf_WriteSettings
' under the "PEACHT" section on the shared BQConn connection. The form-level arrays fs_SendValues
' and fs_GetValues hold one row per sync item and one column per option, and fp_SaveSettings
' persists only the rows whose column 0 is "-1". cmdOpen_Click must run before saving, because it
' compares the selected company with the stored CompanyPath and clears old settings when they
' differ. fp_updateDB adds the link columns to the local tables that the sync uses.
#Region "Imports"
Imports System.IO
Imports System.Data.OleDb
Imports System
Imports System.Data.SqlClient

#End Region

Namespace BQSyncSettings
Partial Public Class clsSyncSettings
    Inherits System.Windows.Forms.Form

#Region "Dimension Section"

    ''' <summary>
    ''' Exports the accounts through the Peachtree exporter to ChartsOfAcct.csv in the startup
    ''' folder, reads that file back as a DataSet, then deletes it. Any exception is shown to the
    ''' user, and on failure this returns Nothing.
    ''' </summary>
    Private Function fp_GetChartsOfAcct() As DataSet
        Dim ls_Path As String
        Dim ls_SQL As String
        Dim lds_Results As DataSet
        Try
            Exporter = pApplicaion.CreateExporter(CType(14, PeachtreeAccounting.PeachwIEObj))

            With Exporter
                ' Exporter is a form-level object, so the field list is cleared to stop fields
                ' from an earlier export being carried into this file.
                .ClearExportFieldList()
                .AddToExportFieldList(0)
                .AddToExportFieldList(208)
                .AddToExportFieldList(1)
                .AddToExportFieldList(2)

                ' The Replace option matters when a failed earlier run left ChartsOfAcct.csv
                ' behind, because Kill below is skipped if the export or the read throws.
                .SetFileExistsOption(PeachtreeAccounting.peachwExpFileExistsOpt.peachwExpFileExists_Replace)
                .SetFilename(Application.StartupPath & "\ChartsOfAcct.csv")
                .SetFileType(PeachtreeAccounting.PeachwIEFileType.peachwIE_CSV) 'Export file as csv

                .SetIncludeHeadersFlag(1)

                ' Only rows whose filter field equals "Yes" are exported.
                .SetFilterValue(5, PeachtreeAccounting.PeachwIEFilterOperation.peachwIEOpEqualTo, "Yes", "Yes")
                .Export()

            End With
            ls_SQL = "SELECT * FROM ChartsOfAcct.csv"
            ' The startup folder is passed as the data source and the CSV file name is used as the
            ' table in the query.
            lds_Results = gf_GetDataSetFromCVSFile(Application.StartupPath, ls_SQL)
            ' The temporary file is deleted only after it has been read fully into the DataSet.
            Kill(Application.StartupPath & "\ChartsOfAcct.csv")
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "Message")
        End Try
        ' Lets the form process pending messages after the export, which blocks the UI while it
        ' runs.
        Application.DoEvents()
        ' If an exception was caught, lds_Results was never assigned and Nothing is returned.
        Return lds_Results
    End Function

    ''' <summary>
    ''' Adds one entry per company to txtCoName without clearing it first, so calling this twice
    ''' lists each company twice. An empty dirPath falls back to the application's DataPath.
    ''' </summary>
    Private Sub LoadCompanyList(Optional ByVal dirPath As String = "")
        Dim oWorkGroupInfo As Object
        Dim lCompaniesList As Object
        Dim lCompanyCounter As Long

        If dirPath = "" Then
            lCompaniesList = pApplicaion.GetCompanyInfoList(pApplicaion.DataPath)
        Else
            lCompaniesList = pApplicaion.GetCompanyInfoList(dirPath)
        End If


        ' The list is late-bound, so Count, Item and Path are resolved at run time. An empty list
        ' adds nothing.
        For lCompanyCounter = 0 To lCompaniesList.Count - 1
            oWorkGroupInfo = lCompaniesList.Item(lCompanyCounter)
            ' Use the GetCompanyInfoList( ) function to populate a list box or combobox with names of the companies on your computer in a specific location (aPath as String = vbNullString). The "Path" property (from the above coding) displays the company name. 
            txtCoName.Items.Add(oWorkGroupInfo.Path)
        Next
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch Ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens the company typed or picked in txtCoName and loads every tab from stored settings.
    ''' When that company differs from the saved CompanyPath, the old PEACHT settings are discarded
    ''' first.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click

        Dim ls_CompanyPath As String
        Dim ls_NewCompanyPath As String

        Try
            ' The stored path defaults to "", so the reset below also runs when no company has
            ' ever been saved. CompanyPath is written from txtCoName.Text in fp_SaveSettings, so
            ' until a save this check keeps seeing a change.
            If txtCoName.Text <> gf_GetSettings("PEACHT", "CompanyPath", BQConn, "") Then
                ' LIKE '%PEACHT%' removes every row whose ParamName contains PEACHT anywhere, not
                ' just rows that start with it.
                Dim strsql As String = "DELETE FROM BQSTable WHERE ParamName Like '%PEACHT%'"
                gf_ExecuteQueryScalar(strsql, BQConn)
                ' Rows 0 to 10 of fs_GetValues are reset, while row 11 keeps its values. The
                ' column layout matches fp_SaveSettings: 0 is the save flag, 1 to 3 are the date
                ' filter, 4 to 9 are the two field filters, 10 is DONOT, 11 is IGNORELAST, 12 is
                ' OVERWRITE, 13 is the last-sync text and 14 is the row-7 rule.
                For r As Integer = 0 To 10
                    ' "-1" marks the row for saving, so each reset row is written back with these
                    ' defaults on the next save.
                    fs_GetValues(r, 0) = "-1"
                    fs_GetValues(r, 1) = "False"
                    fs_GetValues(r, 2) = "01/01/1980"
                    fs_GetValues(r, 3) = "01/01/2010"
                    fs_GetValues(r, 4) = "False"
                    fs_GetValues(r, 5) = ""
                    fs_GetValues(r, 6) = ""
                    fs_GetValues(r, 7) = "False"
                    fs_GetValues(r, 8) = ""
                    fs_GetValues(r, 9) = ""
                    fs_GetValues(r, 10) = "0"
                    fs_GetValues(r, 11) = "0"
                    ' "2" is the overwrite choice that fp_AssignSendValues maps to optAlways.
                    fs_GetValues(r, 12) = "2"
                    fs_GetValues(r, 13) = "Never"
                    ' Only row 7 has the extra column 14, which fp_SaveSettings stores as
                    ' _EXPGETRULE.
                    If r = 7 Then
                        fs_GetValues(r, 14) = "Transfer Bills"
                    End If
                Next
                cmbG1a.Text = ""
                cmbG1b.Text = ""
                cmbG2a.Text = ""
                cmbG2b.Text = ""
                cmbG3a.Text = ""
                cmbG3b.Text = ""
                optG1a.Checked = True
                optG2a.Checked = True
                optG3a.Checked = True
            End If
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ls_CompanyPath = pApplicaion.CompanyPath
            ' A trailing backslash is added so that the text can be compared with CompanyPath. For
            ' example, "X\Co1" becomes "X\Co1\", and if that is already open, OpenCompany is
            ' skipped.
            ls_NewCompanyPath = txtCoName.Text.Trim & "\"
            If ls_CompanyPath <> ls_NewCompanyPath Then
                'Open the selected company in the BQPTLINK100.  
                pApplicaion.OpenCompany(txtCoName.Text)
            End If
            'Verify that the Company is open.  
            If pApplicaion.CompanyIsOpen Then
                'enable tabs
                UltraTabControl1.Tabs("TabGet").Enabled = True
                UltraTabControl1.Tabs("TabSend").Enabled = True

                ' fill sending combos and company specific settings from the tblSettings table.
                GrpActExpAccount.Enabled = True
                GrpInvoiceAcct.Enabled = True
                GrpPaymentAcct.Enabled = True

                fp_FillSendCombos(0)
                fp_GetSendSettings(0)
                fp_FillGetCombos(0)
                fp_GetGETSettings(0)
                ' CBool reads the "True" or "False" text that fp_SaveSettings writes with
                ' CStr(Checked). The default "False" covers a missing setting.
                ChkCostCodeAsActivity.Checked = CBool(gf_GetSettings("PEACHT", "COSTCODES_AS_ACTIVITY_EXPENSE_CODES", BQConn, "False"))

                ' The account combos are filled before fp_GetAccountSettings sets their Text.
                fp_FillAccountCombos()
                fp_FillPayrollSettings()
                fp_GetAccountSettings()
                fp_GetVersion()
            End If

            Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch Ex As Exception
            ' The cursor is restored on the error path too, because the Default assignment above
            ' is skipped when something throws.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "Message")
        End Try
    End Sub

#Region "Payroll Tab"

    ''' <summary>
    ''' Employee and payroll-item lists are bound before the stored default pay level is applied to
    ''' cmbDefaultPayroll.
    ''' </summary>
    Private Sub fp_FillPayrollSettings()
        fp_FillPayrollEmployee()
        fp_FillPayrollItems()
        Dim dt(2) As String
        Dim dr As DataRow
        ' Any failure while binding the three flag names is ignored, and the method still goes on
        ' to set the default payroll item.
        Try
            dt(0) = "Flag1"
            dt(1) = "Flag2"
            dt(2) = "Flag3"
            cmbFlag.DataSource = dt
        Catch ex As Exception
        End Try
        ' The stored default is "1", which matches the first row produced by fp_GetPayrollItems.
        cmbDefaultPayroll.Value = gf_GetSettings("PEACHT", "DefaultPayrollItem", BQConn, "1")
    End Sub

    ''' <summary>
    ''' All nine combos are bound to the same DataTable instance, so they all offer the same list of
    ''' pay levels.
    ''' </summary>
    Private Sub fp_FillPayrollItems()
        Dim dt As DataTable = fp_GetPayrollItems()
        cmbDefaultPayroll.DataSource = dt
        cmbPayrollItems1.DataSource = dt
        cmbPayrollItems2.DataSource = dt
        cmbPayrollItems3.DataSource = dt
        cmbPayrollItems4.DataSource = dt
        cmbPayrollItems5.DataSource = dt
        cmbPayrollItems6.DataSource = dt
        cmbPayrollItems7.DataSource = dt
        cmbPayrollItems8.DataSource = dt
    End Sub

    ''' <summary>
    ''' Builds pay levels 1 to 50 as strings in one column. Each integer is converted to text
    ''' because the column type is String, so row 1 holds "1".
    ''' </summary>
    Private Function fp_GetPayrollItems() As DataTable
        Dim dt As New DataTable
        Dim dr As DataRow
        dt.Columns.Add(New DataColumn("Pay Level", GetType(String)))
        Dim i As Integer
        For i = 1 To 50
            dr = dt.NewRow
            dr(0) = i
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Each query has its own Try, so a failure loading employees does not stop the groups loading.
    ''' A Nothing result leaves that combo's previous DataSource in place.
    ''' </summary>
    Private Sub fp_FillPayrollEmployee()
        Dim dt As DataTable
        Dim ls_SQL As String
        Try
            ' Only Employee rows with IsSub = 0 are listed.
            ls_SQL = "SELECT EmployeeID, EmpFName, EmpLName, Status FROM Employee WHERE IsSub = 0 ORDER BY EmployeeID;"
            dt = gf_GetDataTable(BQConn, ls_SQL, 1, 50000, 50000, True)
            If Not dt Is Nothing Then
                cmbEmpPayroll.DataSource = dt
            End If
            dt = Nothing
        Catch ex As Exception
        End Try
        Try
            ls_SQL = "SELECT EGID, EGName FROM EmployeeGroup ORDER BY EGID;"
            dt = gf_GetDataTable(BQConn, ls_SQL, 1, 50000, 50000, True)
            If Not dt Is Nothing Then
                cmbEmpPayrollGroups.DataSource = dt
            End If
            dt = Nothing
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Account Tab"

    ''' <summary>
    ''' On a company change the account combos, including the two vendor bill combos, are cleared.
    ''' </summary>
    Private Sub fp_GetAccountSettings()

        ' The stored path defaults to "", so with no saved company any non-empty selection takes
        ' the clearing branch.
        If txtCoName.Text <> gf_GetSettings("PEACHT", "CompanyPath", BQConn, "") Then
            cmbActivityGLIncomeAcct.Text = ""
            cmbActivityInventoryAcct.Text = ""
            cmbActivityGLSalesAcct.Text = ""
            cmbActivityCostSalesAcct.Text = ""
            cmbInvoiceArAcct.Text = ""
            cmbInvoiceGLAcct.Text = ""
            cmbPaymentCashAcct.Text = ""
            cmbVendorBillAPAcc.Text = ""
            cmbVendorBillSalesAcc.Text = ""
        Else
            ' These keys are the same ones fp_SaveSettings writes, and each reads as "" when it
            ' has never been saved.
            cmbActivityGLIncomeAcct.Text = gf_GetSettings("PEACHT", "_ACT_GLINCOME", BQConn, "")
            cmbActivityInventoryAcct.Text = gf_GetSettings("PEACHT", "_ACT_GLINVENTORY", BQConn, "")
            cmbActivityGLSalesAcct.Text = gf_GetSettings("PEACHT", "_ACT_GLSALES", BQConn, "")
            cmbActivityCostSalesAcct.Text = gf_GetSettings("PEACHT", "_ACT_GLCOSTSALES", BQConn, "")
            cmbInvoiceArAcct.Text = gf_GetSettings("PEACHT", "_INV_AR", BQConn, "")
            cmbInvoiceGLAcct.Text = gf_GetSettings("PEACHT", "_INV_GL", BQConn, "")
            cmbPaymentCashAcct.Text = gf_GetSettings("PEACHT", "_PAY_CASH", BQConn, "")
            cmbVendorBillAPAcc.Text = gf_GetSettings("PEACHT", "_VB_AP", BQConn, "")
            cmbVendorBillSalesAcc.Text = gf_GetSettings("PEACHT", "_VB_SALES", BQConn, "")
        End If

    End Sub

#End Region

#Region "Version Tab"

    Private Sub fp_GetVersion()
        ' Reads the value saved from cmbVersion, which is "" if it has never been saved.
        cmbVersion.Text = gf_GetSettings("PEACHT", "_VERSION", BQConn, "")
    End Sub

#End Region

#Region "Save Section"

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Adds the link columns that the sync relies on to the local tables.
    ''' </summary>
    Private Sub fp_updateDB()
        ' With Resume Next, any ALTER that fails, for example because the column already exists on
        ' a later run, is skipped and the next one still runs. Nothing is reported to the caller.
        On Error Resume Next
        Dim ls_ReturnedValue As Boolean
        Dim lo_Command As New OleDb.OleDbCommand
        Dim ls_SQL As String

        lo_Command.Connection = BQConn
        ls_ReturnedValue = CBool(gf_GetSettings("PEACHT", "COSTCODES_AS_ACTIVITY_EXPENSE_CODES", BQConn, "False"))

        'Add new GUID field to Activity table
        ls_SQL = "ALTER TABLE ACTIVITY ADD PTLinkID  GUID UNIQUE NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new GUID field to Client table
        ls_SQL = "ALTER TABLE Client ADD PTLinkID  GUID UNIQUE NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new VARCHAR field to Employee table
        ls_SQL = "ALTER TABLE Employee ADD PTLinkID  varchar(20)  NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new GUID field to Expense table
        ls_SQL = "ALTER TABLE Expense ADD PTLinkID  GUID UNIQUE NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new VARCHAR field to ExpenseLog table
        ls_SQL = "ALTER TABLE ExpenseLog ADD PTLinkID  varchar(20) NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new GUID field to ManInvDetail table
        ls_SQL = "ALTER TABLE ManInvDetail ADD PTLinkID  GUID NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new INT field to Payment table
        ls_SQL = "ALTER TABLE Payment ADD PTLinkID  INT NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new INT field to TransactionTable table
        ls_SQL = "ALTER TABLE TransactionTable ADD PTTransactionID  INT NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new VARCHAR field to Project table
        ls_SQL = "ALTER TABLE Project ADD PTLinkID  VARCHAR(65) NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new VARCHAR field to TimeEntry table
        ls_SQL = "ALTER TABLE TimeEntry ADD PTLinkID  varchar(20) NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new GUID field to TransactionTable table
        ls_SQL = "ALTER TABLE TransactionTable ADD PTLinkID  GUID NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

        'Add new SHORT field to Project table
        ls_SQL = "ALTER TABLE Project ADD IsPeachtreeProject  SHORT  NULL;"
        lo_Command.CommandText = ls_SQL
        lo_Command.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Writes the Send and Get grids, the account combos, the version and the payroll options to
    ''' the settings table. It has no error handling, so a failing write stops the method before the
    ''' success message.
    ''' </summary>
    Private Sub fp_SaveSettings()
        Dim ls_SQL As String
        Dim li_Count As Short
        'save send settings
        For li_Count = 0 To 11
            If fs_SendValues(li_Count, 0) = "-1" Then
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_DATEFILTER", fs_SendValues(li_Count, 1), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_DATEFROM", fs_SendValues(li_Count, 2), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_DATETO", fs_SendValues(li_Count, 3), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_F1ON", fs_SendValues(li_Count, 4), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_F1FROM", fs_SendValues(li_Count, 5), BQConn)
                ' When both the F1 on flag and the F1 from value are empty, column 6 is
                ' overwritten with "False" in the array before it is stored as F1TO. For example,
                ' "", "" and "5" are saved with F1TO set to "False".
                If fs_SendValues(li_Count, 4) = "" And fs_SendValues(li_Count, 5) = "" Then
                    fs_SendValues(li_Count, 6) = "False"
                End If
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_F1TO", fs_SendValues(li_Count, 6), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_F2ON", fs_SendValues(li_Count, 7), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_F2FROM", fs_SendValues(li_Count, 8), BQConn)
                ' The same rule applies to the second filter: empty columns 7 and 8 force column 9
                ' to "False".
                If fs_SendValues(li_Count, 7) = "" And fs_SendValues(li_Count, 8) = "" Then
                    fs_SendValues(li_Count, 9) = "False"
                End If
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_F2TO", fs_SendValues(li_Count, 9), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_DONOT", fs_SendValues(li_Count, 10), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_IGNORELAST", fs_SendValues(li_Count, 11), BQConn)
                gf_WriteSettings("PEACHT", fs_SendItemList(li_Count) & "_SEND_OVERWRITE", fs_SendValues(li_Count, 12), BQConn)
            End If
        Next
        'save get settings
        For li_Count = 0 To 11
            If fs_GetValues(li_Count, 0) = "-1" Then
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_DATEFILTER", fs_GetValues(li_Count, 1), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_DATEFROM", fs_GetValues(li_Count, 2), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_DATETO", fs_GetValues(li_Count, 3), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_F1ON", fs_GetValues(li_Count, 4), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_F1FROM", fs_GetValues(li_Count, 5), BQConn)
                If fs_GetValues(li_Count, 4) = "" And fs_GetValues(li_Count, 5) = "" Then
                    fs_GetValues(li_Count, 6) = "False"
                End If
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_F1TO", fs_GetValues(li_Count, 6), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_F2ON", fs_GetValues(li_Count, 7), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_F2FROM", fs_GetValues(li_Count, 8), BQConn)
                If fs_GetValues(li_Count, 7) = "" And fs_GetValues(li_Count, 8) = "" Then
                    fs_GetValues(li_Count, 9) = "False"
                End If
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_F2TO", fs_GetValues(li_Count, 9), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_DONOT", fs_GetValues(li_Count, 10), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_IGNORELAST", fs_GetValues(li_Count, 11), BQConn)
                gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_GET_OVERWRITE", fs_GetValues(li_Count, 12), BQConn)
                ' Row 7 of the Get grid also saves its column 14 rule, whose default is "Transfer
                ' Bills".
                If li_Count = 7 Then
                    gf_WriteSettings("PEACHT", fs_GetItemList(li_Count) & "_EXPGETRULE", fs_GetValues(li_Count, 14), BQConn)
                End If
            End If
        Next
        ' Saving the current company makes the next cmdOpen_Click with the same selection keep the
        ' stored settings instead of deleting them.
        gf_WriteSettings("PEACHT", "CompanyPath", txtCoName.Text, BQConn)

        gf_WriteSettings("PEACHT", "_ACT_GLINCOME", cmbActivityGLIncomeAcct.Text, BQConn)
        gf_WriteSettings("PEACHT", "_ACT_GLINVENTORY", cmbActivityInventoryAcct.Text, BQConn)
        gf_WriteSettings("PEACHT", "_ACT_GLSALES", cmbActivityGLSalesAcct.Text, BQConn)
        gf_WriteSettings("PEACHT", "_ACT_GLCOSTSALES", cmbActivityCostSalesAcct.Text, BQConn)
        gf_WriteSettings("PEACHT", "_INV_AR", cmbInvoiceArAcct.Text, BQConn)
        gf_WriteSettings("PEACHT", "_INV_GL", cmbInvoiceGLAcct.Text, BQConn)
        gf_WriteSettings("PEACHT", "_PAY_CASH", cmbPaymentCashAcct.Text, BQConn)
        ' Always set to "1" on save.
        gf_WriteSettings("PEACHT", "_SYNCSETTINGSUSED", "1", BQConn)
        gf_WriteSettings("PEACHT", "_VB_AP", cmbVendorBillAPAcc.Text, BQConn)
        gf_WriteSettings("PEACHT", "_VB_SALES", cmbVendorBillSalesAcc.Text, BQConn)
        gf_WriteSettings("PEACHT", "_VERSION", cmbVersion.Text, BQConn)
        gf_WriteSettings("PEACHT", "DefaultPayrollItem", cmbDefaultPayroll.Value, BQConn)
        gf_WriteSettings("PEACHT", "COSTCODES_AS_ACTIVITY_EXPENSE_CODES", CStr(ChkCostCodeAsActivity.Checked), BQConn)

        MsgBox("Data Saved Successfully!", MsgBoxStyle.Information, "Message")

    End Sub

#End Region

#Region "Assign Selected Item"

    ''' <summary>
    ''' Copies row fi_CurrentSendItem of fs_SendValues into the Send tab controls. Columns 1, 4, 7,
    ''' 10 and 11 are assigned to Boolean properties, so they must hold text that converts to
    ''' Boolean, such as "True" or "False".
    ''' </summary>
    Private Sub fp_AssignSendValues()
        Dim ls_Selected As String

        Opt1b.Checked = fs_SendValues(fi_CurrentSendItem, 1)
        ' The "a" option is checked explicitly because clearing the "b" option does not select its
        ' partner on its own.
        If Opt1b.Checked = False Then
            Opt1a.Checked = True
        End If
        cmb1a.Value = fs_SendValues(fi_CurrentSendItem, 2)
        cmb1b.Value = fs_SendValues(fi_CurrentSendItem, 3)

        Opt2b.Checked = fs_SendValues(fi_CurrentSendItem, 4)
        If Opt2b.Checked = False Then
            Opt2a.Checked = True
        End If

        cmb2a.Text = fs_SendValues(fi_CurrentSendItem, 5)
        cmb2b.Text = fs_SendValues(fi_CurrentSendItem, 6)

        Opt3b.Checked = fs_SendValues(fi_CurrentSendItem, 7)
        If Opt3b.Checked = False Then
            Opt3a.Checked = True
        End If

        cmb3a.Text = fs_SendValues(fi_CurrentSendItem, 8)
        cmb3b.Text = fs_SendValues(fi_CurrentSendItem, 9)

        chkDoNotSend.Checked = fs_SendValues(fi_CurrentSendItem, 10)
        chkIgnoreLastSyncDate.Checked = fs_SendValues(fi_CurrentSendItem, 11)
        ls_Selected = fs_SendValues(fi_CurrentSendItem, 12)

        ' "1" selects optNever. "2" and any other value, including "", select optAlways.
        Select Case ls_Selected
            Case "1"
                optNever.Checked = True
            Case "2"
                optAlways.Checked = True
            Case Else
                optAlways.Checked = True
        End Select
        ' Column 13 holds display text for the last sync, and the reset default is "Never".
        lblLastSyncSend.Text = fs_SendValues(fi_CurrentSendItem, 13)

    End Sub

#End Region

#End Region

End Class
End Namespace
