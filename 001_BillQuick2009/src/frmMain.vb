Option Strict Off
Option Explicit On
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The main window: the MDI parent of every screen, with the main menu (MainMenu) and the status
''' bar (sbFrmMain: message, user, database).
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backs DefInstance, which recreates the main window if it has been disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmMain
    ''' <summary>
    ''' Set while the program starts, so that menu clicks wait until start-up is over.
    ''' </summary>
    Public fb_IgnoreToolClick As Boolean = True
    Public BillQuickPrinter As New System.Drawing.Printing.PrintDocument
    Public PrtDialog As New PrintDialog

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmMain
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frmMain()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmMain)
            m_vb6FormDefInstance = value
        End Set
    End Property

    ''' <summary>
    ''' True when a window of that name is open; with Activate set, it is brought to the front.
    ''' </summary>
    Public Function IsLoaded(ByVal FormName As String, ByVal Activate As Boolean) As Boolean
        ' Looks through every open form of the application and compares Name without regard to
        ' case, so "FRMSETTINGS" finds frmSettings. The first match wins.
        For Each f As Form In Application.OpenForms
            If String.Compare(f.Name, FormName, True) = 0 Then
                If Activate Then f.Activate()
                Return True
            End If
        Next
        Return False
    End Function

#Region "Menu commands"

    Private Sub MainMenu_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles MainMenu.ToolClick
        ' Clicks made before start-up ends are dropped, not queued.
        If fb_IgnoreToolClick Then Exit Sub
        ' A memorized report button passes its caption, the report's name, as the query name. The
        ' Select below has no case for those keys.
        If e.Tool.Key.StartsWith("mnuMemorizedReport") Then fp_ShowReports(e.Tool.SharedProps.Caption)
        Select Case e.Tool.Key
            Case "mnuExit"
                Me.Close()
            Case "mnuNewSSDB", "mnuOpenSSDB", "mnuNewMSDEDB", "mnuOpenMSDEDB", "mnuUpAccToSS"
                ' The key chooses the arguments: a key containing MSDE uses "MSDE", otherwise
                ' "SQL"; mnuOpen keys open an existing database; only mnuUpAccToSS upsizes. For
                ' example, mnuOpenMSDEDB gives ("MSDE", True, False). gp_FinalSettings runs only
                ' when the call returns True.
                If gf_OpenSQLDatabase(If(e.Tool.Key.Contains("MSDE"), "MSDE", "SQL"), e.Tool.Key.StartsWith("mnuOpen"), e.Tool.Key = "mnuUpAccToSS") Then
                    gp_FinalSettings(Nothing)
                End If
            Case "mnuReportsOpen"
                fp_ShowReports("")
            Case "mnuStatements"
                ' The screen checks the user's right to statements itself and clears proceed when denied.
                Dim bProceed As Boolean = True
                Dim fStatements As New frmStatements(bProceed)
                If bProceed Then
                    fStatements.MdiParent = Me
                    fStatements.Show()
                End If
            Case "mnuGlobalSettings"
                ' Global Settings need the Settings menu's right and its Global Settings right.
                If gb_SecurityOn And Not gs_UserID.ToUpper = "SUPERVISOR" Then
                    ' This check runs only with security on and a user other than SUPERVISOR, in
                    ' any case. Each of the two rights must equal exactly 1.
                    If Not (gi_MainSec(20) = 1 And gi_SettingsSec(1) = 1) Then
                        MessageBox.Show("You do not have the rights to change the Global Settings.", My.Resources.ApplicationName)
                        Exit Sub
                    End If
                End If
                ' If a Settings window is already open, it is brought to the front and no second
                ' one opens.
                If Not IsLoaded("frmSettings", True) Then
                    Dim fSettings As New frmSettings
                    fSettings.MdiParent = Me
                    fSettings.Show()
                End If
            Case "mnuLedesExport"
                Dim fLedes As New BQInvoicesToLedesExportWiz100.frmBilllQuickInvoicesToLedesExportMainWiz
                ' The wizard receives the connection string, provider and database folder, not the
                ' open cnGlobal connection.
                fLedes.gs_ConnectString = gs_ConnectString
                fLedes.gs_DataProvider = gs_DataProvider
                fLedes.gs_DBDir = gs_DBDir
                fLedes.StartWizard()
            Case "mnuPhasedInv"
                mnuPhasedInv()
            Case "mnuPTSyncSettings"
                BQPTIntegration100.BQPTMain.gp_ShowSyncSettings(gs_ConnectString, gs_DBDir, AppPath)
            Case "mnuLinkFiles"
                Dim fLinks As New frmFileAttachment
                fLinks.MdiParent = Me
                fLinks.Show()
            Case "mnuBatchChangePO"
                ' Batch changes of purchase orders and vendor bills take no vendor, so an empty
                ' one is passed.
                mnuBatchChange(frmPOVBBatchChng._OpenAs.PO, "")
            Case "mnuBatchChangeVB"
                mnuBatchChange(frmPOVBBatchChng._OpenAs.VB, "")
            Case "mnuUnbilledTE"
                ' Unbilled time and expense needs a vendor first. Cancelling the picker, or having
                ' no vendors at all, ends the command here.
                Dim sVendor As String = fp_PickVendor()
                If sVendor <> "" Then mnuBatchChange(frmPOVBBatchChng._OpenAs.UNBILLEDTE, sVendor)
            Case "mnuImportExport"
                Dim fImport As New prjImport.frmImportExport
                fImport.gs_ConnectString = gs_ConnectString
                fImport.MdiParent = Me
                fImport.Show()
            Case "mnuInitialSetup"
                With BQInitialSetupWizard100.frmBQInitialSetupWizard.DefInstance
                    .gs_ConnectString = gs_ConnectString
                    ' Modeless: its Close disposes it first, which under Mono leaves a modal loop running.
                    .LaunchMe(False)
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Opens Reports, with the memorized report of that name loaded when one is given. A user who
    ''' may not read reports gets its message and nothing opens.
    ''' </summary>
    Private Sub fp_ShowReports(ByVal QueryName As String)
        Try
            With frmReports.DefInstance
                .MdiParent = Me
                .Show()
                .BringToFront()
                ' The query is loaded on the shared Reports instance after it is shown, so picking
                ' another memorized report reuses the open window.
                If QueryName <> "" Then .fp_LoadQuery(QueryName)
            End With
        Catch ex As CustomException
        End Try
    End Sub

    ''' <summary>
    ''' Lists the memorized reports (table Query) under Reports, Memorized Reports.
    ''' </summary>
    Public Sub fp_AddMemorizedReports()
        Dim mnuMemorized As PopupMenuTool = CType(MainMenu.Tools("mnuMemorizedReports"), PopupMenuTool)
        ' The submenu is emptied first so reports deleted from the table disappear. The shared
        ' tools of earlier calls stay in MainMenu.Tools.
        mnuMemorized.Tools.Clear()
        For Each drQuery As DataRow In gf_GetDataTable("SELECT QueryName FROM Query ORDER BY QueryName", cnGlobal).Rows
            ' Count is read before the add, so keys number from 0: the third report gets
            ' mnuMemorizedReport2. The report is named by the caption, not the key.
            Dim sKey As String = "mnuMemorizedReport" & mnuMemorized.Tools.Count
            ' A shared tool is created only the first time its key is seen. Later calls only
            ' change its caption.
            If MainMenu.Tools(sKey) Is Nothing Then MainMenu.Tools.Add(New ButtonTool(sKey))
            MainMenu.Tools(sKey).SharedProps.Caption = drQuery("QueryName") & ""
            mnuMemorized.Tools.Add(New ButtonTool(sKey))
        Next
        ' An empty Query table disables the submenu.
        mnuMemorized.SharedProps.Enabled = mnuMemorized.Tools.Count > 0
    End Sub

    ''' <summary>
    ''' Shows the phased (joint) invoice wizard on the open database, with the closing date, the
    ''' project labels, the user's invoice rights and the tax ceilings (global settings TAX MSTCEILING / METCEILING).
    ''' Cancelling the wizard closes the connection it was handed, so it is opened again.
    ''' </summary>
    Private Sub mnuPhasedInv()
        ' Invoice rights are granted when security is off, the user is SUPERVISOR, or
        ' gi_MainSec(16) and gi_ProjectSec(1) both equal 1. The same flag allows billing,
        ' retainers and discounts.
        Dim bAllowInvoice As Boolean = Not gb_SecurityOn OrElse gs_UserID.ToUpper = "SUPERVISOR" OrElse (gi_MainSec(16) = 1 And gi_ProjectSec(1) = 1)
        Dim fPhasedInv As New BQPhasedInv100.FrmPhasedInv
        ' The wizard reads these from its library's module, so they are set before the form is
        ' created and shown.
        BQPhasedInv100.mdlGProc.cnGlobal = cnGlobal
        BQPhasedInv100.mdlGProc.gs_ClosingDate = gs_ClosingDate
        fPhasedInv.gs_Project_NewLabels = gs_Project_CusLabels
        fPhasedInv.fb_AllowToBill = bAllowInvoice
        fPhasedInv.fb_AllowRetainer = bAllowInvoice
        fPhasedInv.fb_AllowApplyDisc = bAllowInvoice
        ' Val reads the leading number of the text. An empty or non-numeric setting gives 0, and
        ' "1500.50" gives 1500.5.
        fPhasedInv.decMSTCeil = CDec(Val(gf_GetSettings("TAX", "MSTCEILING", "String")))
        fPhasedInv.decMETCeil = CDec(Val(gf_GetSettings("TAX", "METCEILING", "String")))
        ' This is checked on dispose, not on cancel, so any close that leaves the shared
        ' connection shut reopens it.
        AddHandler fPhasedInv.Disposed, Sub() If cnGlobal.State <> ConnectionState.Open Then gp_cnGlobal(True)
        fPhasedInv.MdiParent = Me
        fPhasedInv.Show()
    End Sub

    ''' <summary>
    ''' Shows the batch change dialog in that mode on the open database. What it returns is for the
    ''' purchase order and vendor bill screens, which this program does not hold, so the status bar
    ''' shows it.
    ''' </summary>
    Private Sub mnuBatchChange(ByVal OpenAs As frmPOVBBatchChng._OpenAs, ByVal Vendor As String)
        ' The dialog is modal, so its results are read right after ShowDialog returns and before
        ' Using disposes it.
        Using fBatch As New frmPOVBBatchChng
            fBatch.myConn = cnGlobal
            fBatch.OpenFrom = OpenAs
            fBatch.Vendor = Vendor
            fBatch.ShowDialog(Me)
            Dim sChosen As New List(Of String)
            If OpenAs = frmPOVBBatchChng._OpenAs.UNBILLEDTE Then
                ' Counts the IDs in the comma-separated list: "12,15,20" gives "time entries: 3".
                If fBatch._TEIDsSelected & "" <> "" Then sChosen.Add("time entries: " & fBatch._TEIDsSelected.Split(","c).Length)
                If fBatch._ELIDsSelected & "" <> "" Then sChosen.Add("expenses: " & fBatch._ELIDsSelected.Split(","c).Length)
            ElseIf fBatch.bChg Then
                If fBatch.sProjectChg <> "" Then sChosen.Add(gs_Project_CusLabels(0) & " " & fBatch.sProjectChg)
                If fBatch.sitemChg <> "" Then sChosen.Add("item " & fBatch.sitemChg)
                If fBatch.sDescChg <> "" Then sChosen.Add("description " & fBatch.sDescChg)
                If fBatch.sUnitsChg <> 0 Then sChosen.Add("units " & fBatch.sUnitsChg)
                If fBatch.sRateChg <> 0 Then sChosen.Add("rate " & fBatch.sRateChg)
                If fBatch.sMemo <> "" Then sChosen.Add("memo")
                If fBatch.bXtraChange Then sChosen.Add("extra work " & fBatch.bXtraValue)
            End If
            ' Shown in the first, springing status panel, for example "Chosen: item X, rate 95",
            ' or "Chosen: nothing".
            sbFrmMain.Items(0).Text = "Chosen: " & If(sChosen.Count = 0, "nothing", String.Join(", ", sChosen))
        End Using
    End Sub

    ''' <summary>
    ''' Lets the user pick a vendor (an employee marked IsSub) and returns its ID, "" when none.
    ''' </summary>
    Private Function fp_PickVendor() As String
        Dim dsVendors As New DataSet
        dsVendors.Tables.Add(gf_GetDataTable("SELECT EmployeeID, EmpLName, EmpFName FROM Employee WHERE IsSub = -1 ORDER BY EmployeeID;", cnGlobal))
        ' frmClone finds the table by this name through tableSource.
        dsVendors.Tables(0).TableName = "Vendors"
        If dsVendors.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("There are no " & gs_Vendor_CusLabels(0) & "s in the file", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return ""
        End If
        Using fPick As New frmClone
            fPick.dataSource = dsVendors
            fPick.tableSource = "Vendors"
            fPick.errMessage = "Select " & gs_Vendor_CusLabels(0) & " ID from " & gs_Vendor_CusLabels(0) & " list"
            ' The picker sits a third of the way down the main window and is centred across it.
            ' frmClone_Load raises any negative coordinate to 0.
            fPick.dialogTop = Me.Top + Me.Height \ 3
            fPick.dialogLeft = Me.Left + (Me.Width - fPick.Width) \ 2
            fPick.lblClone.Text = gs_Vendor_CusLabels(0) & " :"
            fPick.Text = "Select " & gs_Vendor_CusLabels(0)
            ' frmClone serves here as a plain picker: its Clone button reads OK and the new-ID
            ' field is hidden.
            fPick.TB.Tools("kOK").SharedProps.Caption = "&OK"
            fPick.lblNew.Visible = False
            fPick.txtCloneID.Visible = False
            fPick.ShowDialog(Me)
            ' Only OK with a row picked returns an ID; cancelling returns "".
            If fPick.OKSelected Then Return fPick.selectedID
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' mnuView, mnuQB, mnuSBA, mnuPT and mnuMYOB all pass the event on to MainMenu_ToolClick, so a
    ''' key is handled the same way whichever of them receives it.
    ''' </summary>
    Public Sub mnuView(ByVal sender As Object, ByVal e As ToolClickEventArgs)
        MainMenu_ToolClick(sender, e)
    End Sub

    Public Sub mnuQB(ByVal sender As Object, ByVal e As ToolClickEventArgs)
        MainMenu_ToolClick(sender, e)
    End Sub

    Public Sub mnuSBA(ByVal sender As Object, ByVal e As ToolClickEventArgs)
        MainMenu_ToolClick(sender, e)
    End Sub

    Public Sub mnuPT(ByVal sender As Object, ByVal e As ToolClickEventArgs)
        MainMenu_ToolClick(sender, e)
    End Sub

    Public Sub mnuMYOB(ByVal sender As Object, ByVal e As ToolClickEventArgs)
        MainMenu_ToolClick(sender, e)
    End Sub

#End Region

#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer
    Friend WithEvents MainMenu As UltraToolbarsManager
    Friend WithEvents sbFrmMain As System.Windows.Forms.StatusStrip
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Top As UltraToolbarsDockArea

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As New UltraToolbar("Standard")
        Dim UltraToolbar2 As New UltraToolbar("MainMenu")
        Dim ReportsMenu As PopupMenuTool
        Dim MemorizedMenu As New PopupMenuTool("mnuMemorizedReports")
        Me.MainMenu = New UltraToolbarsManager(Me.components)
        Me._frmMain_Toolbars_Dock_Area_Top = New UltraToolbarsDockArea
        Me.sbFrmMain = New System.Windows.Forms.StatusStrip
        CType(Me.MainMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu: the Standard toolbar with Exit, and the menu bar
        '
        Me.MainMenu.DockWithinContainer = Me
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 1
        UltraToolbar1.NonInheritedTools.AddRange(New ToolBase() {New ButtonTool("mnuExit")})
        UltraToolbar1.Text = "Standard"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.Text = "Main Menu"
        Me.MainMenu.Toolbars.AddRange(New UltraToolbar() {UltraToolbar1, UltraToolbar2})
        fp_AddMenu(UltraToolbar2, "mnuFile", "&File", _
                   New String() {"mnuNewSSDB", "mnuOpenSSDB", "mnuNewMSDEDB", "mnuOpenMSDEDB", "mnuNewOracleDB", "mnuOpenOracleDB", _
                                 "mnuNewMYSQLDB", "mnuOpenMYSQLDB", "mnuUpAccToSS", "mnuExit"}, _
                   New String() {"New SQL Server Database...", "Open SQL Server Database...", "New MSDE Database...", "Open MSDE Database...", _
                                 "New Oracle Database...", "Open Oracle Database...", "New MySQL Database...", "Open MySQL Database...", _
                                 "Upsize Access Database to SQL Server...", "E&xit"}).Tools("mnuExit").InstanceProps.IsFirstInGroup = True
        fp_AddMenu(UltraToolbar2, "mnuInvoice", "&Invoice", New String() {"mnuPhasedInv", "mnuLedesExport"}, _
                   New String() {"&Phased Invoice Wizard...", "Export Invoices to &LEDES..."})
        fp_AddMenu(UltraToolbar2, "mnuPeachtree", "&Peachtree", New String() {"mnuPTSyncSettings"}, New String() {"Peachtree &Sync Settings..."})
        fp_AddMenu(UltraToolbar2, "mnuSettings", "&Settings", New String() {"mnuGlobalSettings"}, New String() {"&Global Settings..."})
        '
        'mnuReports: Reports, the memorized reports fp_AddMemorizedReports lists, and Statements
        '
        ReportsMenu = fp_AddMenu(UltraToolbar2, "mnuReports", "&Reports", New String() {"mnuReportsOpen", "mnuStatements"}, _
                                 New String() {"&Reports...", "&Statements..."})
        MemorizedMenu.SharedProps.Caption = "&Memorized Reports"
        Me.MainMenu.Tools.Add(MemorizedMenu)
        ReportsMenu.Tools.Insert(1, New PopupMenuTool("mnuMemorizedReports"))
        '
        'mnuRecords: file links and batch change; mnuTools: the record viewer and the initial setup checklist
        '
        fp_AddMenu(UltraToolbar2, "mnuRecords", "&Records", New String() {"mnuLinkFiles", "mnuBatchChangePO", "mnuBatchChangeVB", "mnuUnbilledTE"}, _
                   New String() {"&Link Files...", "Batch Change (&Purchase Order)...", "Batch Change (&Vendor Bill)...", "&Unbilled Time and Expense..."})
        fp_AddMenu(UltraToolbar2, "mnuTools", "&Tools", New String() {"mnuImportExport", "mnuInitialSetup"}, _
                   New String() {"&Import/Export...", "Initial &Setup Checklist..."})
        '
        '_frmMain_Toolbars_Dock_Area_Top
        '
        Me._frmMain_Toolbars_Dock_Area_Top.DockedPosition = DockedPosition.Top
        Me._frmMain_Toolbars_Dock_Area_Top.Name = "_frmMain_Toolbars_Dock_Area_Top"
        Me._frmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.MainMenu
        '
        'sbFrmMain
        '
        Me.sbFrmMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {New System.Windows.Forms.ToolStripStatusLabel() With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}, _
                                    New System.Windows.Forms.ToolStripStatusLabel(), New System.Windows.Forms.ToolStripStatusLabel()})
        Me.sbFrmMain.Name = "sbFrmMain"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.sbFrmMain)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Top)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = My.Resources.ApplicationName
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.MainMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Adds a menu to the menu bar with a command for each key, captioned as given, and returns it.
    ''' </summary>
    Private Function fp_AddMenu(ByVal MenuBar As UltraToolbar, ByVal MenuKey As String, ByVal MenuCaption As String, _
                                ByVal ToolKeys As String(), ByVal ToolCaptions As String()) As PopupMenuTool
        ' Each command exists twice: a shared tool in MainMenu.Tools that holds the caption, and
        ' an instance with the same key inside the menu. The shared tool is added first.
        Dim mnuShared As New PopupMenuTool(MenuKey)
        mnuShared.SharedProps.Caption = MenuCaption
        Me.MainMenu.Tools.Add(mnuShared)
        ' ToolCaptions needs at least as many entries as ToolKeys. Captions beyond the keys are
        ' ignored.
        For i As Integer = 0 To ToolKeys.Length - 1
            Dim toolShared As New ButtonTool(ToolKeys(i))
            toolShared.SharedProps.Caption = ToolCaptions(i)
            Me.MainMenu.Tools.Add(toolShared)
            mnuShared.Tools.Add(New ButtonTool(ToolKeys(i)))
        Next
        ' The menu bar gets its own instance of the menu key. Callers change the returned shared
        ' menu, as with Exit's group line and the Memorized Reports insert.
        MenuBar.NonInheritedTools.Add(New PopupMenuTool(MenuKey))
        Return mnuShared
    End Function

#End Region

End Class
