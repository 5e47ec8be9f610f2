' Drives the "get" side of a sync-settings form: for the chosen item type it fills filter combos
' with lists exported from the accounting application, loads that item's stored settings into the
' controls, and writes later edits back. fp_FillGetCombos uses fs_GetItemList to pick a data
' source and a group layout. fp_AssignGetValues copies slots of fs_GetValues for fi_CurrentGetItem
' into the controls. Each Get helper exports fields through the shared Exporter to a CSV file in
' the startup folder, reads it back with gf_GetDataSetFromCVSFile, then deletes it. Change
' handlers use each control's Tag as a slot index, so fs_GetValues and fs_SendValues follow edits
' as they happen.
Option Strict Off
Option Explicit On

Imports PeachtreeAccounting
Imports Infragistics.Win.UltraWinGrid
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient

Namespace BQSyncSettings
Partial Public Class clsSyncSettings
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Loads slots 1 to 13 of the current get item into the controls. Setting Checked, Value or
	''' Text fires the change handlers below, which write back by Tag, so loading can also rewrite
	''' slots with whatever the controls accept.
	''' </summary>
	Private Sub fp_AssignGetValues()

        ' CBool needs text such as True, False or a number here, or it raises an error. When the
        ' value is False, the "a" option is checked instead, and its handler then sets the enabled
        ' state of the paired combos.
        optG1b.Checked = CBool(fs_GetValues(fi_CurrentGetItem, 1))
        If optG1b.Checked = False Then
            optG1a.Checked = True
        End If
        ' G1 combos are loaded by Value while the G2 and G3 combos use Text, matching what their
        ' TextChanged handlers store.
        cmbG1a.Value = fs_GetValues(fi_CurrentGetItem, 2)
        cmbG1b.Value = fs_GetValues(fi_CurrentGetItem, 3)

        optg2b.Checked = CBool(fs_GetValues(fi_CurrentGetItem, 4))
        If optg2b.Checked = False Then
            optG2a.Checked = True
        End If
        cmbG2a.Text = fs_GetValues(fi_CurrentGetItem, 5)
        cmbG2b.Text = fs_GetValues(fi_CurrentGetItem, 6)

        optG3b.Checked = CBool(fs_GetValues(fi_CurrentGetItem, 7))
        If optG3b.Checked = False Then
            optG3a.Checked = True
        End If

        cmbG3a.Text = fs_GetValues(fi_CurrentGetItem, 8)
        cmbG3b.Text = fs_GetValues(fi_CurrentGetItem, 9)

        chkDoNotGet.Checked = CBool(fs_GetValues(fi_CurrentGetItem, 10))
        chkIgnoreLastSyncDateGet.Checked = CBool(fs_GetValues(fi_CurrentGetItem, 11))

        ' Slot 12 selects one of three options: "1" checks optNeverGet, "2" checks optAlwaysGet,
        ' and any other value, including an empty slot, checks optMostRecentGet.
        Select Case fs_GetValues(fi_CurrentGetItem, 12)
            Case "1"
                optNeverGet.Checked = True
            Case "2"
                optAlwaysGet.Checked = True
            Case Else
                optMostRecentGet.Checked = True
        End Select

        ' Slot 13 is only displayed; no handler in this class writes it back.
        lblLastSyncGet.Text = fs_GetValues(fi_CurrentGetItem, 13)

	End Sub

    ''' <summary>
    ''' Lays out the get filters for the item type named by fs_GetItemList(ItemNumber). The list
    ''' types (accounts through jobs) bind both G2 combos to a newly exported, sorted view, move
    ''' GrpG2 into GrpG1's place and hide GrpG1. The date types (TE through VENDORBILL) hide GrpG2
    ''' and show GrpG1. A name with no matching case leaves only the two defaults below.
    ''' </summary>
    Private Sub fp_FillGetCombos(ByVal ItemNumber As Short)

        ' Defaults applied before the Select Case; most cases then override the visibility.
        GrpG2.Visible = True
        GrpG3.Visible = False
        Select Case fs_GetItemList(ItemNumber)

            Case "ACCOUNTS"
                ' Clearing the cached view first means the If below always runs, so the view is
                ' rebuilt from a new export every time this item is shown.
                dtAccount = Nothing
                If dtAccount Is Nothing Then
                    dtAccount = New DataView(fp_GetChartsOfAcct.Tables(0))
                    dtAccount.Sort = "Account ID"
                End If

                ' Both combos are unbound and then bound to the same view, so they list identical
                ' rows. Setting Nothing first drops the previous item's binding.
                cmbG2a.DataSource = Nothing
                cmbG2b.DataSource = Nothing
                cmbG2a.DataSource = dtAccount
                cmbG2b.DataSource = dtAccount

                'Hide some unwanted fields...
                cmbG2a.DisplayLayout.Bands(0).Columns(3).Hidden = True
                cmbG2b.DisplayLayout.Bands(0).Columns(3).Hidden = True

                GrpG2.Text = "Account Filters:"
                GrpG1.Text = "Last Modified Filters:"
                chkDoNotGet.Text = "Do Not Get Charts of Account"
                ' GrpG2 takes GrpG1's position because GrpG1 is hidden for list types. The date
                ' cases never move it back, but they hide GrpG2 anyway.
                GrpG2.Top = GrpG1.Top
                GrpG1.Visible = False

            Case "ACTIVITY"

                dtGActivity = Nothing
                If dtGActivity Is Nothing Then
                    ' Activity and expense items come from the same export and are split by Item
                    ' Class: class 6 goes here, and the expense case takes every other class.
                    dtGActivity = New DataView(GetAct().Tables(0))
                    dtGActivity.Sort = "Item ID"
                    dtGActivity.RowFilter = "[Item Class]=6"
                End If

                cmbG2a.DataSource = Nothing
                cmbG2b.DataSource = Nothing

                cmbG2a.DataSource = dtGActivity
                cmbG2b.DataSource = dtGActivity

                'Hide some unwanted fields...
                cmbG2a.DisplayLayout.Bands(0).Columns(2).Hidden = True
                cmbG2b.DisplayLayout.Bands(0).Columns(2).Hidden = True

                GrpG2.Text = "Item Filters:"
                GrpG1.Text = "Last Modified Filters:"
                chkDoNotGet.Text = "Do Not Get Activity Codes"
                GrpG2.Top = GrpG1.Top
                GrpG1.Visible = False


            Case "EXPENSEITEM"
                dtGExpense = Nothing
                If dtGExpense Is Nothing Then
                    dtGExpense = New DataView(GetAct().Tables(0))
                    dtGExpense.Sort = "Item ID"
                    dtGExpense.RowFilter = "[Item Class]<>6"
                End If

                cmbG2a.DataSource = Nothing
                cmbG2b.DataSource = Nothing

                cmbG2a.DataSource = dtGExpense
                cmbG2b.DataSource = dtGExpense

                'Hide some unwanted fields...
                cmbG2a.DisplayLayout.Bands(0).Columns(2).Hidden = True
                cmbG2b.DisplayLayout.Bands(0).Columns(2).Hidden = True

                GrpG2.Text = "Expense Item Filters:"
                GrpG1.Text = "Last Modified Filters:"
                chkDoNotGet.Text = "Do Not Get Expense Codes"
                GrpG2.Top = GrpG1.Top
                GrpG1.Visible = False

            Case "EMP"
                dtGEmp = Nothing
                If dtGEmp Is Nothing Then
                    dtGEmp = New DataView(GetEmp().Tables(0))
                    dtGEmp.Sort = "Employee ID"
                End If

                cmbG2a.DataSource = Nothing
                cmbG2b.DataSource = Nothing

                cmbG2a.DataSource = dtGEmp
                cmbG2b.DataSource = dtGEmp

                GrpG2.Text = "Employee Filters:"
                GrpG1.Text = "Last Modified Filters:"
                chkDoNotGet.Text = "Do Not Get Employees"
                GrpG2.Top = GrpG1.Top
                GrpG1.Visible = False

            Case "VENDOR"
                dtGVendor = Nothing
                If dtGVendor Is Nothing Then
                    dtGVendor = New DataView(GetVen().Tables(0))
                    dtGVendor.Sort = "Vendor id"

                End If

                cmbG2a.DataSource = Nothing
                cmbG2b.DataSource = Nothing

                cmbG2a.DataSource = dtGVendor
                cmbG2b.DataSource = dtGVendor

                GrpG2.Text = "Vendor Filters:"
                GrpG1.Text = "Last Modified Filters:"
                chkDoNotGet.Text = "Do Not Get Vendors"
                GrpG2.Top = GrpG1.Top
                GrpG1.Visible = False

            Case "CLIENT"
                dtGClient = Nothing
                If dtGClient Is Nothing Then
                    dtGClient = New DataView(GetClient().Tables(0))
                    dtGClient.Sort = "Customer ID"
                End If

                cmbG2a.DataSource = Nothing
                cmbG2b.DataSource = Nothing

                cmbG2a.DataSource = dtGClient
                cmbG2b.DataSource = dtGClient

                GrpG2.Text = "Client Filters:"
                GrpG1.Text = "Last Modified Filters:"
                chkDoNotGet.Text = "Do Not Get Clients"
                GrpG2.Top = GrpG1.Top
                GrpG1.Visible = False

            Case "PROJECT"

                dtGProject = Nothing
                If dtGProject Is Nothing Then
                    ' Job rows are collapsed to one row per Job ID before they are viewed. For
                    ' example, (J1, A), (J1, B), (J2, C) become J1 with the first description
                    ' returned for it, and (J2, C).
                    dtGProject = New DataView(SelectDistinct("DistinctJob", GetJob().Tables(0), "Job ID", "Job Description"))
                    dtGProject.Sort = "Job ID"

                End If

                cmbG2a.DataSource = Nothing
                cmbG2b.DataSource = Nothing

                cmbG2a.DataSource = dtGProject
                cmbG2b.DataSource = dtGProject

                GrpG2.Text = "Job Filters:"
                GrpG1.Text = "Last Modified Filters:"
                chkDoNotGet.Text = "Do Not Get Jobs"
                GrpG2.Top = GrpG1.Top
                GrpG1.Visible = False

            ' For date-only types GrpG1 is shown again, since list types hide it, and GrpG2 is
            ' hidden. This case relies on the GrpG3 default set above.
            Case "TE"

                GrpG1.Text = "Time Entry Date Filters:"
                GrpG2.Visible = False
                chkDoNotGet.Text = "Do Not Get Time Entries"
                GrpG1.Visible = True
            Case "INV"
                GrpG1.Text = "Invoice Date Filters:"
                GrpG2.Visible = False
                GrpG3.Visible = False
                chkDoNotGet.Text = "Do Not Get Invoices"
                GrpG1.Visible = True
            Case "PAYMENT"
                GrpG1.Text = "Payment Date Filters:"
                GrpG2.Visible = False
                GrpG3.Visible = False
                chkDoNotGet.Text = "Do Not Get Payments"
                GrpG1.Visible = True
            Case "EL"
                GrpG1.Text = "Expense Date Filters:"
                GrpG2.Visible = False
                GrpG3.Visible = False
                chkDoNotGet.Text = "Do Not Get Expenses"
                GrpG1.Visible = True

            Case "VENDORBILL"
                GrpG1.Text = "VendorBill Date Filters:"
                GrpG2.Visible = False
                GrpG3.Visible = False
                chkDoNotGet.Text = "Do Not Get VendorBills"
                GrpG1.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Exports three fields of the item list to Act.csv, replacing any earlier file. The header row
    ''' is included so the read-back can supply the named columns the views sort and filter on. The
    ''' result is assigned before the delete, so a Kill failure, which the empty Catch swallows,
    ''' does not lose the data.
    ''' </summary>
    Private Function GetAct() As DataSet

        Exporter = pApplicaion.CreateExporter(CType(17, PeachwIEObj))
        With Exporter
            .ClearExportFieldList()
            .AddToExportFieldList(0)
            .AddToExportFieldList(1)
            .AddToExportFieldList(2)
            .SetFileExistsOption(peachwExpFileExistsOpt.peachwExpFileExists_Replace)
            .SetFilename(Application.StartupPath & "\Act.csv")
            .SetFileType(PeachwIEFileType.peachwIE_CSV)
            .SetIncludeHeadersFlag(1)
            ' DoEvents lets pending window messages run before the export starts.
            Application.DoEvents()
            .Export()
        End With
        Dim strDS As String
        strDS = "SELECT * FROM Act.csv"
        GetAct = gf_GetDataSetFromCVSFile(Application.StartupPath, strDS)

        Try
            Kill(Application.StartupPath & "\Act.csv")

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Follows the same export, read and delete pattern for jobs, but sets no file-exists option.
    ''' writeSchema("Project") runs between the export and the query, so whatever it writes is in
    ''' place when Project.csv is read.
    ''' </summary>
    Private Function GetJob() As DataSet
        Exporter = pApplicaion.CreateExporter(CType(22, PeachwIEObj))
        With Exporter
            .ClearExportFieldList()
            .AddToExportFieldList(0)
            .AddToExportFieldList(1)
            .AddToExportFieldList(17)
            .SetFilename(Application.StartupPath & "\Project.csv")
            .SetFileType(PeachwIEFileType.peachwIE_CSV)
            .SetIncludeHeadersFlag(1)
            Application.DoEvents()
            .Export()
        End With
        Dim strDS As String
        strDS = "SELECT * FROM Project.csv"
        writeSchema("Project")
        GetJob = gf_GetDataSetFromCVSFile(Application.StartupPath, strDS)

        Try
            Kill(Application.StartupPath & "\Project.csv")

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Builds a new table with one row per distinct FieldName value, plus FieldName2 taken from the
    ''' first row of each run when it is given. Select("", FieldName) sorts the rows so equal values
    ''' are adjacent. A row is added only when its value differs from the previous one. LastValue
    ''' starts as Nothing, so the first row always counts. An empty source gives a table with only
    ''' its columns.
    ''' </summary>
    Private Function SelectDistinct(ByVal TableName As String, ByVal SourceTable As DataTable, ByVal FieldName As String, Optional ByVal FieldName2 As String = "") As DataTable
        Dim dt As New DataTable(TableName)
        Dim dr As DataRow
        dt.Columns.Add(FieldName, SourceTable.Columns(FieldName).DataType)
        dt.Columns.Add(FieldName2, SourceTable.Columns(FieldName).DataType)
        Dim LastValue As Object = Nothing
        For Each dr In SourceTable.Select("", FieldName)
            ' Example: sorted IDs J1, J1, J2 add rows at the first J1 and at J2; the second J1
            ' matches LastValue and is skipped.
            If LastValue Is Nothing OrElse Not (ColumnEqual(LastValue, dr(FieldName))) Then
                LastValue = dr(FieldName)
                If FieldName2 = "" Then

                    dt.Rows.Add(New Object() {LastValue})
                Else
                    dt.Rows.Add(New Object() {LastValue, dr(FieldName2)})
                End If

            End If
        Next
        Return dt
    End Function

    Private Function ColumnEqual(ByVal A As Object, ByVal B As Object) As Boolean

        ' Compares two values to see if they are equal. Also compares DBNULL.Value.
        ' Note: If your DataTable contains object fields, you must extend this
        ' function to handle them in a meaningful way if you intend to group on them.

        If A Is DBNull.Value And B Is DBNull.Value Then Return True ' Both are DBNull.Value.
        ' Two DBNulls count as equal, so null keys fall into one run in SelectDistinct. With
        ' Option Strict Off, the comparison below is late-bound on the boxed values.
        If A Is DBNull.Value Or B Is DBNull.Value Then Return False ' Only one is DBNull.Value.
        Return (A = B) 'Value type standard comparison
    End Function
    ''' <summary>
    ''' Exports two fields of the client list to Client.csv, reads the file into the returned
    ''' DataSet, then deletes it, ignoring any delete failure.
    ''' </summary>
    Private Function GetClient() As DataSet

        Exporter = pApplicaion.CreateExporter(CType(4, PeachwIEObj))
        With Exporter
            .ClearExportFieldList()
            .AddToExportFieldList(0)
            .AddToExportFieldList(1)
            .SetFileExistsOption(peachwExpFileExistsOpt.peachwExpFileExists_Replace)
            .SetFilename(Application.StartupPath & "\Client.csv")
            .SetFileType(PeachwIEFileType.peachwIE_CSV)
            .SetIncludeHeadersFlag(1)
            Application.DoEvents()
            .Export()
        End With
        Dim strDS As String
        strDS = "SELECT * FROM Client.csv"
        GetClient = gf_GetDataSetFromCVSFile(Application.StartupPath, strDS)

        Try
            Kill(Application.StartupPath & "\Client.csv")

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Loads the employee list in the same way. The DataSet is already the function result before
    ''' Emp.csv is removed.
    ''' </summary>
    Private Function GetEmp() As DataSet

        Exporter = pApplicaion.CreateExporter(CType(25, PeachwIEObj))
        With Exporter
            .ClearExportFieldList()
            .AddToExportFieldList(0)
            .AddToExportFieldList(33)
            .AddToExportFieldList(34)
            .SetFileExistsOption(peachwExpFileExistsOpt.peachwExpFileExists_Replace)
            .SetFilename(Application.StartupPath & "\Emp.csv")
            .SetFileType(PeachwIEFileType.peachwIE_CSV)
            .SetIncludeHeadersFlag(1)
            Application.DoEvents()
            .Export()

        End With
        Dim strDS As String
        strDS = "SELECT * FROM Emp.csv"
        GetEmp = gf_GetDataSetFromCVSFile(Application.StartupPath, strDS)

        Try
            Kill(Application.StartupPath & "\Emp.csv")

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Loads the vendor list from a two-field export to Ven.csv, which is deleted once it has been
    ''' read.
    ''' </summary>
    Private Function GetVen() As DataSet

        Exporter = pApplicaion.CreateExporter(CType(0, PeachwIEObj))
        With Exporter
            .ClearExportFieldList()
            .AddToExportFieldList(0)
            .AddToExportFieldList(1)
            .SetFileExistsOption(peachwExpFileExistsOpt.peachwExpFileExists_Replace)
            .SetFilename(Application.StartupPath & "\Ven.csv")
            .SetFileType(PeachwIEFileType.peachwIE_CSV)
            .SetIncludeHeadersFlag(1)
            Application.DoEvents()
            .Export()
        End With
        Dim strDS As String
        strDS = "SELECT * FROM Ven.csv"
        GetVen = gf_GetDataSetFromCVSFile(Application.StartupPath, strDS)

        Try
            Kill(Application.StartupPath & "\Ven.csv")

        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Drops the form's cached DataViews, both the send-side and the get-side sets, before the base
    ''' class raises Closed.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        dtActivity = Nothing
        dtAG = Nothing
        dtExpense = Nothing
        dtExpG = Nothing
        dtEmp = Nothing
        dtEmpG = Nothing
        dtVendor = Nothing
        dtClient = Nothing

        dtCG = Nothing
        dtProject = Nothing
        dtPG = Nothing

        dtGActivity = Nothing
        dtGExpense = Nothing
        dtGEmp = Nothing
        dtGVendor = Nothing
        dtGClient = Nothing
        dtGProject = Nothing

        MyBase.OnClosed(e)
    End Sub
    ''' <summary>
    ''' One handler serves all three send-side "a" options. It re-checks every row whichever option
    ''' fired: a checked "a" option disables its two combos and an unchecked one enables them.
    ''' </summary>
    Private Sub Opt1a_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt1a.CheckedChanged, Opt2a.CheckedChanged, Opt3a.CheckedChanged
        If Opt1a.Checked = True Then
            cmb1a.Enabled = False
            cmb1b.Enabled = False
        Else
            cmb1a.Enabled = True
            cmb1b.Enabled = True
        End If
        If Opt2a.Checked = True Then
            cmb2a.Enabled = False
            cmb2b.Enabled = False
        Else
            cmb2a.Enabled = True
            cmb2b.Enabled = True
        End If
        If Opt3a.Checked = True Then
            cmb3a.Enabled = False
            cmb3b.Enabled = False
        Else
            cmb3a.Enabled = True
            cmb3b.Enabled = True
        End If
    End Sub
    Private Sub Opt1b2b3b_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opt1b.CheckedChanged, Opt2b.CheckedChanged, Opt3b.CheckedChanged
        ' sender.tag is read late-bound (Option Strict Off) and used as the slot index into
        ' fs_SendValues. Unlike the get-side handler, errors here are not suppressed.
        fs_SendValues(fi_CurrentSendItem, sender.tag) = sender.Checked
    End Sub
    
    ''' <summary>
    ''' Mirrors the send-side handler for the G options. It also runs while fp_AssignGetValues
    ''' checks the "a" options during loading.
    ''' </summary>
    Private Sub optG1a_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optG3a.CheckedChanged, optG2a.CheckedChanged, optG1a.CheckedChanged

        If optG1a.Checked = True Then
            cmbG1a.Enabled = False
            cmbG1b.Enabled = False
        Else
            cmbG1a.Enabled = True
            cmbG1b.Enabled = True
        End If
        If optG2a.Checked = True Then
            cmbG2a.Enabled = False
            cmbG2b.Enabled = False
        Else
            cmbG2a.Enabled = True
            cmbG2b.Enabled = True
        End If
        If optG3a.Checked = True Then
            cmbG3a.Enabled = False
            cmbG3b.Enabled = False
        Else
            cmbG3a.Enabled = True
            cmbG3b.Enabled = True
        End If
    End Sub
    Private Sub optG1bG2bG3b_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optG3b.CheckedChanged, optg2b.CheckedChanged, optG1b.CheckedChanged
        ' On Error Resume Next makes any failure in the write below pass silently, leaving the
        ' slot unchanged.
        On Error Resume Next
        fs_GetValues(fi_CurrentGetItem, sender.tag) = sender.Checked
    End Sub
    Private Sub cmb1a1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb1a.TextChanged, cmb1b.TextChanged
        On Error Resume Next

        ' The 1a/1b combos store Value, while the 2a to 3b combos below store Text.
        fs_SendValues(fi_CurrentSendItem, sender.tag) = sender.Value
    End Sub
    Private Sub cmb2a2b3a3b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb2a.TextChanged, cmb2b.TextChanged, cmb3a.TextChanged, cmb3b.TextChanged

        On Error Resume Next
        fs_SendValues(fi_CurrentSendItem, sender.tag) = sender.Text
    End Sub

    Private Sub cmbG1aG1b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbG1b.TextChanged, cmbG1a.TextChanged
        On Error Resume Next
        ' Runs on every text change, so fs_GetValues holds the combo's current Value both while
        ' the user edits and when fp_AssignGetValues loads it.
        fs_GetValues(fi_CurrentGetItem, sender.tag) = sender.Value
    End Sub
    Private Sub cmbG2aG2bG3aG3b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbG3b.TextChanged, cmbG3a.TextChanged, cmbG2b.TextChanged, cmbG2a.TextChanged
        On Error Resume Next
        ' Stores the displayed Text of the list-filter combos, the same property
        ' fp_AssignGetValues restores from slots 5, 6, 8 and 9.
        fs_GetValues(fi_CurrentGetItem, sender.tag) = sender.Text
    End Sub

End Class
End Namespace
