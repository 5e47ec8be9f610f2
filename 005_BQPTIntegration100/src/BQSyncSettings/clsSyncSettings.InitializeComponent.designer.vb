Namespace BQSyncSettings
Partial Class clsSyncSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(clsSyncSettings))
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1539 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("mainToolBar")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Help")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Help")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.ChkCostCodeAsActivity = New System.Windows.Forms.CheckBox
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.lblBillQuickDataFile = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbVersion = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.txtCoName = New System.Windows.Forms.ComboBox
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblLastSyncSend = New System.Windows.Forms.Label
        Me.Grp3 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmb3b = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb3a = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Opt3b = New System.Windows.Forms.RadioButton
        Me.Opt3a = New System.Windows.Forms.RadioButton
        Me.Grp2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmb2b = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmb2a = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Opt2b = New System.Windows.Forms.RadioButton
        Me.Opt2a = New System.Windows.Forms.RadioButton
        Me.Grp1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmb1b = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.cmb1a = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Opt1a = New System.Windows.Forms.RadioButton
        Me.Opt1b = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optMostRecent = New System.Windows.Forms.RadioButton
        Me.optAlways = New System.Windows.Forms.RadioButton
        Me.optNever = New System.Windows.Forms.RadioButton
        Me.chkIgnoreLastSyncDate = New System.Windows.Forms.CheckBox
        Me.chkDoNotSend = New System.Windows.Forms.CheckBox
        Me.lstSendItems = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpG3 = New System.Windows.Forms.GroupBox
        Me.cmbG3b = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbG3a = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label9 = New System.Windows.Forms.Label
        Me.optG3b = New System.Windows.Forms.RadioButton
        Me.optG3a = New System.Windows.Forms.RadioButton
        Me.GrpG2 = New System.Windows.Forms.GroupBox
        Me.cmbG2b = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbG2a = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label10 = New System.Windows.Forms.Label
        Me.optg2b = New System.Windows.Forms.RadioButton
        Me.optG2a = New System.Windows.Forms.RadioButton
        Me.GrpG1 = New System.Windows.Forms.GroupBox
        Me.cmbG1b = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.cmbG1a = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.Label11 = New System.Windows.Forms.Label
        Me.optG1b = New System.Windows.Forms.RadioButton
        Me.optG1a = New System.Windows.Forms.RadioButton
        Me.chkIgnoreLastSyncDateGet = New System.Windows.Forms.CheckBox
        Me.chkDoNotGet = New System.Windows.Forms.CheckBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.optMostRecentGet = New System.Windows.Forms.RadioButton
        Me.optAlwaysGet = New System.Windows.Forms.RadioButton
        Me.optNeverGet = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lblLastSyncGet = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lstGetItems = New System.Windows.Forms.ListBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbVendorBillSalesAcc = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbVendorBillAPAcc = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label2 = New System.Windows.Forms.Label
        Me.GrpPaymentAcct = New System.Windows.Forms.GroupBox
        Me.cmbPaymentCashAcct = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label18 = New System.Windows.Forms.Label
        Me.GrpInvoiceAcct = New System.Windows.Forms.GroupBox
        Me.cmbInvoiceGLAcct = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbInvoiceArAcct = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label17 = New System.Windows.Forms.Label
        Me.GrpActExpAccount = New System.Windows.Forms.GroupBox
        Me.cmbActivityCostSalesAcct = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbActivityInventoryAcct = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbActivityGLSalesAcct = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbActivityGLIncomeAcct = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label8 = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmbFlag = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbPayrollItems8 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbPayrollItems7 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbPayrollItems6 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbPayrollItems5 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbPayrollItems4 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbPayrollItems3 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbPayrollItems2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbPayrollItems1 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label25 = New System.Windows.Forms.Label
        Me.cmbEmpPayrollGroups = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbEmpPayroll = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.optEmpGroup = New System.Windows.Forms.RadioButton
        Me.optEmp = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cmbDefaultPayroll = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label23 = New System.Windows.Forms.Label
        Me.clsSyncSettings_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me._clsSyncSettings_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._clsSyncSettings_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._clsSyncSettings_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Grp3.SuspendLayout()
        CType(Me.cmb3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb3a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp2.SuspendLayout()
        CType(Me.cmb2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb2a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grp1.SuspendLayout()
        CType(Me.cmb1b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb1a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.GrpG3.SuspendLayout()
        CType(Me.cmbG3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbG3a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpG2.SuspendLayout()
        CType(Me.cmbG2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbG2a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpG1.SuspendLayout()
        CType(Me.cmbG1b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbG1a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbVendorBillSalesAcc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVendorBillAPAcc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPaymentAcct.SuspendLayout()
        CType(Me.cmbPaymentCashAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpInvoiceAcct.SuspendLayout()
        CType(Me.cmbInvoiceGLAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInvoiceArAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpActExpAccount.SuspendLayout()
        CType(Me.cmbActivityCostSalesAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbActivityInventoryAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbActivityGLSalesAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbActivityGLIncomeAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.cmbFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayrollItems1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmpPayrollGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmpPayroll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.cmbDefaultPayroll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.clsSyncSettings_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GroupBox10)
        Me.UltraTabPageControl1.Controls.Add(Me.GroupBox25)
        Me.UltraTabPageControl1.Controls.Add(Me.GroupBox4)
        Me.UltraTabPageControl1.Controls.Add(Me.GroupBox3)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(614, 303)
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Controls.Add(Me.ChkCostCodeAsActivity)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 254)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(598, 44)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Cost Code Settings"
        '
        'ChkCostCodeAsActivity
        '
        Me.ChkCostCodeAsActivity.AutoSize = True
        Me.ChkCostCodeAsActivity.Location = New System.Drawing.Point(12, 18)
        Me.ChkCostCodeAsActivity.Name = "ChkCostCodeAsActivity"
        Me.ChkCostCodeAsActivity.Size = New System.Drawing.Size(280, 17)
        Me.ChkCostCodeAsActivity.TabIndex = 0
        Me.ChkCostCodeAsActivity.Text = "Map Cost Codes To BillQuick Activity/Expense Codes"
        Me.ChkCostCodeAsActivity.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox25.Controls.Add(Me.lblBillQuickDataFile)
        Me.GroupBox25.Location = New System.Drawing.Point(6, 202)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(598, 37)
        Me.GroupBox25.TabIndex = 5
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "BillQuick Database"
        '
        'lblBillQuickDataFile
        '
        Me.lblBillQuickDataFile.Location = New System.Drawing.Point(12, 21)
        Me.lblBillQuickDataFile.Name = "lblBillQuickDataFile"
        Me.lblBillQuickDataFile.Size = New System.Drawing.Size(572, 18)
        Me.lblBillQuickDataFile.TabIndex = 0
        Me.lblBillQuickDataFile.Text = "Label2"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.cmbVersion)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(598, 74)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Peachtree Version:"
        '
        'cmbVersion
        '
        Me.cmbVersion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVersion.Items.AddRange(New Object() {"Peachtree Accounting 2005", "Peachtree Accounting 2006", "Peachtree Accounting 2007", "Peachtree Accounting 2008", "Peachtree Accounting 2009", "Peachtree Accounting 2010"})
        Me.cmbVersion.Location = New System.Drawing.Point(148, 30)
        Me.cmbVersion.Name = "cmbVersion"
        Me.cmbVersion.Size = New System.Drawing.Size(168, 21)
        Me.cmbVersion.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(18, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(119, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "Peachtree Accounting :"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cmdBrowse)
        Me.GroupBox3.Controls.Add(Me.txtCoName)
        Me.GroupBox3.Controls.Add(Me.cmdOpen)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(598, 95)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Peachtree Companies:"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBrowse.Image = CType(resources.GetObject("cmdBrowse.Image"), System.Drawing.Image)
        Me.cmdBrowse.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdBrowse.Location = New System.Drawing.Point(526, 48)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(58, 42)
        Me.cmdBrowse.TabIndex = 10
        Me.cmdBrowse.Text = "&Browse"
        Me.cmdBrowse.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtCoName
        '
        Me.txtCoName.Location = New System.Drawing.Point(138, 26)
        Me.txtCoName.Name = "txtCoName"
        Me.txtCoName.Size = New System.Drawing.Size(382, 21)
        Me.txtCoName.TabIndex = 9
        '
        'cmdOpen
        '
        Me.cmdOpen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOpen.Location = New System.Drawing.Point(526, 26)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(58, 20)
        Me.cmdOpen.TabIndex = 7
        Me.cmdOpen.Text = "C&onnect"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selected Company file :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.GroupBox5)
        Me.UltraTabPageControl2.Controls.Add(Me.Grp3)
        Me.UltraTabPageControl2.Controls.Add(Me.Grp2)
        Me.UltraTabPageControl2.Controls.Add(Me.Grp1)
        Me.UltraTabPageControl2.Controls.Add(Me.GroupBox2)
        Me.UltraTabPageControl2.Controls.Add(Me.chkIgnoreLastSyncDate)
        Me.UltraTabPageControl2.Controls.Add(Me.chkDoNotSend)
        Me.UltraTabPageControl2.Controls.Add(Me.lstSendItems)
        Me.UltraTabPageControl2.Controls.Add(Me.Label4)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(614, 303)
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.lblLastSyncSend)
        Me.GroupBox5.Location = New System.Drawing.Point(2, 224)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(146, 60)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Last Sync on:"
        '
        'lblLastSyncSend
        '
        Me.lblLastSyncSend.Location = New System.Drawing.Point(8, 30)
        Me.lblLastSyncSend.Name = "lblLastSyncSend"
        Me.lblLastSyncSend.Size = New System.Drawing.Size(132, 20)
        Me.lblLastSyncSend.TabIndex = 0
        Me.lblLastSyncSend.Text = "12/12/2005 12:30:04 AM"
        '
        'Grp3
        '
        Me.Grp3.BackColor = System.Drawing.Color.Transparent
        Me.Grp3.Controls.Add(Me.Label7)
        Me.Grp3.Controls.Add(Me.cmb3b)
        Me.Grp3.Controls.Add(Me.cmb3a)
        Me.Grp3.Controls.Add(Me.Opt3b)
        Me.Grp3.Controls.Add(Me.Opt3a)
        Me.Grp3.Location = New System.Drawing.Point(156, 225)
        Me.Grp3.Name = "Grp3"
        Me.Grp3.Size = New System.Drawing.Size(452, 58)
        Me.Grp3.TabIndex = 7
        Me.Grp3.TabStop = False
        Me.Grp3.Text = "Activity Group Filters:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(292, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "To"
        '
        'cmb3b
        '
        Me.cmb3b.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb3b.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb3b.Location = New System.Drawing.Point(314, 18)
        Me.cmb3b.Name = "cmb3b"
        Me.cmb3b.Size = New System.Drawing.Size(132, 22)
        Me.cmb3b.TabIndex = 3
        Me.cmb3b.Tag = "9"
        '
        'cmb3a
        '
        Me.cmb3a.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb3a.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb3a.Location = New System.Drawing.Point(150, 18)
        Me.cmb3a.Name = "cmb3a"
        Me.cmb3a.Size = New System.Drawing.Size(132, 22)
        Me.cmb3a.TabIndex = 2
        Me.cmb3a.Tag = "8"
        '
        'Opt3b
        '
        Me.Opt3b.Location = New System.Drawing.Point(84, 20)
        Me.Opt3b.Name = "Opt3b"
        Me.Opt3b.Size = New System.Drawing.Size(62, 21)
        Me.Opt3b.TabIndex = 1
        Me.Opt3b.Tag = "7"
        Me.Opt3b.Text = "From"
        '
        'Opt3a
        '
        Me.Opt3a.Location = New System.Drawing.Point(18, 20)
        Me.Opt3a.Name = "Opt3a"
        Me.Opt3a.Size = New System.Drawing.Size(62, 21)
        Me.Opt3a.TabIndex = 0
        Me.Opt3a.Text = "All"
        '
        'Grp2
        '
        Me.Grp2.BackColor = System.Drawing.Color.Transparent
        Me.Grp2.Controls.Add(Me.Label6)
        Me.Grp2.Controls.Add(Me.cmb2b)
        Me.Grp2.Controls.Add(Me.cmb2a)
        Me.Grp2.Controls.Add(Me.Opt2b)
        Me.Grp2.Controls.Add(Me.Opt2a)
        Me.Grp2.Location = New System.Drawing.Point(156, 158)
        Me.Grp2.Name = "Grp2"
        Me.Grp2.Size = New System.Drawing.Size(452, 58)
        Me.Grp2.TabIndex = 6
        Me.Grp2.TabStop = False
        Me.Grp2.Text = "Activity Filters:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(292, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "To"
        '
        'cmb2b
        '
        Me.cmb2b.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb2b.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb2b.Location = New System.Drawing.Point(314, 24)
        Me.cmb2b.Name = "cmb2b"
        Me.cmb2b.Size = New System.Drawing.Size(132, 22)
        Me.cmb2b.TabIndex = 3
        Me.cmb2b.Tag = "6"
        '
        'cmb2a
        '
        Me.cmb2a.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmb2a.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cmb2a.Location = New System.Drawing.Point(150, 24)
        Me.cmb2a.Name = "cmb2a"
        Me.cmb2a.Size = New System.Drawing.Size(132, 22)
        Me.cmb2a.TabIndex = 2
        Me.cmb2a.Tag = "5"
        '
        'Opt2b
        '
        Me.Opt2b.Location = New System.Drawing.Point(84, 24)
        Me.Opt2b.Name = "Opt2b"
        Me.Opt2b.Size = New System.Drawing.Size(62, 21)
        Me.Opt2b.TabIndex = 1
        Me.Opt2b.Tag = "4"
        Me.Opt2b.Text = "From"
        '
        'Opt2a
        '
        Me.Opt2a.Location = New System.Drawing.Point(18, 24)
        Me.Opt2a.Name = "Opt2a"
        Me.Opt2a.Size = New System.Drawing.Size(62, 21)
        Me.Opt2a.TabIndex = 0
        Me.Opt2a.Text = "All"
        '
        'Grp1
        '
        Me.Grp1.BackColor = System.Drawing.Color.Transparent
        Me.Grp1.Controls.Add(Me.Label5)
        Me.Grp1.Controls.Add(Me.cmb1b)
        Me.Grp1.Controls.Add(Me.cmb1a)
        Me.Grp1.Controls.Add(Me.Opt1a)
        Me.Grp1.Controls.Add(Me.Opt1b)
        Me.Grp1.Location = New System.Drawing.Point(156, 91)
        Me.Grp1.Name = "Grp1"
        Me.Grp1.Size = New System.Drawing.Size(452, 58)
        Me.Grp1.TabIndex = 5
        Me.Grp1.TabStop = False
        Me.Grp1.Text = "Last Modified Filters:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(292, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "To"
        '
        'cmb1b
        '
        Me.cmb1b.BackColor = System.Drawing.SystemColors.Window
        Me.cmb1b.Location = New System.Drawing.Point(314, 22)
        Me.cmb1b.Name = "cmb1b"
        Me.cmb1b.NonAutoSizeHeight = 20
        Me.cmb1b.Size = New System.Drawing.Size(132, 21)
        Me.cmb1b.SpinButtonsVisible = True
        Me.cmb1b.TabIndex = 4
        Me.cmb1b.Tag = "3"
        Me.cmb1b.Value = New Date(2005, 6, 14, 0, 0, 0, 0)
        '
        'cmb1a
        '
        Appearance82.BackColor = System.Drawing.Color.White
        Appearance82.BackColor2 = System.Drawing.Color.White
        Me.cmb1a.Appearance = Appearance82
        Me.cmb1a.BackColor = System.Drawing.SystemColors.Window
        Me.cmb1a.Location = New System.Drawing.Point(150, 22)
        Me.cmb1a.Name = "cmb1a"
        Me.cmb1a.NonAutoSizeHeight = 16
        Me.cmb1a.Size = New System.Drawing.Size(132, 21)
        Me.cmb1a.SpinButtonsVisible = True
        Me.cmb1a.TabIndex = 3
        Me.cmb1a.Tag = "2"
        Me.cmb1a.Value = New Date(2005, 6, 14, 0, 0, 0, 0)
        '
        'Opt1a
        '
        Me.Opt1a.Location = New System.Drawing.Point(18, 22)
        Me.Opt1a.Name = "Opt1a"
        Me.Opt1a.Size = New System.Drawing.Size(62, 21)
        Me.Opt1a.TabIndex = 2
        Me.Opt1a.Text = "All"
        '
        'Opt1b
        '
        Me.Opt1b.Location = New System.Drawing.Point(84, 22)
        Me.Opt1b.Name = "Opt1b"
        Me.Opt1b.Size = New System.Drawing.Size(62, 21)
        Me.Opt1b.TabIndex = 1
        Me.Opt1b.Tag = "1"
        Me.Opt1b.Text = "From"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.optMostRecent)
        Me.GroupBox2.Controls.Add(Me.optAlways)
        Me.GroupBox2.Controls.Add(Me.optNever)
        Me.GroupBox2.Location = New System.Drawing.Point(156, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(452, 58)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Overwrite Rule for Duplicate Records:"
        '
        'optMostRecent
        '
        Me.optMostRecent.Location = New System.Drawing.Point(312, 28)
        Me.optMostRecent.Name = "optMostRecent"
        Me.optMostRecent.Size = New System.Drawing.Size(94, 16)
        Me.optMostRecent.TabIndex = 2
        Me.optMostRecent.Text = "Most Recent"
        Me.optMostRecent.Visible = False
        '
        'optAlways
        '
        Me.optAlways.Checked = True
        Me.optAlways.Location = New System.Drawing.Point(202, 28)
        Me.optAlways.Name = "optAlways"
        Me.optAlways.Size = New System.Drawing.Size(94, 16)
        Me.optAlways.TabIndex = 1
        Me.optAlways.TabStop = True
        Me.optAlways.Text = "Always"
        '
        'optNever
        '
        Me.optNever.Enabled = False
        Me.optNever.Location = New System.Drawing.Point(66, 28)
        Me.optNever.Name = "optNever"
        Me.optNever.Size = New System.Drawing.Size(94, 16)
        Me.optNever.TabIndex = 0
        Me.optNever.Text = "Never"
        '
        'chkIgnoreLastSyncDate
        '
        Me.chkIgnoreLastSyncDate.BackColor = System.Drawing.Color.Transparent
        Me.chkIgnoreLastSyncDate.Location = New System.Drawing.Point(432, 6)
        Me.chkIgnoreLastSyncDate.Name = "chkIgnoreLastSyncDate"
        Me.chkIgnoreLastSyncDate.Size = New System.Drawing.Size(174, 18)
        Me.chkIgnoreLastSyncDate.TabIndex = 3
        Me.chkIgnoreLastSyncDate.Text = "Ignore Last Sync Date"
        Me.chkIgnoreLastSyncDate.UseVisualStyleBackColor = False
        '
        'chkDoNotSend
        '
        Me.chkDoNotSend.BackColor = System.Drawing.Color.Transparent
        Me.chkDoNotSend.Location = New System.Drawing.Point(164, 6)
        Me.chkDoNotSend.Name = "chkDoNotSend"
        Me.chkDoNotSend.Size = New System.Drawing.Size(168, 18)
        Me.chkDoNotSend.TabIndex = 2
        Me.chkDoNotSend.Text = "Do Not Send Activity Codes"
        Me.chkDoNotSend.UseVisualStyleBackColor = False
        '
        'lstSendItems
        '
        Me.lstSendItems.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSendItems.ItemHeight = 16
        Me.lstSendItems.Items.AddRange(New Object() {"Activity Code", "Expense Code", "Employee", "Vendor", "Client", "Project", "Time Entries", "Invoice", "Payment", "Expenses", "Charts of Accounts", "Vendor Bills"})
        Me.lstSendItems.Location = New System.Drawing.Point(4, 26)
        Me.lstSendItems.Name = "lstSendItems"
        Me.lstSendItems.Size = New System.Drawing.Size(142, 196)
        Me.lstSendItems.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Module:"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.GrpG3)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpG2)
        Me.UltraTabPageControl3.Controls.Add(Me.GrpG1)
        Me.UltraTabPageControl3.Controls.Add(Me.chkIgnoreLastSyncDateGet)
        Me.UltraTabPageControl3.Controls.Add(Me.chkDoNotGet)
        Me.UltraTabPageControl3.Controls.Add(Me.GroupBox11)
        Me.UltraTabPageControl3.Controls.Add(Me.GroupBox6)
        Me.UltraTabPageControl3.Controls.Add(Me.Label12)
        Me.UltraTabPageControl3.Controls.Add(Me.lstGetItems)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(614, 303)
        '
        'GrpG3
        '
        Me.GrpG3.BackColor = System.Drawing.Color.Transparent
        Me.GrpG3.Controls.Add(Me.cmbG3b)
        Me.GrpG3.Controls.Add(Me.cmbG3a)
        Me.GrpG3.Controls.Add(Me.Label9)
        Me.GrpG3.Controls.Add(Me.optG3b)
        Me.GrpG3.Controls.Add(Me.optG3a)
        Me.GrpG3.Location = New System.Drawing.Point(156, 225)
        Me.GrpG3.Name = "GrpG3"
        Me.GrpG3.Size = New System.Drawing.Size(452, 58)
        Me.GrpG3.TabIndex = 26
        Me.GrpG3.TabStop = False
        Me.GrpG3.Text = "Activity Group Filters:"
        '
        'cmbG3b
        '
        Me.cmbG3b.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbG3b.Enabled = False
        Me.cmbG3b.Location = New System.Drawing.Point(314, 16)
        Me.cmbG3b.Name = "cmbG3b"
        Me.cmbG3b.Size = New System.Drawing.Size(132, 22)
        Me.cmbG3b.TabIndex = 5
        Me.cmbG3b.Tag = "9"
        '
        'cmbG3a
        '
        Me.cmbG3a.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbG3a.Enabled = False
        Me.cmbG3a.Location = New System.Drawing.Point(150, 16)
        Me.cmbG3a.Name = "cmbG3a"
        Me.cmbG3a.Size = New System.Drawing.Size(132, 22)
        Me.cmbG3a.TabIndex = 4
        Me.cmbG3a.Tag = "8"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(292, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "To"
        '
        'optG3b
        '
        Me.optG3b.Location = New System.Drawing.Point(84, 19)
        Me.optG3b.Name = "optG3b"
        Me.optG3b.Size = New System.Drawing.Size(62, 21)
        Me.optG3b.TabIndex = 1
        Me.optG3b.Tag = "7"
        Me.optG3b.Text = "From"
        '
        'optG3a
        '
        Me.optG3a.Checked = True
        Me.optG3a.Location = New System.Drawing.Point(18, 20)
        Me.optG3a.Name = "optG3a"
        Me.optG3a.Size = New System.Drawing.Size(62, 21)
        Me.optG3a.TabIndex = 0
        Me.optG3a.TabStop = True
        Me.optG3a.Text = "All"
        '
        'GrpG2
        '
        Me.GrpG2.BackColor = System.Drawing.Color.Transparent
        Me.GrpG2.Controls.Add(Me.cmbG2b)
        Me.GrpG2.Controls.Add(Me.cmbG2a)
        Me.GrpG2.Controls.Add(Me.Label10)
        Me.GrpG2.Controls.Add(Me.optg2b)
        Me.GrpG2.Controls.Add(Me.optG2a)
        Me.GrpG2.Location = New System.Drawing.Point(156, 158)
        Me.GrpG2.Name = "GrpG2"
        Me.GrpG2.Size = New System.Drawing.Size(452, 58)
        Me.GrpG2.TabIndex = 25
        Me.GrpG2.TabStop = False
        Me.GrpG2.Text = "Activity Filters:"
        '
        'cmbG2b
        '
        Me.cmbG2b.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbG2b.Enabled = False
        Me.cmbG2b.Location = New System.Drawing.Point(314, 20)
        Me.cmbG2b.Name = "cmbG2b"
        Me.cmbG2b.Size = New System.Drawing.Size(132, 22)
        Me.cmbG2b.TabIndex = 5
        Me.cmbG2b.Tag = "6"
        '
        'cmbG2a
        '
        Me.cmbG2a.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbG2a.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbG2a.Enabled = False
        Me.cmbG2a.Location = New System.Drawing.Point(150, 20)
        Me.cmbG2a.Name = "cmbG2a"
        Me.cmbG2a.Size = New System.Drawing.Size(132, 22)
        Me.cmbG2a.TabIndex = 4
        Me.cmbG2a.Tag = "5"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(292, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "To"
        '
        'optg2b
        '
        Me.optg2b.Location = New System.Drawing.Point(84, 22)
        Me.optg2b.Name = "optg2b"
        Me.optg2b.Size = New System.Drawing.Size(62, 21)
        Me.optg2b.TabIndex = 1
        Me.optg2b.Tag = "4"
        Me.optg2b.Text = "From"
        '
        'optG2a
        '
        Me.optG2a.Checked = True
        Me.optG2a.Location = New System.Drawing.Point(18, 24)
        Me.optG2a.Name = "optG2a"
        Me.optG2a.Size = New System.Drawing.Size(62, 21)
        Me.optG2a.TabIndex = 0
        Me.optG2a.TabStop = True
        Me.optG2a.Text = "All"
        '
        'GrpG1
        '
        Me.GrpG1.BackColor = System.Drawing.Color.Transparent
        Me.GrpG1.Controls.Add(Me.cmbG1b)
        Me.GrpG1.Controls.Add(Me.cmbG1a)
        Me.GrpG1.Controls.Add(Me.Label11)
        Me.GrpG1.Controls.Add(Me.optG1b)
        Me.GrpG1.Controls.Add(Me.optG1a)
        Me.GrpG1.Location = New System.Drawing.Point(156, 91)
        Me.GrpG1.Name = "GrpG1"
        Me.GrpG1.Size = New System.Drawing.Size(452, 58)
        Me.GrpG1.TabIndex = 24
        Me.GrpG1.TabStop = False
        Me.GrpG1.Text = "Last Modified Filters:"
        '
        'cmbG1b
        '
        Me.cmbG1b.BackColor = System.Drawing.SystemColors.Window
        Me.cmbG1b.Location = New System.Drawing.Point(314, 22)
        Me.cmbG1b.Name = "cmbG1b"
        Me.cmbG1b.NonAutoSizeHeight = 24
        Me.cmbG1b.Size = New System.Drawing.Size(132, 21)
        Me.cmbG1b.SpinButtonsVisible = True
        Me.cmbG1b.TabIndex = 5
        Me.cmbG1b.Tag = "3"
        Me.cmbG1b.Value = New Date(2005, 6, 14, 0, 0, 0, 0)
        '
        'cmbG1a
        '
        Me.cmbG1a.BackColor = System.Drawing.SystemColors.Window
        Me.cmbG1a.Location = New System.Drawing.Point(150, 22)
        Me.cmbG1a.Name = "cmbG1a"
        Me.cmbG1a.NonAutoSizeHeight = 24
        Me.cmbG1a.Size = New System.Drawing.Size(132, 21)
        Me.cmbG1a.SpinButtonsVisible = True
        Me.cmbG1a.TabIndex = 4
        Me.cmbG1a.Tag = "2"
        Me.cmbG1a.Value = New Date(2005, 6, 14, 0, 0, 0, 0)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(292, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 16)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "To"
        '
        'optG1b
        '
        Me.optG1b.Location = New System.Drawing.Point(84, 22)
        Me.optG1b.Name = "optG1b"
        Me.optG1b.Size = New System.Drawing.Size(62, 21)
        Me.optG1b.TabIndex = 1
        Me.optG1b.Tag = "1"
        Me.optG1b.Text = "From"
        '
        'optG1a
        '
        Me.optG1a.Checked = True
        Me.optG1a.Location = New System.Drawing.Point(18, 22)
        Me.optG1a.Name = "optG1a"
        Me.optG1a.Size = New System.Drawing.Size(62, 21)
        Me.optG1a.TabIndex = 0
        Me.optG1a.TabStop = True
        Me.optG1a.Text = "All"
        '
        'chkIgnoreLastSyncDateGet
        '
        Me.chkIgnoreLastSyncDateGet.BackColor = System.Drawing.Color.Transparent
        Me.chkIgnoreLastSyncDateGet.Location = New System.Drawing.Point(432, 6)
        Me.chkIgnoreLastSyncDateGet.Name = "chkIgnoreLastSyncDateGet"
        Me.chkIgnoreLastSyncDateGet.Size = New System.Drawing.Size(174, 18)
        Me.chkIgnoreLastSyncDateGet.TabIndex = 23
        Me.chkIgnoreLastSyncDateGet.Tag = "11"
        Me.chkIgnoreLastSyncDateGet.Text = "Ignore Last Sync Date"
        Me.chkIgnoreLastSyncDateGet.UseVisualStyleBackColor = False
        Me.chkIgnoreLastSyncDateGet.Visible = False
        '
        'chkDoNotGet
        '
        Me.chkDoNotGet.BackColor = System.Drawing.Color.Transparent
        Me.chkDoNotGet.Location = New System.Drawing.Point(164, 6)
        Me.chkDoNotGet.Name = "chkDoNotGet"
        Me.chkDoNotGet.Size = New System.Drawing.Size(168, 18)
        Me.chkDoNotGet.TabIndex = 22
        Me.chkDoNotGet.Tag = "10"
        Me.chkDoNotGet.Text = "Do Not Send Activity Codes"
        Me.chkDoNotGet.UseVisualStyleBackColor = False
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox11.Controls.Add(Me.optMostRecentGet)
        Me.GroupBox11.Controls.Add(Me.optAlwaysGet)
        Me.GroupBox11.Controls.Add(Me.optNeverGet)
        Me.GroupBox11.Location = New System.Drawing.Point(156, 24)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(452, 58)
        Me.GroupBox11.TabIndex = 21
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Overwrite Rule for Duplicate Records:"
        '
        'optMostRecentGet
        '
        Me.optMostRecentGet.Location = New System.Drawing.Point(312, 28)
        Me.optMostRecentGet.Name = "optMostRecentGet"
        Me.optMostRecentGet.Size = New System.Drawing.Size(92, 16)
        Me.optMostRecentGet.TabIndex = 2
        Me.optMostRecentGet.Text = "Most Recent"
        Me.optMostRecentGet.Visible = False
        '
        'optAlwaysGet
        '
        Me.optAlwaysGet.Checked = True
        Me.optAlwaysGet.Location = New System.Drawing.Point(202, 28)
        Me.optAlwaysGet.Name = "optAlwaysGet"
        Me.optAlwaysGet.Size = New System.Drawing.Size(64, 16)
        Me.optAlwaysGet.TabIndex = 1
        Me.optAlwaysGet.TabStop = True
        Me.optAlwaysGet.Text = "Always"
        '
        'optNeverGet
        '
        Me.optNeverGet.Location = New System.Drawing.Point(66, 28)
        Me.optNeverGet.Name = "optNeverGet"
        Me.optNeverGet.Size = New System.Drawing.Size(64, 16)
        Me.optNeverGet.TabIndex = 0
        Me.optNeverGet.Text = "Never"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.lblLastSyncGet)
        Me.GroupBox6.Location = New System.Drawing.Point(2, 224)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(146, 60)
        Me.GroupBox6.TabIndex = 20
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Last Sync on:"
        '
        'lblLastSyncGet
        '
        Me.lblLastSyncGet.Location = New System.Drawing.Point(3, 25)
        Me.lblLastSyncGet.Name = "lblLastSyncGet"
        Me.lblLastSyncGet.Size = New System.Drawing.Size(131, 15)
        Me.lblLastSyncGet.TabIndex = 0
        Me.lblLastSyncGet.Text = "12/12/2005 12:30:04 AM"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(4, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 16)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Module:"
        '
        'lstGetItems
        '
        Me.lstGetItems.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGetItems.ItemHeight = 16
        Me.lstGetItems.Items.AddRange(New Object() {"Activity Code", "Expense Code", "Employee", "Vendor", "Client", "Project", "Time Entries", "Expenses", "Invoice", "Payment", "Charts of Accounts", "Vendor Bills"})
        Me.lstGetItems.Location = New System.Drawing.Point(4, 26)
        Me.lstGetItems.Name = "lstGetItems"
        Me.lstGetItems.Size = New System.Drawing.Size(142, 196)
        Me.lstGetItems.TabIndex = 11
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.GroupBox1)
        Me.UltraTabPageControl4.Controls.Add(Me.GrpPaymentAcct)
        Me.UltraTabPageControl4.Controls.Add(Me.GrpInvoiceAcct)
        Me.UltraTabPageControl4.Controls.Add(Me.GrpActExpAccount)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(614, 303)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmbVendorBillSalesAcc)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbVendorBillAPAcc)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 242)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(604, 57)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Default Account for VendorBills Sent to Peachtree:"
        '
        'cmbVendorBillSalesAcc
        '
        Me.cmbVendorBillSalesAcc.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbVendorBillSalesAcc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cmbVendorBillSalesAcc.Location = New System.Drawing.Point(449, 23)
        Me.cmbVendorBillSalesAcc.Name = "cmbVendorBillSalesAcc"
        Me.cmbVendorBillSalesAcc.Size = New System.Drawing.Size(148, 22)
        Me.cmbVendorBillSalesAcc.TabIndex = 14
        Me.cmbVendorBillSalesAcc.Tag = "5"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(364, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Sales Account:"
        '
        'cmbVendorBillAPAcc
        '
        Me.cmbVendorBillAPAcc.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbVendorBillAPAcc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cmbVendorBillAPAcc.Location = New System.Drawing.Point(140, 21)
        Me.cmbVendorBillAPAcc.Name = "cmbVendorBillAPAcc"
        Me.cmbVendorBillAPAcc.Size = New System.Drawing.Size(160, 22)
        Me.cmbVendorBillAPAcc.TabIndex = 12
        Me.cmbVendorBillAPAcc.Tag = "5"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(52, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "A/P Account:"
        '
        'GrpPaymentAcct
        '
        Me.GrpPaymentAcct.BackColor = System.Drawing.Color.Transparent
        Me.GrpPaymentAcct.Controls.Add(Me.cmbPaymentCashAcct)
        Me.GrpPaymentAcct.Controls.Add(Me.Label18)
        Me.GrpPaymentAcct.Location = New System.Drawing.Point(6, 179)
        Me.GrpPaymentAcct.Name = "GrpPaymentAcct"
        Me.GrpPaymentAcct.Size = New System.Drawing.Size(604, 57)
        Me.GrpPaymentAcct.TabIndex = 2
        Me.GrpPaymentAcct.TabStop = False
        Me.GrpPaymentAcct.Text = "Default Account for Payments Sent to Peachtree:"
        '
        'cmbPaymentCashAcct
        '
        Me.cmbPaymentCashAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbPaymentCashAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPaymentCashAcct.Location = New System.Drawing.Point(140, 21)
        Me.cmbPaymentCashAcct.Name = "cmbPaymentCashAcct"
        Me.cmbPaymentCashAcct.Size = New System.Drawing.Size(160, 22)
        Me.cmbPaymentCashAcct.TabIndex = 12
        Me.cmbPaymentCashAcct.Tag = "5"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(52, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Cash Account:"
        '
        'GrpInvoiceAcct
        '
        Me.GrpInvoiceAcct.BackColor = System.Drawing.Color.Transparent
        Me.GrpInvoiceAcct.Controls.Add(Me.cmbInvoiceGLAcct)
        Me.GrpInvoiceAcct.Controls.Add(Me.Label16)
        Me.GrpInvoiceAcct.Controls.Add(Me.cmbInvoiceArAcct)
        Me.GrpInvoiceAcct.Controls.Add(Me.Label17)
        Me.GrpInvoiceAcct.Location = New System.Drawing.Point(6, 112)
        Me.GrpInvoiceAcct.Name = "GrpInvoiceAcct"
        Me.GrpInvoiceAcct.Size = New System.Drawing.Size(604, 61)
        Me.GrpInvoiceAcct.TabIndex = 1
        Me.GrpInvoiceAcct.TabStop = False
        Me.GrpInvoiceAcct.Text = "Default Account for Invoices Sent to Peachtree: "
        '
        'cmbInvoiceGLAcct
        '
        Me.cmbInvoiceGLAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbInvoiceGLAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbInvoiceGLAcct.Location = New System.Drawing.Point(448, 24)
        Me.cmbInvoiceGLAcct.Name = "cmbInvoiceGLAcct"
        Me.cmbInvoiceGLAcct.Size = New System.Drawing.Size(148, 22)
        Me.cmbInvoiceGLAcct.TabIndex = 11
        Me.cmbInvoiceGLAcct.Tag = "5"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(372, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "G/L  Account:"
        '
        'cmbInvoiceArAcct
        '
        Me.cmbInvoiceArAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbInvoiceArAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbInvoiceArAcct.Location = New System.Drawing.Point(140, 24)
        Me.cmbInvoiceArAcct.Name = "cmbInvoiceArAcct"
        Me.cmbInvoiceArAcct.Size = New System.Drawing.Size(160, 22)
        Me.cmbInvoiceArAcct.TabIndex = 9
        Me.cmbInvoiceArAcct.Tag = "5"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(55, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "A/R Account:"
        '
        'GrpActExpAccount
        '
        Me.GrpActExpAccount.BackColor = System.Drawing.Color.Transparent
        Me.GrpActExpAccount.Controls.Add(Me.cmbActivityCostSalesAcct)
        Me.GrpActExpAccount.Controls.Add(Me.cmbActivityInventoryAcct)
        Me.GrpActExpAccount.Controls.Add(Me.Label15)
        Me.GrpActExpAccount.Controls.Add(Me.Label14)
        Me.GrpActExpAccount.Controls.Add(Me.cmbActivityGLSalesAcct)
        Me.GrpActExpAccount.Controls.Add(Me.Label13)
        Me.GrpActExpAccount.Controls.Add(Me.cmbActivityGLIncomeAcct)
        Me.GrpActExpAccount.Controls.Add(Me.Label8)
        Me.GrpActExpAccount.Location = New System.Drawing.Point(6, 14)
        Me.GrpActExpAccount.Name = "GrpActExpAccount"
        Me.GrpActExpAccount.Size = New System.Drawing.Size(604, 92)
        Me.GrpActExpAccount.TabIndex = 0
        Me.GrpActExpAccount.TabStop = False
        Me.GrpActExpAccount.Text = "Default Account for Expenses/Activities Sent to Peachtree : "
        '
        'cmbActivityCostSalesAcct
        '
        Me.cmbActivityCostSalesAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbActivityCostSalesAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbActivityCostSalesAcct.Location = New System.Drawing.Point(448, 58)
        Me.cmbActivityCostSalesAcct.Name = "cmbActivityCostSalesAcct"
        Me.cmbActivityCostSalesAcct.Size = New System.Drawing.Size(148, 22)
        Me.cmbActivityCostSalesAcct.TabIndex = 11
        Me.cmbActivityCostSalesAcct.Tag = "5"
        '
        'cmbActivityInventoryAcct
        '
        Me.cmbActivityInventoryAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbActivityInventoryAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbActivityInventoryAcct.Location = New System.Drawing.Point(448, 24)
        Me.cmbActivityInventoryAcct.Name = "cmbActivityInventoryAcct"
        Me.cmbActivityInventoryAcct.Size = New System.Drawing.Size(148, 22)
        Me.cmbActivityInventoryAcct.TabIndex = 10
        Me.cmbActivityInventoryAcct.Tag = "5"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(308, 62)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "G/L Cost of Sales Account:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(326, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "G/L Inventory Account:"
        '
        'cmbActivityGLSalesAcct
        '
        Me.cmbActivityGLSalesAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbActivityGLSalesAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbActivityGLSalesAcct.Location = New System.Drawing.Point(140, 58)
        Me.cmbActivityGLSalesAcct.Name = "cmbActivityGLSalesAcct"
        Me.cmbActivityGLSalesAcct.Size = New System.Drawing.Size(160, 22)
        Me.cmbActivityGLSalesAcct.TabIndex = 7
        Me.cmbActivityGLSalesAcct.Tag = "5"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "G/L Sales Account:"
        '
        'cmbActivityGLIncomeAcct
        '
        Me.cmbActivityGLIncomeAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbActivityGLIncomeAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbActivityGLIncomeAcct.Location = New System.Drawing.Point(140, 24)
        Me.cmbActivityGLIncomeAcct.Name = "cmbActivityGLIncomeAcct"
        Me.cmbActivityGLIncomeAcct.Size = New System.Drawing.Size(160, 22)
        Me.cmbActivityGLIncomeAcct.TabIndex = 5
        Me.cmbActivityGLIncomeAcct.Tag = "5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "G/L Income Account:"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.GroupBox8)
        Me.UltraTabPageControl5.Controls.Add(Me.GroupBox7)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(2, 21)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(614, 303)
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.cmdAdd)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Controls.Add(Me.cmbEmpPayrollGroups)
        Me.GroupBox8.Controls.Add(Me.cmbEmpPayroll)
        Me.GroupBox8.Controls.Add(Me.optEmpGroup)
        Me.GroupBox8.Controls.Add(Me.optEmp)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 77)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(603, 223)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Payroll Item Assignment Per Employee or Group"
        '
        'cmdAdd
        '
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAdd.Location = New System.Drawing.Point(507, 31)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(65, 26)
        Me.cmdAdd.TabIndex = 38
        Me.cmdAdd.Text = "&Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.cmbFlag)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems8)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems7)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems6)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems5)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems4)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems3)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems2)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.cmbPayrollItems1)
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Location = New System.Drawing.Point(0, 81)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(603, 142)
        Me.GroupBox9.TabIndex = 37
        Me.GroupBox9.TabStop = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(593, 16)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "The below numbers refer to the order in which the Pay Types are listed in PeachTr" & _
            "ee ""Pay Types"" drop down."
        '
        'cmbFlag
        '
        Appearance74.BackColor = System.Drawing.Color.White
        Me.cmbFlag.Appearance = Appearance74
        Me.cmbFlag.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbFlag.DisplayLayout.Appearance = Appearance1
        Me.cmbFlag.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbFlag.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance142.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance142.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance142.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance142.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbFlag.DisplayLayout.GroupByBox.Appearance = Appearance142
        Appearance143.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbFlag.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance143
        Me.cmbFlag.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance144.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance144.BackColor2 = System.Drawing.SystemColors.Control
        Appearance144.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance144.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbFlag.DisplayLayout.GroupByBox.PromptAppearance = Appearance144
        Me.cmbFlag.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbFlag.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFlag.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbFlag.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.cmbFlag.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbFlag.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFlag.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbFlag.DisplayLayout.Override.CellAppearance = Appearance8
        Me.cmbFlag.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbFlag.DisplayLayout.Override.CellPadding = 0
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbFlag.DisplayLayout.Override.GroupByRowAppearance = Appearance14
        Appearance15.TextHAlignAsString = "Left"
        Me.cmbFlag.DisplayLayout.Override.HeaderAppearance = Appearance15
        Me.cmbFlag.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbFlag.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Appearance17.BorderColor = System.Drawing.Color.Silver
        Me.cmbFlag.DisplayLayout.Override.RowAppearance = Appearance17
        Me.cmbFlag.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance21.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbFlag.DisplayLayout.Override.TemplateAddRowAppearance = Appearance21
        Me.cmbFlag.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbFlag.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbFlag.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbFlag.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbFlag.Location = New System.Drawing.Point(399, 114)
        Me.cmbFlag.Name = "cmbFlag"
        Me.cmbFlag.Size = New System.Drawing.Size(66, 22)
        Me.cmbFlag.TabIndex = 55
        '
        'cmbPayrollItems8
        '
        Appearance9.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems8.Appearance = Appearance9
        Me.cmbPayrollItems8.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems8.DisplayLayout.Appearance = Appearance10
        Me.cmbPayrollItems8.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems8.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems8.DisplayLayout.GroupByBox.Appearance = Appearance11
        Appearance12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems8.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance12
        Me.cmbPayrollItems8.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance13.BackColor2 = System.Drawing.SystemColors.Control
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems8.DisplayLayout.GroupByBox.PromptAppearance = Appearance13
        Me.cmbPayrollItems8.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems8.DisplayLayout.MaxRowScrollRegions = 1
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems8.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems8.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.cmbPayrollItems8.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems8.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems8.DisplayLayout.Override.CardAreaAppearance = Appearance27
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Appearance22.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems8.DisplayLayout.Override.CellAppearance = Appearance22
        Me.cmbPayrollItems8.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems8.DisplayLayout.Override.CellPadding = 0
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems8.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance23.TextHAlignAsString = "Left"
        Me.cmbPayrollItems8.DisplayLayout.Override.HeaderAppearance = Appearance23
        Me.cmbPayrollItems8.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems8.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems8.DisplayLayout.Override.RowAppearance = Appearance20
        Me.cmbPayrollItems8.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems8.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.cmbPayrollItems8.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems8.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems8.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems8.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbPayrollItems8.Location = New System.Drawing.Point(471, 114)
        Me.cmbPayrollItems8.Name = "cmbPayrollItems8"
        Me.cmbPayrollItems8.Size = New System.Drawing.Size(102, 22)
        Me.cmbPayrollItems8.TabIndex = 55
        '
        'cmbPayrollItems7
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems7.Appearance = Appearance28
        Me.cmbPayrollItems7.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems7.DisplayLayout.Appearance = Appearance29
        Me.cmbPayrollItems7.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems7.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance30.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems7.DisplayLayout.GroupByBox.Appearance = Appearance30
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems7.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance31
        Me.cmbPayrollItems7.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance32.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance32.BackColor2 = System.Drawing.SystemColors.Control
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance32.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems7.DisplayLayout.GroupByBox.PromptAppearance = Appearance32
        Me.cmbPayrollItems7.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems7.DisplayLayout.MaxRowScrollRegions = 1
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Appearance33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems7.DisplayLayout.Override.ActiveCellAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.SystemColors.Highlight
        Appearance34.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems7.DisplayLayout.Override.ActiveRowAppearance = Appearance34
        Me.cmbPayrollItems7.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems7.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems7.DisplayLayout.Override.CardAreaAppearance = Appearance35
        Appearance36.BorderColor = System.Drawing.Color.Silver
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems7.DisplayLayout.Override.CellAppearance = Appearance36
        Me.cmbPayrollItems7.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems7.DisplayLayout.Override.CellPadding = 0
        Appearance37.BackColor = System.Drawing.SystemColors.Control
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems7.DisplayLayout.Override.GroupByRowAppearance = Appearance37
        Appearance40.TextHAlignAsString = "Left"
        Me.cmbPayrollItems7.DisplayLayout.Override.HeaderAppearance = Appearance40
        Me.cmbPayrollItems7.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems7.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance38.BackColor = System.Drawing.SystemColors.Window
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems7.DisplayLayout.Override.RowAppearance = Appearance38
        Me.cmbPayrollItems7.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems7.DisplayLayout.Override.TemplateAddRowAppearance = Appearance39
        Me.cmbPayrollItems7.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems7.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems7.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems7.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbPayrollItems7.Location = New System.Drawing.Point(399, 86)
        Me.cmbPayrollItems7.Name = "cmbPayrollItems7"
        Me.cmbPayrollItems7.Size = New System.Drawing.Size(174, 22)
        Me.cmbPayrollItems7.TabIndex = 54
        '
        'cmbPayrollItems6
        '
        Appearance41.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems6.Appearance = Appearance41
        Me.cmbPayrollItems6.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Appearance42.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems6.DisplayLayout.Appearance = Appearance42
        Me.cmbPayrollItems6.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems6.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance43.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance43.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance43.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems6.DisplayLayout.GroupByBox.Appearance = Appearance43
        Appearance44.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems6.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance44
        Me.cmbPayrollItems6.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance45.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance45.BackColor2 = System.Drawing.SystemColors.Control
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance45.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems6.DisplayLayout.GroupByBox.PromptAppearance = Appearance45
        Me.cmbPayrollItems6.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems6.DisplayLayout.MaxRowScrollRegions = 1
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Appearance46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems6.DisplayLayout.Override.ActiveCellAppearance = Appearance46
        Appearance47.BackColor = System.Drawing.SystemColors.Highlight
        Appearance47.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems6.DisplayLayout.Override.ActiveRowAppearance = Appearance47
        Me.cmbPayrollItems6.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems6.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance48.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems6.DisplayLayout.Override.CardAreaAppearance = Appearance48
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Appearance49.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems6.DisplayLayout.Override.CellAppearance = Appearance49
        Me.cmbPayrollItems6.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems6.DisplayLayout.Override.CellPadding = 0
        Appearance50.BackColor = System.Drawing.SystemColors.Control
        Appearance50.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance50.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance50.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems6.DisplayLayout.Override.GroupByRowAppearance = Appearance50
        Appearance51.TextHAlignAsString = "Left"
        Me.cmbPayrollItems6.DisplayLayout.Override.HeaderAppearance = Appearance51
        Me.cmbPayrollItems6.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems6.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance52.BackColor = System.Drawing.SystemColors.Window
        Appearance52.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems6.DisplayLayout.Override.RowAppearance = Appearance52
        Me.cmbPayrollItems6.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance53.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems6.DisplayLayout.Override.TemplateAddRowAppearance = Appearance53
        Me.cmbPayrollItems6.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems6.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems6.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems6.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbPayrollItems6.Location = New System.Drawing.Point(399, 58)
        Me.cmbPayrollItems6.Name = "cmbPayrollItems6"
        Me.cmbPayrollItems6.Size = New System.Drawing.Size(174, 22)
        Me.cmbPayrollItems6.TabIndex = 53
        '
        'cmbPayrollItems5
        '
        Appearance54.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems5.Appearance = Appearance54
        Me.cmbPayrollItems5.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance55.BackColor = System.Drawing.SystemColors.Window
        Appearance55.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems5.DisplayLayout.Appearance = Appearance55
        Me.cmbPayrollItems5.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems5.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance56.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance56.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance56.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance56.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems5.DisplayLayout.GroupByBox.Appearance = Appearance56
        Appearance57.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems5.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance57
        Me.cmbPayrollItems5.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance58.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance58.BackColor2 = System.Drawing.SystemColors.Control
        Appearance58.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance58.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems5.DisplayLayout.GroupByBox.PromptAppearance = Appearance58
        Me.cmbPayrollItems5.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems5.DisplayLayout.MaxRowScrollRegions = 1
        Appearance59.BackColor = System.Drawing.SystemColors.Window
        Appearance59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems5.DisplayLayout.Override.ActiveCellAppearance = Appearance59
        Appearance60.BackColor = System.Drawing.SystemColors.Highlight
        Appearance60.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems5.DisplayLayout.Override.ActiveRowAppearance = Appearance60
        Me.cmbPayrollItems5.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems5.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance61.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems5.DisplayLayout.Override.CardAreaAppearance = Appearance61
        Appearance62.BorderColor = System.Drawing.Color.Silver
        Appearance62.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems5.DisplayLayout.Override.CellAppearance = Appearance62
        Me.cmbPayrollItems5.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems5.DisplayLayout.Override.CellPadding = 0
        Appearance63.BackColor = System.Drawing.SystemColors.Control
        Appearance63.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance63.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance63.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems5.DisplayLayout.Override.GroupByRowAppearance = Appearance63
        Appearance64.TextHAlignAsString = "Left"
        Me.cmbPayrollItems5.DisplayLayout.Override.HeaderAppearance = Appearance64
        Me.cmbPayrollItems5.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems5.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance65.BackColor = System.Drawing.SystemColors.Window
        Appearance65.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems5.DisplayLayout.Override.RowAppearance = Appearance65
        Me.cmbPayrollItems5.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance66.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems5.DisplayLayout.Override.TemplateAddRowAppearance = Appearance66
        Me.cmbPayrollItems5.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems5.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems5.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems5.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbPayrollItems5.Location = New System.Drawing.Point(399, 29)
        Me.cmbPayrollItems5.Name = "cmbPayrollItems5"
        Me.cmbPayrollItems5.Size = New System.Drawing.Size(174, 22)
        Me.cmbPayrollItems5.TabIndex = 52
        '
        'cmbPayrollItems4
        '
        Appearance67.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems4.Appearance = Appearance67
        Me.cmbPayrollItems4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance68.BackColor = System.Drawing.SystemColors.Window
        Appearance68.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems4.DisplayLayout.Appearance = Appearance68
        Me.cmbPayrollItems4.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems4.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance69.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance69.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance69.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems4.DisplayLayout.GroupByBox.Appearance = Appearance69
        Appearance70.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems4.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance70
        Me.cmbPayrollItems4.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance71.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance71.BackColor2 = System.Drawing.SystemColors.Control
        Appearance71.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance71.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems4.DisplayLayout.GroupByBox.PromptAppearance = Appearance71
        Me.cmbPayrollItems4.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems4.DisplayLayout.MaxRowScrollRegions = 1
        Appearance72.BackColor = System.Drawing.SystemColors.Window
        Appearance72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems4.DisplayLayout.Override.ActiveCellAppearance = Appearance72
        Appearance73.BackColor = System.Drawing.SystemColors.Highlight
        Appearance73.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems4.DisplayLayout.Override.ActiveRowAppearance = Appearance73
        Me.cmbPayrollItems4.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems4.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance75.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems4.DisplayLayout.Override.CardAreaAppearance = Appearance75
        Appearance76.BorderColor = System.Drawing.Color.Silver
        Appearance76.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems4.DisplayLayout.Override.CellAppearance = Appearance76
        Me.cmbPayrollItems4.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems4.DisplayLayout.Override.CellPadding = 0
        Appearance77.BackColor = System.Drawing.SystemColors.Control
        Appearance77.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance77.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance77.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance77.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems4.DisplayLayout.Override.GroupByRowAppearance = Appearance77
        Appearance78.TextHAlignAsString = "Left"
        Me.cmbPayrollItems4.DisplayLayout.Override.HeaderAppearance = Appearance78
        Me.cmbPayrollItems4.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems4.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance79.BackColor = System.Drawing.SystemColors.Window
        Appearance79.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems4.DisplayLayout.Override.RowAppearance = Appearance79
        Me.cmbPayrollItems4.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance80.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems4.DisplayLayout.Override.TemplateAddRowAppearance = Appearance80
        Me.cmbPayrollItems4.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems4.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems4.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems4.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbPayrollItems4.Location = New System.Drawing.Point(150, 114)
        Me.cmbPayrollItems4.Name = "cmbPayrollItems4"
        Me.cmbPayrollItems4.Size = New System.Drawing.Size(174, 22)
        Me.cmbPayrollItems4.TabIndex = 51
        '
        'cmbPayrollItems3
        '
        Appearance81.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems3.Appearance = Appearance81
        Me.cmbPayrollItems3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance83.BackColor = System.Drawing.SystemColors.Window
        Appearance83.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems3.DisplayLayout.Appearance = Appearance83
        Me.cmbPayrollItems3.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems3.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance84.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance84.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance84.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems3.DisplayLayout.GroupByBox.Appearance = Appearance84
        Appearance85.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems3.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance85
        Me.cmbPayrollItems3.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance86.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance86.BackColor2 = System.Drawing.SystemColors.Control
        Appearance86.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance86.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems3.DisplayLayout.GroupByBox.PromptAppearance = Appearance86
        Me.cmbPayrollItems3.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems3.DisplayLayout.MaxRowScrollRegions = 1
        Appearance87.BackColor = System.Drawing.SystemColors.Window
        Appearance87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems3.DisplayLayout.Override.ActiveCellAppearance = Appearance87
        Appearance88.BackColor = System.Drawing.SystemColors.Highlight
        Appearance88.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems3.DisplayLayout.Override.ActiveRowAppearance = Appearance88
        Me.cmbPayrollItems3.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems3.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance89.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems3.DisplayLayout.Override.CardAreaAppearance = Appearance89
        Appearance90.BorderColor = System.Drawing.Color.Silver
        Appearance90.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems3.DisplayLayout.Override.CellAppearance = Appearance90
        Me.cmbPayrollItems3.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems3.DisplayLayout.Override.CellPadding = 0
        Appearance91.BackColor = System.Drawing.SystemColors.Control
        Appearance91.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance91.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance91.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems3.DisplayLayout.Override.GroupByRowAppearance = Appearance91
        Appearance92.TextHAlignAsString = "Left"
        Me.cmbPayrollItems3.DisplayLayout.Override.HeaderAppearance = Appearance92
        Me.cmbPayrollItems3.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems3.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance93.BackColor = System.Drawing.SystemColors.Window
        Appearance93.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems3.DisplayLayout.Override.RowAppearance = Appearance93
        Me.cmbPayrollItems3.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance94.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems3.DisplayLayout.Override.TemplateAddRowAppearance = Appearance94
        Me.cmbPayrollItems3.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems3.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems3.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems3.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbPayrollItems3.Location = New System.Drawing.Point(150, 86)
        Me.cmbPayrollItems3.Name = "cmbPayrollItems3"
        Me.cmbPayrollItems3.Size = New System.Drawing.Size(174, 22)
        Me.cmbPayrollItems3.TabIndex = 50
        '
        'cmbPayrollItems2
        '
        Appearance95.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems2.Appearance = Appearance95
        Me.cmbPayrollItems2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance96.BackColor = System.Drawing.SystemColors.Window
        Appearance96.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems2.DisplayLayout.Appearance = Appearance96
        Me.cmbPayrollItems2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance97.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance97.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance97.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance97.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems2.DisplayLayout.GroupByBox.Appearance = Appearance97
        Appearance98.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance98
        Me.cmbPayrollItems2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance99.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance99.BackColor2 = System.Drawing.SystemColors.Control
        Appearance99.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance99.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems2.DisplayLayout.GroupByBox.PromptAppearance = Appearance99
        Me.cmbPayrollItems2.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance100.BackColor = System.Drawing.SystemColors.Window
        Appearance100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems2.DisplayLayout.Override.ActiveCellAppearance = Appearance100
        Appearance101.BackColor = System.Drawing.SystemColors.Highlight
        Appearance101.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems2.DisplayLayout.Override.ActiveRowAppearance = Appearance101
        Me.cmbPayrollItems2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance102.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems2.DisplayLayout.Override.CardAreaAppearance = Appearance102
        Appearance103.BorderColor = System.Drawing.Color.Silver
        Appearance103.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems2.DisplayLayout.Override.CellAppearance = Appearance103
        Me.cmbPayrollItems2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems2.DisplayLayout.Override.CellPadding = 0
        Appearance104.BackColor = System.Drawing.SystemColors.Control
        Appearance104.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance104.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance104.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance104.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems2.DisplayLayout.Override.GroupByRowAppearance = Appearance104
        Appearance105.TextHAlignAsString = "Left"
        Me.cmbPayrollItems2.DisplayLayout.Override.HeaderAppearance = Appearance105
        Me.cmbPayrollItems2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance106.BackColor = System.Drawing.SystemColors.Window
        Appearance106.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems2.DisplayLayout.Override.RowAppearance = Appearance106
        Me.cmbPayrollItems2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance107.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance107
        Me.cmbPayrollItems2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems2.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.VisualStudio2005
        Me.cmbPayrollItems2.Location = New System.Drawing.Point(150, 58)
        Me.cmbPayrollItems2.Name = "cmbPayrollItems2"
        Me.cmbPayrollItems2.Size = New System.Drawing.Size(174, 22)
        Me.cmbPayrollItems2.TabIndex = 49
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(344, 116)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 19)
        Me.Label32.TabIndex = 62
        Me.Label32.Text = "Other"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(344, 91)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(95, 13)
        Me.Label31.TabIndex = 61
        Me.Label31.Text = "Holiday"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(344, 63)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(95, 13)
        Me.Label30.TabIndex = 60
        Me.Label30.Text = "Sick"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(344, 34)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 13)
        Me.Label29.TabIndex = 59
        Me.Label29.Text = "Vacation"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(6, 119)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(156, 13)
        Me.Label28.TabIndex = 58
        Me.Label28.Text = "Overtime Non-Billable"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(6, 91)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(156, 13)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "Overtime"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(6, 63)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(156, 13)
        Me.Label26.TabIndex = 56
        Me.Label26.Text = "Regular Non-Billable Time"
        '
        'cmbPayrollItems1
        '
        Appearance1539.BackColor = System.Drawing.Color.White
        Me.cmbPayrollItems1.Appearance = Appearance1539
        Me.cmbPayrollItems1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance108.BackColor = System.Drawing.SystemColors.Window
        Appearance108.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbPayrollItems1.DisplayLayout.Appearance = Appearance108
        Me.cmbPayrollItems1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbPayrollItems1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance109.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance109.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance109.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems1.DisplayLayout.GroupByBox.Appearance = Appearance109
        Appearance110.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance110
        Me.cmbPayrollItems1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance111.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance111.BackColor2 = System.Drawing.SystemColors.Control
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance111.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbPayrollItems1.DisplayLayout.GroupByBox.PromptAppearance = Appearance111
        Me.cmbPayrollItems1.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbPayrollItems1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance112.BackColor = System.Drawing.SystemColors.Window
        Appearance112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPayrollItems1.DisplayLayout.Override.ActiveCellAppearance = Appearance112
        Appearance113.BackColor = System.Drawing.SystemColors.Highlight
        Appearance113.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbPayrollItems1.DisplayLayout.Override.ActiveRowAppearance = Appearance113
        Me.cmbPayrollItems1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbPayrollItems1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance114.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems1.DisplayLayout.Override.CardAreaAppearance = Appearance114
        Appearance115.BorderColor = System.Drawing.Color.Silver
        Appearance115.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbPayrollItems1.DisplayLayout.Override.CellAppearance = Appearance115
        Me.cmbPayrollItems1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbPayrollItems1.DisplayLayout.Override.CellPadding = 0
        Appearance116.BackColor = System.Drawing.SystemColors.Control
        Appearance116.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance116.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance116.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance116.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbPayrollItems1.DisplayLayout.Override.GroupByRowAppearance = Appearance116
        Appearance117.TextHAlignAsString = "Left"
        Me.cmbPayrollItems1.DisplayLayout.Override.HeaderAppearance = Appearance117
        Me.cmbPayrollItems1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbPayrollItems1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance118.BackColor = System.Drawing.SystemColors.Window
        Appearance118.BorderColor = System.Drawing.Color.Silver
        Me.cmbPayrollItems1.DisplayLayout.Override.RowAppearance = Appearance118
        Me.cmbPayrollItems1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbPayrollItems1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance25
        Me.cmbPayrollItems1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbPayrollItems1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbPayrollItems1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbPayrollItems1.Location = New System.Drawing.Point(150, 29)
        Me.cmbPayrollItems1.Name = "cmbPayrollItems1"
        Me.cmbPayrollItems1.Size = New System.Drawing.Size(174, 22)
        Me.cmbPayrollItems1.TabIndex = 42
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 34)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(156, 13)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "Regular Time"
        '
        'cmbEmpPayrollGroups
        '
        Me.cmbEmpPayrollGroups.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance131.BackColor = System.Drawing.SystemColors.Window
        Appearance131.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbEmpPayrollGroups.DisplayLayout.Appearance = Appearance131
        Me.cmbEmpPayrollGroups.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbEmpPayrollGroups.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance132.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance132.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance132.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance132.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbEmpPayrollGroups.DisplayLayout.GroupByBox.Appearance = Appearance132
        Appearance133.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbEmpPayrollGroups.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance133
        Me.cmbEmpPayrollGroups.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance134.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance134.BackColor2 = System.Drawing.SystemColors.Control
        Appearance134.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance134.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbEmpPayrollGroups.DisplayLayout.GroupByBox.PromptAppearance = Appearance134
        Me.cmbEmpPayrollGroups.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbEmpPayrollGroups.DisplayLayout.MaxRowScrollRegions = 1
        Appearance135.BackColor = System.Drawing.SystemColors.Window
        Appearance135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.ActiveCellAppearance = Appearance135
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance136.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.CardAreaAppearance = Appearance136
        Appearance137.BorderColor = System.Drawing.Color.Silver
        Appearance137.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.CellAppearance = Appearance137
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.CellPadding = 0
        Appearance138.BackColor = System.Drawing.SystemColors.Control
        Appearance138.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance138.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance138.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance138.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.GroupByRowAppearance = Appearance138
        Appearance139.TextHAlignAsString = "Left"
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.HeaderAppearance = Appearance139
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance140.BackColor = System.Drawing.SystemColors.Window
        Appearance140.BorderColor = System.Drawing.Color.Silver
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.RowAppearance = Appearance140
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance141.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbEmpPayrollGroups.DisplayLayout.Override.TemplateAddRowAppearance = Appearance141
        Me.cmbEmpPayrollGroups.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbEmpPayrollGroups.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbEmpPayrollGroups.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbEmpPayrollGroups.Enabled = False
        Me.cmbEmpPayrollGroups.Location = New System.Drawing.Point(150, 47)
        Me.cmbEmpPayrollGroups.Name = "cmbEmpPayrollGroups"
        Me.cmbEmpPayrollGroups.Size = New System.Drawing.Size(297, 22)
        Me.cmbEmpPayrollGroups.TabIndex = 34
        '
        'cmbEmpPayroll
        '
        Me.cmbEmpPayroll.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance119.BackColor = System.Drawing.SystemColors.Window
        Appearance119.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbEmpPayroll.DisplayLayout.Appearance = Appearance119
        Me.cmbEmpPayroll.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbEmpPayroll.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance120.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance120.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance120.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance120.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbEmpPayroll.DisplayLayout.GroupByBox.Appearance = Appearance120
        Appearance121.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbEmpPayroll.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance121
        Me.cmbEmpPayroll.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance122.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance122.BackColor2 = System.Drawing.SystemColors.Control
        Appearance122.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance122.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbEmpPayroll.DisplayLayout.GroupByBox.PromptAppearance = Appearance122
        Me.cmbEmpPayroll.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbEmpPayroll.DisplayLayout.MaxRowScrollRegions = 1
        Appearance123.BackColor = System.Drawing.SystemColors.Window
        Appearance123.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbEmpPayroll.DisplayLayout.Override.ActiveCellAppearance = Appearance123
        Appearance124.BackColor = System.Drawing.SystemColors.Highlight
        Appearance124.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbEmpPayroll.DisplayLayout.Override.ActiveRowAppearance = Appearance124
        Me.cmbEmpPayroll.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbEmpPayroll.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance125.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEmpPayroll.DisplayLayout.Override.CardAreaAppearance = Appearance125
        Appearance126.BorderColor = System.Drawing.Color.Silver
        Appearance126.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbEmpPayroll.DisplayLayout.Override.CellAppearance = Appearance126
        Me.cmbEmpPayroll.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbEmpPayroll.DisplayLayout.Override.CellPadding = 0
        Appearance127.BackColor = System.Drawing.SystemColors.Control
        Appearance127.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance127.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance127.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance127.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbEmpPayroll.DisplayLayout.Override.GroupByRowAppearance = Appearance127
        Appearance128.TextHAlignAsString = "Left"
        Me.cmbEmpPayroll.DisplayLayout.Override.HeaderAppearance = Appearance128
        Me.cmbEmpPayroll.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cmbEmpPayroll.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance129.BackColor = System.Drawing.SystemColors.Window
        Appearance129.BorderColor = System.Drawing.Color.Silver
        Me.cmbEmpPayroll.DisplayLayout.Override.RowAppearance = Appearance129
        Me.cmbEmpPayroll.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance130.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbEmpPayroll.DisplayLayout.Override.TemplateAddRowAppearance = Appearance130
        Me.cmbEmpPayroll.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbEmpPayroll.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbEmpPayroll.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbEmpPayroll.Location = New System.Drawing.Point(150, 19)
        Me.cmbEmpPayroll.Name = "cmbEmpPayroll"
        Me.cmbEmpPayroll.Size = New System.Drawing.Size(297, 22)
        Me.cmbEmpPayroll.TabIndex = 33
        '
        'optEmpGroup
        '
        Me.optEmpGroup.Location = New System.Drawing.Point(21, 50)
        Me.optEmpGroup.Name = "optEmpGroup"
        Me.optEmpGroup.Size = New System.Drawing.Size(132, 19)
        Me.optEmpGroup.TabIndex = 36
        Me.optEmpGroup.Text = "Employee Group"
        Me.optEmpGroup.UseVisualStyleBackColor = True
        '
        'optEmp
        '
        Me.optEmp.Checked = True
        Me.optEmp.Location = New System.Drawing.Point(21, 22)
        Me.optEmp.Name = "optEmp"
        Me.optEmp.Size = New System.Drawing.Size(132, 19)
        Me.optEmp.TabIndex = 35
        Me.optEmp.TabStop = True
        Me.optEmp.Text = "Employee"
        Me.optEmp.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.cmbDefaultPayroll)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 13)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(603, 58)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "General Payroll Setting"
        '
        'cmbDefaultPayroll
        '
        Me.cmbDefaultPayroll.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDefaultPayroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDefaultPayroll.Location = New System.Drawing.Point(150, 24)
        Me.cmbDefaultPayroll.Name = "cmbDefaultPayroll"
        Me.cmbDefaultPayroll.Size = New System.Drawing.Size(300, 22)
        Me.cmbDefaultPayroll.TabIndex = 5
        Me.cmbDefaultPayroll.Tag = "5"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(21, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(101, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Default Payroll Item:"
        '
        'clsSyncSettings_Fill_Panel
        '
        Me.clsSyncSettings_Fill_Panel.Controls.Add(Me.UltraTabControl1)
        Me.clsSyncSettings_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.clsSyncSettings_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clsSyncSettings_Fill_Panel.Location = New System.Drawing.Point(0, 52)
        Me.clsSyncSettings_Fill_Panel.Name = "clsSyncSettings_Fill_Panel"
        Me.clsSyncSettings_Fill_Panel.Size = New System.Drawing.Size(618, 326)
        Me.clsSyncSettings_Fill_Panel.TabIndex = 0
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(618, 326)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003Ribbon
        Me.UltraTabControl1.TabIndex = 5
        Me.UltraTabControl1.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.TopLeft
        UltraTab7.Key = "TabGeneral"
        UltraTab7.TabPage = Me.UltraTabPageControl1
        UltraTab7.Text = "General"
        UltraTab8.Key = "TabSend"
        UltraTab8.TabPage = Me.UltraTabPageControl2
        UltraTab8.Text = "Send Settings"
        UltraTab9.Key = "TabGet"
        UltraTab9.TabPage = Me.UltraTabPageControl3
        UltraTab9.Text = "Get Settings"
        UltraTab10.Key = "TabAccounts"
        UltraTab10.TabPage = Me.UltraTabPageControl4
        UltraTab10.Text = "Accounts"
        UltraTab11.TabPage = Me.UltraTabPageControl5
        UltraTab11.Text = "Payroll Settings"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab7, UltraTab8, UltraTab9, UltraTab10, UltraTab11})
        Me.UltraTabControl1.TabsPerRow = 5
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(614, 303)
        '
        '_clsSyncSettings_Toolbars_Dock_Area_Left
        '
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 52)
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.Name = "_clsSyncSettings_Toolbars_Dock_Area_Left"
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 326)
        Me._clsSyncSettings_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Me.UltraToolbarsManager1.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.FloatingSize = New System.Drawing.Size(100, 52)
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool5, ButtonTool6})
        UltraToolbar2.Text = "mainToolBar"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2})
        Me.UltraToolbarsManager1.ToolbarSettings.CaptionPlacement = Infragistics.Win.TextPlacement.BelowImage
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraToolbarsManager1.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance2.Image = resources.GetObject("Appearance2.Image")
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool2.SharedProps.Caption = "&Help"
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool3.SharedProps.Caption = "&Save"
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool4.SharedProps.Caption = "&Close"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool4})
        '
        '_clsSyncSettings_Toolbars_Dock_Area_Right
        '
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(618, 52)
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.Name = "_clsSyncSettings_Toolbars_Dock_Area_Right"
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 326)
        Me._clsSyncSettings_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_clsSyncSettings_Toolbars_Dock_Area_Top
        '
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.Name = "_clsSyncSettings_Toolbars_Dock_Area_Top"
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(618, 52)
        Me._clsSyncSettings_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_clsSyncSettings_Toolbars_Dock_Area_Bottom
        '
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 378)
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.Name = "_clsSyncSettings_Toolbars_Dock_Area_Bottom"
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(618, 0)
        Me._clsSyncSettings_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'clsSyncSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(618, 378)
        Me.Controls.Add(Me.clsSyncSettings_Fill_Panel)
        Me.Controls.Add(Me._clsSyncSettings_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._clsSyncSettings_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._clsSyncSettings_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._clsSyncSettings_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(626, 412)
        Me.MinimumSize = New System.Drawing.Size(626, 412)
        Me.Name = "clsSyncSettings"
        Me.Text = "BillQuick - Peachtree Sync Settings"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.Grp3.ResumeLayout(False)
        Me.Grp3.PerformLayout()
        CType(Me.cmb3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb3a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp2.ResumeLayout(False)
        Me.Grp2.PerformLayout()
        CType(Me.cmb2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb2a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grp1.ResumeLayout(False)
        Me.Grp1.PerformLayout()
        CType(Me.cmb1b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb1a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.GrpG3.ResumeLayout(False)
        Me.GrpG3.PerformLayout()
        CType(Me.cmbG3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbG3a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpG2.ResumeLayout(False)
        Me.GrpG2.PerformLayout()
        CType(Me.cmbG2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbG2a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpG1.ResumeLayout(False)
        Me.GrpG1.PerformLayout()
        CType(Me.cmbG1b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbG1a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cmbVendorBillSalesAcc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVendorBillAPAcc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPaymentAcct.ResumeLayout(False)
        Me.GrpPaymentAcct.PerformLayout()
        CType(Me.cmbPaymentCashAcct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInvoiceAcct.ResumeLayout(False)
        Me.GrpInvoiceAcct.PerformLayout()
        CType(Me.cmbInvoiceGLAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInvoiceArAcct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpActExpAccount.ResumeLayout(False)
        Me.GrpActExpAccount.PerformLayout()
        CType(Me.cmbActivityCostSalesAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbActivityInventoryAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbActivityGLSalesAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbActivityGLIncomeAcct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.cmbFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayrollItems1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmpPayrollGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmpPayroll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.cmbDefaultPayroll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.clsSyncSettings_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
