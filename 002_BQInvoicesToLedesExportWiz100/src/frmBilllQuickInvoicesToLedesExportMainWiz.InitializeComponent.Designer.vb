Partial Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBilllQuickInvoicesToLedesExportMainWiz))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraToolbar7 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("kUTlbWizards")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrevious")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNext")
        Dim ButtonTool56 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFinish")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrevious")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kNext")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kFinish")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lg_gridInvoices = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBQDatabase = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtLedesExportDatafile = New System.Windows.Forms.TextBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBillQuick = New System.Windows.Forms.Button()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEmployerID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCoName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.optClient = New System.Windows.Forms.RadioButton()
        Me.optProject = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSeperator = New System.Windows.Forms.TextBox()
        Me.uchkDisplayTimeKeeper = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbClientMatterID = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkSalesTaxasSeperate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkMapBQExpCode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMapCustomSettings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ChkActivityCodeTaskCode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.chkMapBQActCode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkJtInvOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.gridInvoices = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.chkInvNo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtInv = New System.Windows.Forms.TextBox()
        Me.cmdInvShow = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ddtEndDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.ddtStartDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor()
        Me.chkInvDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmbClientID = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.lblClientID = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbActivityID = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.gridMapping = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cmbExpClientID = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmbExpenseID = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.gridExpenseMapping = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cmdSaveExp = New System.Windows.Forms.Button()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkFixedProjects = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmbProjectID = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnClone = New System.Windows.Forms.Button()
        Me.btnSaveProjectEntry = New System.Windows.Forms.Button()
        Me.grbSuppressTE = New System.Windows.Forms.GroupBox()
        Me.chkSuppressTE = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtTKName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UltraCheckEditor1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtTotalAmount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.uchkTotalAmt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtTimeKeeperID = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtTaskCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtAdjustmentAmount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.txtAmount = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.txtUnits = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.cmbUseDate = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cmbCustomFields = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.chkSalesTax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.uchkCategory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.uchkUnits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.uchkAmount = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.uchkAdjustmentAmount = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.optExpense = New System.Windows.Forms.RadioButton()
        Me.uchkDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.optFee = New System.Windows.Forms.RadioButton()
        Me.uchkTaskCode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.uchkProjectId = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.uchkTimeKeeperID = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.uchkDescription = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.rd2kXML = New System.Windows.Forms.RadioButton()
        Me.rd19998B = New System.Windows.Forms.RadioButton()
        Me.lblBQExportDataFilePath = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lblFinishMessage = New System.Windows.Forms.Label()
        Me.lblFinishMessageBody = New System.Windows.Forms.Label()
        Me.lblDoneMessage = New System.Windows.Forms.Label()
        Me.localGrid = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.tabBQTSWizard = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.frmBQTSMainWiz_Fill_Panel = New System.Windows.Forms.Panel()
        Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.UT = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.UltraCombo2 = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.UltraGrid1 = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lg_gridInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.cmbClientMatterID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gridInvoices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.ddtEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.cmbClientID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.cmbActivityID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        CType(Me.cmbExpClientID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.cmbExpenseID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridExpenseMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.cmbProjectID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.grbSuppressTE.SuspendLayout()
        CType(Me.txtTKName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeKeeperID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdjustmentAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUseDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCustomFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.localGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabBQTSWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBQTSWizard.SuspendLayout()
        Me.frmBQTSMainWiz_Fill_Panel.SuspendLayout()
        CType(Me.UT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCombo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.PictureBox1)
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.lg_gridInvoices)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(689, 373)
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(594, 343)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 15)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Step 1 of 6"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(149, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(533, 88)
        Me.Label9.TabIndex = 50
        Me.Label9.Tag = ""
        Me.Label9.Text = "This wizard walks you through the steps to export BillQuick Invoice(s) to LEDES  " & _
            "file format."
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(148, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(308, 22)
        Me.Label8.TabIndex = 49
        Me.Label8.Tag = ""
        Me.Label8.Text = "Thank you for choosing BillQuick."
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(180, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(431, 24)
        Me.Label7.TabIndex = 47
        Me.Label7.Tag = "1000"
        Me.Label7.Text = "Welcome!"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lg_gridInvoices
        '
        Me.lg_gridInvoices.Cursor = System.Windows.Forms.Cursors.Default
        Me.lg_gridInvoices.Location = New System.Drawing.Point(691, 254)
        Me.lg_gridInvoices.Name = "lg_gridInvoices"
        Me.lg_gridInvoices.Size = New System.Drawing.Size(9, 92)
        Me.lg_gridInvoices.TabIndex = 52
        Me.lg_gridInvoices.Text = "UltraGrid1"
        Me.lg_gridInvoices.Visible = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Label10)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdBrowse)
        Me.UltraTabPageControl2.Controls.Add(Me.Label1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label2)
        Me.UltraTabPageControl2.Controls.Add(Me.txtBQDatabase)
        Me.UltraTabPageControl2.Controls.Add(Me.Label16)
        Me.UltraTabPageControl2.Controls.Add(Me.txtLedesExportDatafile)
        Me.UltraTabPageControl2.Controls.Add(Me.PictureBox6)
        Me.UltraTabPageControl2.Controls.Add(Me.PictureBox7)
        Me.UltraTabPageControl2.Controls.Add(Me.PictureBox2)
        Me.UltraTabPageControl2.Controls.Add(Me.Label3)
        Me.UltraTabPageControl2.Controls.Add(Me.btnBillQuick)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(689, 373)
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(597, 344)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 15)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Step 2 of 6"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowse.BackColor = System.Drawing.Color.Transparent
        Me.cmdBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBrowse.Location = New System.Drawing.Point(613, 208)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(27, 20)
        Me.cmdBrowse.TabIndex = 58
        Me.cmdBrowse.Text = "..."
        Me.cmdBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(152, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(528, 49)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "This wizard will export Invoices from BillQuick to LEDES™  format. Please specify " & _
            "the name and location for your export file. "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(180, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 14)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "BillQuick Data File:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBQDatabase
        '
        Me.txtBQDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBQDatabase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBQDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBQDatabase.Location = New System.Drawing.Point(183, 152)
        Me.txtBQDatabase.Name = "txtBQDatabase"
        Me.txtBQDatabase.ReadOnly = True
        Me.txtBQDatabase.Size = New System.Drawing.Size(456, 20)
        Me.txtBQDatabase.TabIndex = 53
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(182, 188)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(263, 14)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "BillQuick Invoices Export Data File Name:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLedesExportDatafile
        '
        Me.txtLedesExportDatafile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLedesExportDatafile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLedesExportDatafile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLedesExportDatafile.Location = New System.Drawing.Point(183, 208)
        Me.txtLedesExportDatafile.Name = "txtLedesExportDatafile"
        Me.txtLedesExportDatafile.ReadOnly = True
        Me.txtLedesExportDatafile.Size = New System.Drawing.Size(426, 20)
        Me.txtLedesExportDatafile.TabIndex = 56
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(155, 196)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 32)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 57
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(155, 140)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(23, 32)
        Me.PictureBox7.TabIndex = 55
        Me.PictureBox7.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 52
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(139, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(549, 24)
        Me.Label3.TabIndex = 51
        Me.Label3.Tag = "1000"
        Me.Label3.Text = "Select File Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBillQuick
        '
        Me.btnBillQuick.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBillQuick.BackColor = System.Drawing.Color.Transparent
        Me.btnBillQuick.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBillQuick.Image = CType(resources.GetObject("btnBillQuick.Image"), System.Drawing.Image)
        Me.btnBillQuick.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBillQuick.Location = New System.Drawing.Point(567, 152)
        Me.btnBillQuick.Name = "btnBillQuick"
        Me.btnBillQuick.Size = New System.Drawing.Size(72, 20)
        Me.btnBillQuick.TabIndex = 54
        Me.btnBillQuick.Text = "&Browse"
        Me.btnBillQuick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBillQuick.UseVisualStyleBackColor = False
        Me.btnBillQuick.Visible = False
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.Label18)
        Me.UltraTabPageControl5.Controls.Add(Me.GroupBox1)
        Me.UltraTabPageControl5.Controls.Add(Me.Label14)
        Me.UltraTabPageControl5.Controls.Add(Me.PictureBox5)
        Me.UltraTabPageControl5.Controls.Add(Me.Label15)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(689, 373)
        Me.UltraTabPageControl5.Tag = ""
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(595, 345)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 15)
        Me.Label18.TabIndex = 59
        Me.Label18.Text = "Step 3 of 6"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.txtEmployerID)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtCoName)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(144, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(541, 184)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Company Info:"
        '
        'txtEmployerID
        '
        Me.txtEmployerID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmployerID.Location = New System.Drawing.Point(14, 131)
        Me.txtEmployerID.Name = "txtEmployerID"
        Me.txtEmployerID.Size = New System.Drawing.Size(513, 22)
        Me.txtEmployerID.TabIndex = 66
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(10, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(242, 14)
        Me.Label11.TabIndex = 64
        Me.Label11.Text = "BillQuick Employer ID (Company ID) : "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(10, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(170, 14)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "BillQuick Company Name :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCoName
        '
        Me.txtCoName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCoName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoName.Location = New System.Drawing.Point(14, 57)
        Me.txtCoName.MaxLength = 25
        Me.txtCoName.Name = "txtCoName"
        Me.txtCoName.Size = New System.Drawing.Size(513, 20)
        Me.txtCoName.TabIndex = 61
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(147, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(526, 36)
        Me.Label14.TabIndex = 57
        Me.Label14.Tag = ""
        Me.Label14.Text = "Company name and Company ID are required fields for LEDES export format. Please " & _
            "make sure they are correct as shown here."
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 56
        Me.PictureBox5.TabStop = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(139, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(549, 24)
        Me.Label15.TabIndex = 55
        Me.Label15.Tag = "1000"
        Me.Label15.Text = "Company Information"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.GroupBox9)
        Me.UltraTabPageControl8.Controls.Add(Me.Label24)
        Me.UltraTabPageControl8.Controls.Add(Me.txtSeperator)
        Me.UltraTabPageControl8.Controls.Add(Me.uchkDisplayTimeKeeper)
        Me.UltraTabPageControl8.Controls.Add(Me.chkSalesTaxasSeperate)
        Me.UltraTabPageControl8.Controls.Add(Me.Label23)
        Me.UltraTabPageControl8.Controls.Add(Me.Label22)
        Me.UltraTabPageControl8.Controls.Add(Me.PictureBox10)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(689, 373)
        '
        'optClient
        '
        Me.optClient.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.optClient.AutoSize = True
        Me.optClient.BackColor = System.Drawing.Color.Transparent
        Me.optClient.Checked = True
        Me.optClient.Location = New System.Drawing.Point(32, 23)
        Me.optClient.Name = "optClient"
        Me.optClient.Size = New System.Drawing.Size(108, 18)
        Me.optClient.TabIndex = 75
        Me.optClient.TabStop = True
        Me.optClient.Text = "Client Screen"
        Me.optClient.UseVisualStyleBackColor = False
        '
        'optProject
        '
        Me.optProject.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.optProject.AutoSize = True
        Me.optProject.BackColor = System.Drawing.Color.Transparent
        Me.optProject.Location = New System.Drawing.Point(190, 23)
        Me.optProject.Name = "optProject"
        Me.optProject.Size = New System.Drawing.Size(116, 18)
        Me.optProject.TabIndex = 74
        Me.optProject.Text = "Project Screen"
        Me.optProject.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label24.Location = New System.Drawing.Point(169, 120)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(449, 59)
        Me.Label24.TabIndex = 72
        Me.Label24.Text = resources.GetString("Label24.Text")
        '
        'txtSeperator
        '
        Me.txtSeperator.AcceptsReturn = True
        Me.txtSeperator.Location = New System.Drawing.Point(624, 134)
        Me.txtSeperator.MaxLength = 1
        Me.txtSeperator.Name = "txtSeperator"
        Me.txtSeperator.Size = New System.Drawing.Size(42, 20)
        Me.txtSeperator.TabIndex = 71
        Me.txtSeperator.Text = " "
        '
        'uchkDisplayTimeKeeper
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.BackColor2 = System.Drawing.Color.Transparent
        Appearance1.FontData.Name = "Verdana"
        Appearance1.FontData.SizeInPoints = 9.0!
        Me.uchkDisplayTimeKeeper.Appearance = Appearance1
        Me.uchkDisplayTimeKeeper.BackColor = System.Drawing.Color.Transparent
        Me.uchkDisplayTimeKeeper.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkDisplayTimeKeeper.Location = New System.Drawing.Point(155, 46)
        Me.uchkDisplayTimeKeeper.Name = "uchkDisplayTimeKeeper"
        Me.uchkDisplayTimeKeeper.Size = New System.Drawing.Size(525, 65)
        Me.uchkDisplayTimeKeeper.TabIndex = 69
        Me.uchkDisplayTimeKeeper.Text = resources.GetString("uchkDisplayTimeKeeper.Text")
        Me.uchkDisplayTimeKeeper.UseMnemonics = True
        '
        'cmbClientMatterID
        '
        Me.cmbClientMatterID.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        ValueListItem1.DataValue = "Client ID"
        ValueListItem1.DisplayText = "Client ID"
        ValueListItem2.DataValue = "ValueListItem2"
        ValueListItem2.DisplayText = "Custom 1"
        ValueListItem3.DataValue = "ValueListItem3"
        ValueListItem3.DisplayText = "Custom 2"
        ValueListItem4.DataValue = "ValueListItem4"
        ValueListItem4.DisplayText = "Custom 3"
        ValueListItem5.DataValue = "ValueListItem5"
        ValueListItem5.DisplayText = "Custom 4"
        ValueListItem6.DataValue = "ValueListItem6"
        ValueListItem6.DisplayText = "Custom 5"
        Me.cmbClientMatterID.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6})
        Me.cmbClientMatterID.Location = New System.Drawing.Point(66, 47)
        Me.cmbClientMatterID.Name = "cmbClientMatterID"
        Me.cmbClientMatterID.Size = New System.Drawing.Size(183, 24)
        Me.cmbClientMatterID.TabIndex = 64
        Me.cmbClientMatterID.Text = "Client ID"
        '
        'chkSalesTaxasSeperate
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.BackColor2 = System.Drawing.Color.Transparent
        Appearance2.FontData.Name = "Verdana"
        Appearance2.FontData.SizeInPoints = 9.0!
        Me.chkSalesTaxasSeperate.Appearance = Appearance2
        Me.chkSalesTaxasSeperate.BackColor = System.Drawing.Color.Transparent
        Me.chkSalesTaxasSeperate.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSalesTaxasSeperate.Location = New System.Drawing.Point(155, 192)
        Me.chkSalesTaxasSeperate.Name = "chkSalesTaxasSeperate"
        Me.chkSalesTaxasSeperate.Size = New System.Drawing.Size(312, 17)
        Me.chkSalesTaxasSeperate.TabIndex = 62
        Me.chkSalesTaxasSeperate.Text = "Export Sales tax as a separate line item."
        Me.chkSalesTaxasSeperate.UseMnemonics = True
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(140, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(549, 24)
        Me.Label23.TabIndex = 61
        Me.Label23.Tag = "1000"
        Me.Label23.Text = "Global Options"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(592, 345)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(85, 15)
        Me.Label22.TabIndex = 60
        Me.Label22.Text = "Step 4 of 6"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 57
        Me.PictureBox10.TabStop = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.chkMapBQExpCode)
        Me.UltraTabPageControl3.Controls.Add(Me.chkMapCustomSettings)
        Me.UltraTabPageControl3.Controls.Add(Me.ChkActivityCodeTaskCode)
        Me.UltraTabPageControl3.Controls.Add(Me.Label5)
        Me.UltraTabPageControl3.Controls.Add(Me.PictureBox3)
        Me.UltraTabPageControl3.Controls.Add(Me.chkMapBQActCode)
        Me.UltraTabPageControl3.Controls.Add(Me.Label6)
        Me.UltraTabPageControl3.Controls.Add(Me.Label17)
        Me.UltraTabPageControl3.Controls.Add(Me.GroupBox2)
        Me.UltraTabPageControl3.Controls.Add(Me.GroupBox4)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(689, 373)
        '
        'chkMapBQExpCode
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.BackColor2 = System.Drawing.Color.Transparent
        Appearance3.FontData.Name = "default"
        Me.chkMapBQExpCode.Appearance = Appearance3
        Me.chkMapBQExpCode.BackColor = System.Drawing.Color.Transparent
        Me.chkMapBQExpCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMapBQExpCode.Location = New System.Drawing.Point(424, 315)
        Me.chkMapBQExpCode.Name = "chkMapBQExpCode"
        Me.chkMapBQExpCode.Size = New System.Drawing.Size(279, 20)
        Me.chkMapBQExpCode.TabIndex = 69
        Me.chkMapBQExpCode.Text = "Map BillQuick &Expense Codes with Custom Code"
        Me.chkMapBQExpCode.UseMnemonics = True
        '
        'chkMapCustomSettings
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.BackColor2 = System.Drawing.Color.Transparent
        Appearance4.FontData.Name = "default"
        Me.chkMapCustomSettings.Appearance = Appearance4
        Me.chkMapCustomSettings.BackColor = System.Drawing.Color.Transparent
        Me.chkMapCustomSettings.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMapCustomSettings.Location = New System.Drawing.Point(424, 336)
        Me.chkMapCustomSettings.Name = "chkMapCustomSettings"
        Me.chkMapCustomSettings.Size = New System.Drawing.Size(222, 20)
        Me.chkMapCustomSettings.TabIndex = 68
        Me.chkMapCustomSettings.Text = "Map Summarized Settings for Projects "
        Me.chkMapCustomSettings.UseMnemonics = True
        '
        'ChkActivityCodeTaskCode
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.BackColor2 = System.Drawing.Color.Transparent
        Appearance5.FontData.Name = "default"
        Me.ChkActivityCodeTaskCode.Appearance = Appearance5
        Me.ChkActivityCodeTaskCode.BackColor = System.Drawing.Color.Transparent
        Me.ChkActivityCodeTaskCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.ChkActivityCodeTaskCode.Checked = True
        Me.ChkActivityCodeTaskCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActivityCodeTaskCode.Location = New System.Drawing.Point(166, 336)
        Me.ChkActivityCodeTaskCode.Name = "ChkActivityCodeTaskCode"
        Me.ChkActivityCodeTaskCode.Size = New System.Drawing.Size(268, 20)
        Me.ChkActivityCodeTaskCode.TabIndex = 68
        Me.ChkActivityCodeTaskCode.Text = "Map BillQuick Activity Codes with &Task Code"
        Me.ChkActivityCodeTaskCode.UseMnemonics = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(155, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(525, 59)
        Me.Label5.TabIndex = 53
        Me.Label5.Tag = ""
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 52
        Me.PictureBox3.TabStop = False
        '
        'chkMapBQActCode
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.BackColor2 = System.Drawing.Color.Transparent
        Appearance6.FontData.Name = "default"
        Me.chkMapBQActCode.Appearance = Appearance6
        Me.chkMapBQActCode.BackColor = System.Drawing.Color.Transparent
        Me.chkMapBQActCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMapBQActCode.Location = New System.Drawing.Point(166, 315)
        Me.chkMapBQActCode.Name = "chkMapBQActCode"
        Me.chkMapBQActCode.Size = New System.Drawing.Size(268, 20)
        Me.chkMapBQActCode.TabIndex = 0
        Me.chkMapBQActCode.Text = "Map BillQuick &Activity Codes with Custom Code"
        Me.chkMapBQActCode.UseMnemonics = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(139, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(549, 24)
        Me.Label6.TabIndex = 51
        Me.Label6.Tag = "1000"
        Me.Label6.Text = "Select BillQuick Invoice(s)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(594, 354)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 15)
        Me.Label17.TabIndex = 52
        Me.Label17.Text = "Step 5 of 6"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.chkJtInvOnly)
        Me.GroupBox2.Controls.Add(Me.gridInvoices)
        Me.GroupBox2.Controls.Add(Me.chkInvNo)
        Me.GroupBox2.Controls.Add(Me.txtInv)
        Me.GroupBox2.Controls.Add(Me.cmdInvShow)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(152, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(522, 173)
        Me.GroupBox2.TabIndex = 67
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Invoice Numbers:"
        '
        'chkJtInvOnly
        '
        Appearance7.FontData.Name = "Verdana"
        Appearance7.FontData.SizeInPoints = 9.0!
        Me.chkJtInvOnly.Appearance = Appearance7
        Me.chkJtInvOnly.Location = New System.Drawing.Point(327, 23)
        Me.chkJtInvOnly.Name = "chkJtInvOnly"
        Me.chkJtInvOnly.Size = New System.Drawing.Size(189, 20)
        Me.chkJtInvOnly.TabIndex = 165
        Me.chkJtInvOnly.Text = "Show Joint Invoice(s) only"
        '
        'gridInvoices
        '
        Me.gridInvoices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridInvoices.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridInvoices.Location = New System.Drawing.Point(111, 44)
        Me.gridInvoices.Name = "gridInvoices"
        Me.gridInvoices.Size = New System.Drawing.Size(204, 123)
        Me.gridInvoices.TabIndex = 68
        Me.gridInvoices.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridInvoices.Visible = False
        '
        'chkInvNo
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.BackColor2 = System.Drawing.Color.Transparent
        Appearance8.FontData.Name = "Verdana"
        Appearance8.FontData.SizeInPoints = 9.0!
        Me.chkInvNo.Appearance = Appearance8
        Me.chkInvNo.BackColor = System.Drawing.Color.Transparent
        Me.chkInvNo.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInvNo.Checked = True
        Me.chkInvNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInvNo.Location = New System.Drawing.Point(16, 25)
        Me.chkInvNo.Name = "chkInvNo"
        Me.chkInvNo.Size = New System.Drawing.Size(90, 20)
        Me.chkInvNo.TabIndex = 1
        Me.chkInvNo.Text = "Invoices #"
        '
        'txtInv
        '
        Me.txtInv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInv.Location = New System.Drawing.Point(112, 24)
        Me.txtInv.Name = "txtInv"
        Me.txtInv.Size = New System.Drawing.Size(187, 22)
        Me.txtInv.TabIndex = 69
        '
        'cmdInvShow
        '
        Me.cmdInvShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdInvShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInvShow.Image = CType(resources.GetObject("cmdInvShow.Image"), System.Drawing.Image)
        Me.cmdInvShow.Location = New System.Drawing.Point(296, 24)
        Me.cmdInvShow.Name = "cmdInvShow"
        Me.cmdInvShow.Size = New System.Drawing.Size(19, 20)
        Me.cmdInvShow.TabIndex = 70
        Me.cmdInvShow.Tag = "<"
        '
        'Label42
        '
        Me.Label42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(324, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(192, 118)
        Me.Label42.TabIndex = 64
        Me.Label42.Tag = ""
        Me.Label42.Text = "Tip: To select a range of invoices, keep Shift key pressed while selecting on the" & _
            " last invoice in the range. To select invoices in random order, keep Ctrl key pre" & _
            "ssed while selecting on each invoice."
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.ddtEndDate)
        Me.GroupBox4.Controls.Add(Me.ddtStartDate)
        Me.GroupBox4.Controls.Add(Me.chkInvDate)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(152, 269)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(522, 43)
        Me.GroupBox4.TabIndex = 65
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Invoice Date:"
        '
        'ddtEndDate
        '
        Me.ddtEndDate.DateTime = New Date(2007, 2, 7, 0, 0, 0, 0)
        Me.ddtEndDate.Location = New System.Drawing.Point(380, 16)
        Me.ddtEndDate.Name = "ddtEndDate"
        Me.ddtEndDate.Size = New System.Drawing.Size(123, 24)
        Me.ddtEndDate.TabIndex = 164
        Me.ddtEndDate.Value = New Date(2007, 2, 7, 0, 0, 0, 0)
        '
        'ddtStartDate
        '
        Me.ddtStartDate.DateTime = New Date(2007, 2, 7, 0, 0, 0, 0)
        Me.ddtStartDate.Location = New System.Drawing.Point(161, 16)
        Me.ddtStartDate.Name = "ddtStartDate"
        Me.ddtStartDate.Size = New System.Drawing.Size(123, 24)
        Me.ddtStartDate.TabIndex = 163
        Me.ddtStartDate.Value = New Date(2007, 2, 7, 0, 0, 0, 0)
        '
        'chkInvDate
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.BackColor2 = System.Drawing.Color.Transparent
        Me.chkInvDate.Appearance = Appearance9
        Me.chkInvDate.BackColor = System.Drawing.Color.Transparent
        Me.chkInvDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInvDate.Location = New System.Drawing.Point(16, 18)
        Me.chkInvDate.Name = "chkInvDate"
        Me.chkInvDate.Size = New System.Drawing.Size(60, 20)
        Me.chkInvDate.TabIndex = 0
        Me.chkInvDate.Text = "Date "
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(299, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(75, 14)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "To : "
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(111, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 14)
        Me.Label38.TabIndex = 18
        Me.Label38.Text = "From : "
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.cmbClientID)
        Me.UltraTabPageControl6.Controls.Add(Me.PictureBox8)
        Me.UltraTabPageControl6.Controls.Add(Me.lblClientID)
        Me.UltraTabPageControl6.Controls.Add(Me.Label12)
        Me.UltraTabPageControl6.Controls.Add(Me.Label19)
        Me.UltraTabPageControl6.Controls.Add(Me.GroupBox3)
        Me.UltraTabPageControl6.Controls.Add(Me.GroupBox5)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(689, 373)
        '
        'cmbClientID
        '
        Me.cmbClientID.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbClientID.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbClientID.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance10.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbClientID.DisplayLayout.GroupByBox.Appearance = Appearance10
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbClientID.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance11
        Me.cmbClientID.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance12.BackColor2 = System.Drawing.SystemColors.Control
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbClientID.DisplayLayout.GroupByBox.PromptAppearance = Appearance12
        Me.cmbClientID.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbClientID.DisplayLayout.MaxRowScrollRegions = 1
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbClientID.DisplayLayout.Override.ActiveCellAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.Highlight
        Appearance14.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbClientID.DisplayLayout.Override.ActiveRowAppearance = Appearance14
        Me.cmbClientID.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbClientID.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Me.cmbClientID.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Appearance16.BorderColor = System.Drawing.Color.Silver
        Appearance16.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbClientID.DisplayLayout.Override.CellAppearance = Appearance16
        Me.cmbClientID.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbClientID.DisplayLayout.Override.CellPadding = 0
        Appearance17.BackColor = System.Drawing.SystemColors.Control
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbClientID.DisplayLayout.Override.GroupByRowAppearance = Appearance17
        Appearance18.TextHAlignAsString = "Left"
        Me.cmbClientID.DisplayLayout.Override.HeaderAppearance = Appearance18
        Me.cmbClientID.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbClientID.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Me.cmbClientID.DisplayLayout.Override.RowAppearance = Appearance19
        Me.cmbClientID.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbClientID.DisplayLayout.Override.TemplateAddRowAppearance = Appearance20
        Me.cmbClientID.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbClientID.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbClientID.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbClientID.LimitToList = True
        Me.cmbClientID.Location = New System.Drawing.Point(259, 73)
        Me.cmbClientID.Name = "cmbClientID"
        Me.cmbClientID.Size = New System.Drawing.Size(268, 22)
        Me.cmbClientID.TabIndex = 73
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 72
        Me.PictureBox8.TabStop = False
        '
        'lblClientID
        '
        Me.lblClientID.BackColor = System.Drawing.Color.Transparent
        Me.lblClientID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClientID.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblClientID.Location = New System.Drawing.Point(157, 73)
        Me.lblClientID.Name = "lblClientID"
        Me.lblClientID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClientID.Size = New System.Drawing.Size(96, 23)
        Me.lblClientID.TabIndex = 69
        Me.lblClientID.Tag = ""
        Me.lblClientID.Text = "Client ID :"
        Me.lblClientID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(154, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(525, 23)
        Me.Label12.TabIndex = 69
        Me.Label12.Tag = ""
        Me.Label12.Text = "Please map Activity Codes with the Custom Codes"
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(138, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(549, 24)
        Me.Label19.TabIndex = 68
        Me.Label19.Tag = "1000"
        Me.Label19.Text = "Map Activity Codes with Custom Code"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cmbActivityID)
        Me.GroupBox3.Controls.Add(Me.gridMapping)
        Me.GroupBox3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(151, 101)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(528, 202)
        Me.GroupBox3.TabIndex = 71
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Mapping Grid"
        '
        'cmbActivityID
        '
        Me.cmbActivityID.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbActivityID.LimitToList = True
        Me.cmbActivityID.Location = New System.Drawing.Point(91, 70)
        Me.cmbActivityID.Name = "cmbActivityID"
        Me.cmbActivityID.Size = New System.Drawing.Size(175, 25)
        Me.cmbActivityID.TabIndex = 74
        Me.cmbActivityID.Visible = False
        '
        'gridMapping
        '
        Me.gridMapping.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance21.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.gridMapping.DisplayLayout.GroupByBox.Appearance = Appearance21
        Appearance22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridMapping.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance22
        Me.gridMapping.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance28.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance28.BackColor2 = System.Drawing.SystemColors.Control
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridMapping.DisplayLayout.GroupByBox.PromptAppearance = Appearance28
        Me.gridMapping.DisplayLayout.MaxColScrollRegions = 1
        Me.gridMapping.DisplayLayout.MaxRowScrollRegions = 1
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridMapping.DisplayLayout.Override.ActiveCellAppearance = Appearance29
        Appearance30.BackColor = System.Drawing.SystemColors.Highlight
        Appearance30.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridMapping.DisplayLayout.Override.ActiveRowAppearance = Appearance30
        Me.gridMapping.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridMapping.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Me.gridMapping.DisplayLayout.Override.CardAreaAppearance = Appearance31
        Appearance32.BorderColor = System.Drawing.Color.Silver
        Appearance32.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridMapping.DisplayLayout.Override.CellAppearance = Appearance32
        Me.gridMapping.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridMapping.DisplayLayout.Override.CellPadding = 0
        Appearance33.BackColor = System.Drawing.SystemColors.Control
        Appearance33.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance33.BorderColor = System.Drawing.SystemColors.Window
        Me.gridMapping.DisplayLayout.Override.GroupByRowAppearance = Appearance33
        Appearance34.TextHAlignAsString = "Left"
        Me.gridMapping.DisplayLayout.Override.HeaderAppearance = Appearance34
        Me.gridMapping.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridMapping.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Appearance35.BorderColor = System.Drawing.Color.Silver
        Me.gridMapping.DisplayLayout.Override.RowAppearance = Appearance35
        Me.gridMapping.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance36.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridMapping.DisplayLayout.Override.TemplateAddRowAppearance = Appearance36
        Me.gridMapping.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridMapping.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridMapping.Location = New System.Drawing.Point(6, 20)
        Me.gridMapping.Name = "gridMapping"
        Me.gridMapping.Size = New System.Drawing.Size(516, 172)
        Me.gridMapping.TabIndex = 0
        Me.gridMapping.Text = "gridActMap"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.cmdSave)
        Me.GroupBox5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(151, 309)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(528, 58)
        Me.GroupBox5.TabIndex = 70
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Action"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(452, 21)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(70, 28)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.cmbExpClientID)
        Me.UltraTabPageControl9.Controls.Add(Me.PictureBox11)
        Me.UltraTabPageControl9.Controls.Add(Me.Label26)
        Me.UltraTabPageControl9.Controls.Add(Me.Label28)
        Me.UltraTabPageControl9.Controls.Add(Me.Label29)
        Me.UltraTabPageControl9.Controls.Add(Me.GroupBox7)
        Me.UltraTabPageControl9.Controls.Add(Me.GroupBox8)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(689, 373)
        '
        'cmbExpClientID
        '
        Me.cmbExpClientID.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbExpClientID.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbExpClientID.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance37.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbExpClientID.DisplayLayout.GroupByBox.Appearance = Appearance37
        Appearance38.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbExpClientID.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance38
        Me.cmbExpClientID.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance39.BackColor2 = System.Drawing.SystemColors.Control
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbExpClientID.DisplayLayout.GroupByBox.PromptAppearance = Appearance39
        Me.cmbExpClientID.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbExpClientID.DisplayLayout.MaxRowScrollRegions = 1
        Appearance40.BackColor = System.Drawing.SystemColors.Window
        Appearance40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbExpClientID.DisplayLayout.Override.ActiveCellAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.SystemColors.Highlight
        Appearance41.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbExpClientID.DisplayLayout.Override.ActiveRowAppearance = Appearance41
        Me.cmbExpClientID.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbExpClientID.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExpClientID.DisplayLayout.Override.CardAreaAppearance = Appearance42
        Appearance43.BorderColor = System.Drawing.Color.Silver
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbExpClientID.DisplayLayout.Override.CellAppearance = Appearance43
        Me.cmbExpClientID.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbExpClientID.DisplayLayout.Override.CellPadding = 0
        Appearance44.BackColor = System.Drawing.SystemColors.Control
        Appearance44.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance44.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbExpClientID.DisplayLayout.Override.GroupByRowAppearance = Appearance44
        Appearance45.TextHAlignAsString = "Left"
        Me.cmbExpClientID.DisplayLayout.Override.HeaderAppearance = Appearance45
        Me.cmbExpClientID.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbExpClientID.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Appearance46.BorderColor = System.Drawing.Color.Silver
        Me.cmbExpClientID.DisplayLayout.Override.RowAppearance = Appearance46
        Me.cmbExpClientID.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance47.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbExpClientID.DisplayLayout.Override.TemplateAddRowAppearance = Appearance47
        Me.cmbExpClientID.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbExpClientID.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbExpClientID.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbExpClientID.LimitToList = True
        Me.cmbExpClientID.Location = New System.Drawing.Point(259, 74)
        Me.cmbExpClientID.Name = "cmbExpClientID"
        Me.cmbExpClientID.Size = New System.Drawing.Size(268, 22)
        Me.cmbExpClientID.TabIndex = 80
        '
        'PictureBox11
        '
        Me.PictureBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(1, 3)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 79
        Me.PictureBox11.TabStop = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(158, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(95, 23)
        Me.Label26.TabIndex = 76
        Me.Label26.Tag = ""
        Me.Label26.Text = "Client ID :"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(155, 45)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(525, 23)
        Me.Label28.TabIndex = 75
        Me.Label28.Tag = ""
        Me.Label28.Text = "Please map Expense Codes with the Custom Codes"
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(139, 14)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(549, 24)
        Me.Label29.TabIndex = 74
        Me.Label29.Tag = "1000"
        Me.Label29.Text = "Map Expense Codes with Custom Code"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.cmbExpenseID)
        Me.GroupBox7.Controls.Add(Me.gridExpenseMapping)
        Me.GroupBox7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(152, 101)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(528, 202)
        Me.GroupBox7.TabIndex = 78
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Mapping Grid"
        '
        'cmbExpenseID
        '
        Me.cmbExpenseID.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbExpenseID.LimitToList = True
        Me.cmbExpenseID.Location = New System.Drawing.Point(91, 70)
        Me.cmbExpenseID.Name = "cmbExpenseID"
        Me.cmbExpenseID.Size = New System.Drawing.Size(175, 25)
        Me.cmbExpenseID.TabIndex = 74
        Me.cmbExpenseID.Visible = False
        '
        'gridExpenseMapping
        '
        Me.gridExpenseMapping.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance48.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance48.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance48.BorderColor = System.Drawing.SystemColors.Window
        Me.gridExpenseMapping.DisplayLayout.GroupByBox.Appearance = Appearance48
        Appearance49.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridExpenseMapping.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance49
        Me.gridExpenseMapping.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance50.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance50.BackColor2 = System.Drawing.SystemColors.Control
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance50.ForeColor = System.Drawing.SystemColors.GrayText
        Me.gridExpenseMapping.DisplayLayout.GroupByBox.PromptAppearance = Appearance50
        Me.gridExpenseMapping.DisplayLayout.MaxColScrollRegions = 1
        Me.gridExpenseMapping.DisplayLayout.MaxRowScrollRegions = 1
        Appearance51.BackColor = System.Drawing.SystemColors.Window
        Appearance51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gridExpenseMapping.DisplayLayout.Override.ActiveCellAppearance = Appearance51
        Appearance52.BackColor = System.Drawing.SystemColors.Highlight
        Appearance52.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridExpenseMapping.DisplayLayout.Override.ActiveRowAppearance = Appearance52
        Me.gridExpenseMapping.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.gridExpenseMapping.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance53.BackColor = System.Drawing.SystemColors.Window
        Me.gridExpenseMapping.DisplayLayout.Override.CardAreaAppearance = Appearance53
        Appearance54.BorderColor = System.Drawing.Color.Silver
        Appearance54.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.gridExpenseMapping.DisplayLayout.Override.CellAppearance = Appearance54
        Me.gridExpenseMapping.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.gridExpenseMapping.DisplayLayout.Override.CellPadding = 0
        Appearance55.BackColor = System.Drawing.SystemColors.Control
        Appearance55.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance55.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance55.BorderColor = System.Drawing.SystemColors.Window
        Me.gridExpenseMapping.DisplayLayout.Override.GroupByRowAppearance = Appearance55
        Appearance56.TextHAlignAsString = "Left"
        Me.gridExpenseMapping.DisplayLayout.Override.HeaderAppearance = Appearance56
        Me.gridExpenseMapping.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridExpenseMapping.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance57.BackColor = System.Drawing.SystemColors.Window
        Appearance57.BorderColor = System.Drawing.Color.Silver
        Me.gridExpenseMapping.DisplayLayout.Override.RowAppearance = Appearance57
        Me.gridExpenseMapping.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance58.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gridExpenseMapping.DisplayLayout.Override.TemplateAddRowAppearance = Appearance58
        Me.gridExpenseMapping.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridExpenseMapping.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridExpenseMapping.Location = New System.Drawing.Point(6, 20)
        Me.gridExpenseMapping.Name = "gridExpenseMapping"
        Me.gridExpenseMapping.Size = New System.Drawing.Size(515, 173)
        Me.gridExpenseMapping.TabIndex = 0
        Me.gridExpenseMapping.Text = "gridActMap"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.cmdSaveExp)
        Me.GroupBox8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(152, 309)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(528, 58)
        Me.GroupBox8.TabIndex = 77
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Action"
        '
        'cmdSaveExp
        '
        Me.cmdSaveExp.Location = New System.Drawing.Point(451, 21)
        Me.cmdSaveExp.Name = "cmdSaveExp"
        Me.cmdSaveExp.Size = New System.Drawing.Size(70, 28)
        Me.cmdSaveExp.TabIndex = 0
        Me.cmdSaveExp.Text = "&Save"
        Me.cmdSaveExp.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.chkFixedProjects)
        Me.UltraTabPageControl7.Controls.Add(Me.cmbProjectID)
        Me.UltraTabPageControl7.Controls.Add(Me.Label21)
        Me.UltraTabPageControl7.Controls.Add(Me.GroupBox6)
        Me.UltraTabPageControl7.Controls.Add(Me.grbSuppressTE)
        Me.UltraTabPageControl7.Controls.Add(Me.PictureBox9)
        Me.UltraTabPageControl7.Controls.Add(Me.Label20)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(689, 373)
        '
        'chkFixedProjects
        '
        Appearance59.BackColor = System.Drawing.Color.Transparent
        Appearance59.BackColor2 = System.Drawing.Color.Transparent
        Me.chkFixedProjects.Appearance = Appearance59
        Me.chkFixedProjects.BackColor = System.Drawing.Color.Transparent
        Me.chkFixedProjects.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFixedProjects.Location = New System.Drawing.Point(498, 33)
        Me.chkFixedProjects.Name = "chkFixedProjects"
        Me.chkFixedProjects.Size = New System.Drawing.Size(179, 20)
        Me.chkFixedProjects.TabIndex = 2
        Me.chkFixedProjects.Text = "Show Fixed Projects Only"
        Me.chkFixedProjects.UseMnemonics = True
        '
        'cmbProjectID
        '
        Me.cmbProjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbProjectID.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbProjectID.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance60.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance60.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance60.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbProjectID.DisplayLayout.GroupByBox.Appearance = Appearance60
        Appearance61.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbProjectID.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance61
        Me.cmbProjectID.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance62.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance62.BackColor2 = System.Drawing.SystemColors.Control
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance62.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbProjectID.DisplayLayout.GroupByBox.PromptAppearance = Appearance62
        Me.cmbProjectID.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbProjectID.DisplayLayout.MaxRowScrollRegions = 1
        Appearance63.BackColor = System.Drawing.SystemColors.Window
        Appearance63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbProjectID.DisplayLayout.Override.ActiveCellAppearance = Appearance63
        Appearance64.BackColor = System.Drawing.SystemColors.Highlight
        Appearance64.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbProjectID.DisplayLayout.Override.ActiveRowAppearance = Appearance64
        Me.cmbProjectID.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbProjectID.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance65.BackColor = System.Drawing.SystemColors.Window
        Me.cmbProjectID.DisplayLayout.Override.CardAreaAppearance = Appearance65
        Appearance66.BorderColor = System.Drawing.Color.Silver
        Appearance66.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbProjectID.DisplayLayout.Override.CellAppearance = Appearance66
        Me.cmbProjectID.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbProjectID.DisplayLayout.Override.CellPadding = 0
        Appearance67.BackColor = System.Drawing.SystemColors.Control
        Appearance67.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance67.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance67.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbProjectID.DisplayLayout.Override.GroupByRowAppearance = Appearance67
        Appearance68.TextHAlignAsString = "Left"
        Me.cmbProjectID.DisplayLayout.Override.HeaderAppearance = Appearance68
        Me.cmbProjectID.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbProjectID.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance69.BackColor = System.Drawing.SystemColors.Window
        Appearance69.BorderColor = System.Drawing.Color.Silver
        Me.cmbProjectID.DisplayLayout.Override.RowAppearance = Appearance69
        Me.cmbProjectID.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance70.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbProjectID.DisplayLayout.Override.TemplateAddRowAppearance = Appearance70
        Me.cmbProjectID.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbProjectID.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbProjectID.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbProjectID.LimitToList = True
        Me.cmbProjectID.Location = New System.Drawing.Point(264, 32)
        Me.cmbProjectID.Name = "cmbProjectID"
        Me.cmbProjectID.Size = New System.Drawing.Size(227, 22)
        Me.cmbProjectID.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(169, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(89, 23)
        Me.Label21.TabIndex = 0
        Me.Label21.Tag = ""
        Me.Label21.Text = "Project ID :"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.btnClone)
        Me.GroupBox6.Controls.Add(Me.btnSaveProjectEntry)
        Me.GroupBox6.Location = New System.Drawing.Point(144, 330)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(542, 40)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Action"
        '
        'btnClone
        '
        Me.btnClone.Location = New System.Drawing.Point(347, 11)
        Me.btnClone.Name = "btnClone"
        Me.btnClone.Size = New System.Drawing.Size(85, 26)
        Me.btnClone.TabIndex = 18
        Me.btnClone.Text = "&Clone Settings"
        Me.btnClone.UseVisualStyleBackColor = True
        Me.btnClone.Visible = False
        '
        'btnSaveProjectEntry
        '
        Me.btnSaveProjectEntry.Location = New System.Drawing.Point(438, 11)
        Me.btnSaveProjectEntry.Name = "btnSaveProjectEntry"
        Me.btnSaveProjectEntry.Size = New System.Drawing.Size(85, 26)
        Me.btnSaveProjectEntry.TabIndex = 17
        Me.btnSaveProjectEntry.Text = "&Save"
        Me.btnSaveProjectEntry.UseVisualStyleBackColor = True
        '
        'grbSuppressTE
        '
        Me.grbSuppressTE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbSuppressTE.BackColor = System.Drawing.Color.Transparent
        Me.grbSuppressTE.Controls.Add(Me.chkSuppressTE)
        Me.grbSuppressTE.Controls.Add(Me.txtTKName)
        Me.grbSuppressTE.Controls.Add(Me.UltraCheckEditor1)
        Me.grbSuppressTE.Controls.Add(Me.txtTotalAmount)
        Me.grbSuppressTE.Controls.Add(Me.uchkTotalAmt)
        Me.grbSuppressTE.Controls.Add(Me.txtDescription)
        Me.grbSuppressTE.Controls.Add(Me.txtTimeKeeperID)
        Me.grbSuppressTE.Controls.Add(Me.txtTaskCode)
        Me.grbSuppressTE.Controls.Add(Me.txtAdjustmentAmount)
        Me.grbSuppressTE.Controls.Add(Me.txtAmount)
        Me.grbSuppressTE.Controls.Add(Me.txtUnits)
        Me.grbSuppressTE.Controls.Add(Me.cmbUseDate)
        Me.grbSuppressTE.Controls.Add(Me.cmbCustomFields)
        Me.grbSuppressTE.Controls.Add(Me.chkSalesTax)
        Me.grbSuppressTE.Controls.Add(Me.uchkCategory)
        Me.grbSuppressTE.Controls.Add(Me.uchkUnits)
        Me.grbSuppressTE.Controls.Add(Me.uchkAmount)
        Me.grbSuppressTE.Controls.Add(Me.uchkAdjustmentAmount)
        Me.grbSuppressTE.Controls.Add(Me.optExpense)
        Me.grbSuppressTE.Controls.Add(Me.uchkDate)
        Me.grbSuppressTE.Controls.Add(Me.optFee)
        Me.grbSuppressTE.Controls.Add(Me.uchkTaskCode)
        Me.grbSuppressTE.Controls.Add(Me.uchkProjectId)
        Me.grbSuppressTE.Controls.Add(Me.uchkTimeKeeperID)
        Me.grbSuppressTE.Controls.Add(Me.uchkDescription)
        Me.grbSuppressTE.Location = New System.Drawing.Point(144, 55)
        Me.grbSuppressTE.Name = "grbSuppressTE"
        Me.grbSuppressTE.Size = New System.Drawing.Size(542, 275)
        Me.grbSuppressTE.TabIndex = 81
        Me.grbSuppressTE.TabStop = False
        '
        'chkSuppressTE
        '
        Appearance71.BackColor = System.Drawing.Color.Transparent
        Appearance71.BackColor2 = System.Drawing.Color.Transparent
        Appearance71.FontData.Name = "default"
        Me.chkSuppressTE.Appearance = Appearance71
        Me.chkSuppressTE.BackColor = System.Drawing.Color.Transparent
        Me.chkSuppressTE.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSuppressTE.ImageTransparentColor = System.Drawing.Color.Empty
        Me.chkSuppressTE.Location = New System.Drawing.Point(21, 12)
        Me.chkSuppressTE.Name = "chkSuppressTE"
        Me.chkSuppressTE.Size = New System.Drawing.Size(515, 20)
        Me.chkSuppressTE.TabIndex = 3
        Me.chkSuppressTE.Text = "Suppress time and expense to send summarized single line item using below values." & _
            ""
        Me.chkSuppressTE.UseMnemonics = True
        '
        'txtTKName
        '
        Me.txtTKName.AcceptsReturn = True
        Appearance72.BackColor = System.Drawing.Color.White
        Me.txtTKName.Appearance = Appearance72
        Me.txtTKName.BackColor = System.Drawing.Color.White
        Me.txtTKName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtTKName.Location = New System.Drawing.Point(120, 199)
        Me.txtTKName.Name = "txtTKName"
        Me.txtTKName.Size = New System.Drawing.Size(414, 21)
        Me.txtTKName.TabIndex = 13
        '
        'UltraCheckEditor1
        '
        Appearance73.BackColor = System.Drawing.Color.Transparent
        Appearance73.BackColor2 = System.Drawing.Color.Transparent
        Me.UltraCheckEditor1.Appearance = Appearance73
        Me.UltraCheckEditor1.BackColor = System.Drawing.Color.Transparent
        Me.UltraCheckEditor1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraCheckEditor1.Checked = True
        Me.UltraCheckEditor1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor1.Location = New System.Drawing.Point(21, 199)
        Me.UltraCheckEditor1.Name = "UltraCheckEditor1"
        Me.UltraCheckEditor1.Size = New System.Drawing.Size(97, 20)
        Me.UltraCheckEditor1.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.UltraCheckEditor1.TabIndex = 0
        Me.UltraCheckEditor1.TabStop = False
        Me.UltraCheckEditor1.Text = "Timekeeper Name"
        Me.UltraCheckEditor1.UseMnemonics = True
        '
        'txtTotalAmount
        '
        Appearance74.BackColor = System.Drawing.Color.White
        Me.txtTotalAmount.Appearance = Appearance74
        Me.txtTotalAmount.BackColor = System.Drawing.Color.White
        Me.txtTotalAmount.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtTotalAmount.Location = New System.Drawing.Point(357, 87)
        Me.txtTotalAmount.MaskInput = "{double:-9.2}"
        Me.txtTotalAmount.Name = "txtTotalAmount"
        Me.txtTotalAmount.Nullable = True
        Me.txtTotalAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.txtTotalAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtTotalAmount.Size = New System.Drawing.Size(176, 21)
        Me.txtTotalAmount.TabIndex = 9
        Me.txtTotalAmount.UseAppStyling = False
        '
        'uchkTotalAmt
        '
        Me.uchkTotalAmt.BackColor = System.Drawing.Color.Transparent
        Me.uchkTotalAmt.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkTotalAmt.Checked = True
        Me.uchkTotalAmt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkTotalAmt.Location = New System.Drawing.Point(298, 87)
        Me.uchkTotalAmt.Name = "uchkTotalAmt"
        Me.uchkTotalAmt.Size = New System.Drawing.Size(58, 20)
        Me.uchkTotalAmt.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkTotalAmt.TabIndex = 0
        Me.uchkTotalAmt.TabStop = False
        Me.uchkTotalAmt.Text = "Total Amt"
        Me.uchkTotalAmt.UseMnemonics = True
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Appearance75.BackColor = System.Drawing.Color.White
        Me.txtDescription.Appearance = Appearance75
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDescription.Location = New System.Drawing.Point(120, 143)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(414, 21)
        Me.txtDescription.TabIndex = 11
        '
        'txtTimeKeeperID
        '
        Me.txtTimeKeeperID.AcceptsReturn = True
        Appearance76.BackColor = System.Drawing.Color.White
        Me.txtTimeKeeperID.Appearance = Appearance76
        Me.txtTimeKeeperID.BackColor = System.Drawing.Color.White
        Me.txtTimeKeeperID.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtTimeKeeperID.Location = New System.Drawing.Point(120, 171)
        Me.txtTimeKeeperID.Name = "txtTimeKeeperID"
        Me.txtTimeKeeperID.Size = New System.Drawing.Size(157, 21)
        Me.txtTimeKeeperID.TabIndex = 12
        '
        'txtTaskCode
        '
        Me.txtTaskCode.AcceptsReturn = True
        Appearance77.BackColor = System.Drawing.Color.White
        Me.txtTaskCode.Appearance = Appearance77
        Me.txtTaskCode.BackColor = System.Drawing.Color.White
        Me.txtTaskCode.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtTaskCode.Location = New System.Drawing.Point(120, 115)
        Me.txtTaskCode.Name = "txtTaskCode"
        Me.txtTaskCode.Size = New System.Drawing.Size(157, 21)
        Me.txtTaskCode.TabIndex = 10
        '
        'txtAdjustmentAmount
        '
        Appearance78.BackColor = System.Drawing.Color.White
        Me.txtAdjustmentAmount.Appearance = Appearance78
        Me.txtAdjustmentAmount.BackColor = System.Drawing.Color.White
        Me.txtAdjustmentAmount.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtAdjustmentAmount.Location = New System.Drawing.Point(120, 87)
        Me.txtAdjustmentAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtAdjustmentAmount.MaskDisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.txtAdjustmentAmount.MaskInput = "{double:-9.2}"
        Me.txtAdjustmentAmount.Name = "txtAdjustmentAmount"
        Me.txtAdjustmentAmount.Nullable = True
        Me.txtAdjustmentAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.txtAdjustmentAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtAdjustmentAmount.Size = New System.Drawing.Size(157, 21)
        Me.txtAdjustmentAmount.TabIndex = 8
        Me.txtAdjustmentAmount.UseAppStyling = False
        '
        'txtAmount
        '
        Appearance79.BackColor = System.Drawing.Color.White
        Me.txtAmount.Appearance = Appearance79
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtAmount.Location = New System.Drawing.Point(357, 59)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Nullable = True
        Me.txtAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.txtAmount.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtAmount.Size = New System.Drawing.Size(176, 21)
        Me.txtAmount.TabIndex = 7
        Me.txtAmount.UseAppStyling = False
        '
        'txtUnits
        '
        Appearance80.BackColor = System.Drawing.Color.White
        Me.txtUnits.Appearance = Appearance80
        Me.txtUnits.BackColor = System.Drawing.Color.White
        Me.txtUnits.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtUnits.Location = New System.Drawing.Point(120, 59)
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.Nullable = True
        Me.txtUnits.NumericType = Infragistics.Win.UltraWinEditors.NumericType.[Double]
        Me.txtUnits.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtUnits.Size = New System.Drawing.Size(157, 21)
        Me.txtUnits.TabIndex = 6
        Me.txtUnits.UseAppStyling = False
        '
        'cmbUseDate
        '
        Me.cmbUseDate.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        ValueListItem7.DataValue = "ValueListItem1"
        ValueListItem7.DisplayText = "Today Date"
        ValueListItem8.DataValue = "ValueListItem0"
        ValueListItem8.DisplayText = "Use Billing End Date"
        Me.cmbUseDate.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8})
        Me.cmbUseDate.Location = New System.Drawing.Point(120, 227)
        Me.cmbUseDate.Name = "cmbUseDate"
        Me.cmbUseDate.Size = New System.Drawing.Size(145, 21)
        Me.cmbUseDate.TabIndex = 14
        Me.cmbUseDate.Text = "Use Billing End Date"
        '
        'cmbCustomFields
        '
        Me.cmbCustomFields.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        ValueListItem9.DataValue = "ValueListItem1"
        ValueListItem9.DisplayText = "ClientID"
        ValueListItem10.DataValue = "ValueListItem0"
        ValueListItem10.DisplayText = "ProjectID"
        ValueListItem11.DataValue = "ValueListItem2"
        ValueListItem11.DisplayText = "Custom 1"
        ValueListItem12.DataValue = "ValueListItem3"
        ValueListItem12.DisplayText = "Custom 2"
        ValueListItem13.DataValue = "ValueListItem4"
        ValueListItem13.DisplayText = "Custom 3"
        ValueListItem14.DataValue = "ValueListItem5"
        ValueListItem14.DisplayText = "Custom 4"
        ValueListItem15.DataValue = "ValueListItem6"
        ValueListItem15.DisplayText = "Custom 5"
        ValueListItem16.DataValue = "ValueListItem7"
        ValueListItem16.DisplayText = "Custom 6"
        ValueListItem17.DataValue = "ValueListItem8"
        ValueListItem17.DisplayText = "Custom 7"
        Me.cmbCustomFields.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16, ValueListItem17})
        Me.cmbCustomFields.Location = New System.Drawing.Point(357, 227)
        Me.cmbCustomFields.Name = "cmbCustomFields"
        Me.cmbCustomFields.Size = New System.Drawing.Size(176, 21)
        Me.cmbCustomFields.TabIndex = 15
        Me.cmbCustomFields.Text = "ProjectID"
        '
        'chkSalesTax
        '
        Appearance81.BackColor = System.Drawing.Color.Transparent
        Appearance81.BackColor2 = System.Drawing.Color.Transparent
        Me.chkSalesTax.Appearance = Appearance81
        Me.chkSalesTax.BackColor = System.Drawing.Color.Transparent
        Me.chkSalesTax.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSalesTax.Location = New System.Drawing.Point(21, 255)
        Me.chkSalesTax.Name = "chkSalesTax"
        Me.chkSalesTax.Size = New System.Drawing.Size(189, 13)
        Me.chkSalesTax.TabIndex = 16
        Me.chkSalesTax.Text = "Sales tax as a separate line item."
        Me.chkSalesTax.UseMnemonics = True
        Me.chkSalesTax.Visible = False
        '
        'uchkCategory
        '
        Appearance82.BackColor = System.Drawing.Color.Transparent
        Appearance82.BackColor2 = System.Drawing.Color.Transparent
        Me.uchkCategory.Appearance = Appearance82
        Me.uchkCategory.BackColor = System.Drawing.Color.Transparent
        Me.uchkCategory.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkCategory.Checked = True
        Me.uchkCategory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkCategory.Enabled = False
        Me.uchkCategory.Location = New System.Drawing.Point(21, 36)
        Me.uchkCategory.Name = "uchkCategory"
        Me.uchkCategory.Size = New System.Drawing.Size(97, 20)
        Me.uchkCategory.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkCategory.TabIndex = 0
        Me.uchkCategory.Text = "Category"
        Me.uchkCategory.UseMnemonics = True
        '
        'uchkUnits
        '
        Appearance83.BackColor = System.Drawing.Color.Transparent
        Appearance83.BackColor2 = System.Drawing.Color.Transparent
        Me.uchkUnits.Appearance = Appearance83
        Me.uchkUnits.BackColor = System.Drawing.Color.Transparent
        Me.uchkUnits.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkUnits.Checked = True
        Me.uchkUnits.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkUnits.Location = New System.Drawing.Point(21, 59)
        Me.uchkUnits.Name = "uchkUnits"
        Me.uchkUnits.Size = New System.Drawing.Size(97, 20)
        Me.uchkUnits.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkUnits.TabIndex = 0
        Me.uchkUnits.TabStop = False
        Me.uchkUnits.Text = "Units"
        Me.uchkUnits.UseMnemonics = True
        '
        'uchkAmount
        '
        Me.uchkAmount.BackColor = System.Drawing.Color.Transparent
        Me.uchkAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkAmount.Checked = True
        Me.uchkAmount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkAmount.Location = New System.Drawing.Point(298, 59)
        Me.uchkAmount.Name = "uchkAmount"
        Me.uchkAmount.Size = New System.Drawing.Size(58, 20)
        Me.uchkAmount.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkAmount.TabIndex = 0
        Me.uchkAmount.TabStop = False
        Me.uchkAmount.Text = "Amount"
        Me.uchkAmount.UseMnemonics = True
        '
        'uchkAdjustmentAmount
        '
        Appearance84.BackColor = System.Drawing.Color.Transparent
        Appearance84.BackColor2 = System.Drawing.Color.Transparent
        Me.uchkAdjustmentAmount.Appearance = Appearance84
        Me.uchkAdjustmentAmount.BackColor = System.Drawing.Color.Transparent
        Me.uchkAdjustmentAmount.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkAdjustmentAmount.Checked = True
        Me.uchkAdjustmentAmount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkAdjustmentAmount.Location = New System.Drawing.Point(21, 87)
        Me.uchkAdjustmentAmount.Name = "uchkAdjustmentAmount"
        Me.uchkAdjustmentAmount.Size = New System.Drawing.Size(97, 20)
        Me.uchkAdjustmentAmount.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkAdjustmentAmount.TabIndex = 0
        Me.uchkAdjustmentAmount.TabStop = False
        Me.uchkAdjustmentAmount.Text = "Adjustment Amt"
        Me.uchkAdjustmentAmount.UseMnemonics = True
        '
        'optExpense
        '
        Me.optExpense.AutoSize = True
        Me.optExpense.BackColor = System.Drawing.Color.Transparent
        Me.optExpense.Checked = True
        Me.optExpense.Location = New System.Drawing.Point(120, 38)
        Me.optExpense.Name = "optExpense"
        Me.optExpense.Size = New System.Drawing.Size(43, 17)
        Me.optExpense.TabIndex = 4
        Me.optExpense.TabStop = True
        Me.optExpense.Text = "Exp"
        Me.optExpense.UseVisualStyleBackColor = False
        '
        'uchkDate
        '
        Appearance85.BackColor = System.Drawing.Color.Transparent
        Appearance85.BackColor2 = System.Drawing.Color.Transparent
        Me.uchkDate.Appearance = Appearance85
        Me.uchkDate.BackColor = System.Drawing.Color.Transparent
        Me.uchkDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkDate.Checked = True
        Me.uchkDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkDate.Location = New System.Drawing.Point(21, 227)
        Me.uchkDate.Name = "uchkDate"
        Me.uchkDate.Size = New System.Drawing.Size(97, 20)
        Me.uchkDate.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkDate.TabIndex = 0
        Me.uchkDate.TabStop = False
        Me.uchkDate.Text = "Date"
        Me.uchkDate.UseMnemonics = True
        '
        'optFee
        '
        Me.optFee.AutoSize = True
        Me.optFee.BackColor = System.Drawing.Color.Transparent
        Me.optFee.Location = New System.Drawing.Point(205, 38)
        Me.optFee.Name = "optFee"
        Me.optFee.Size = New System.Drawing.Size(43, 17)
        Me.optFee.TabIndex = 5
        Me.optFee.Text = "Fee"
        Me.optFee.UseVisualStyleBackColor = False
        '
        'uchkTaskCode
        '
        Appearance86.BackColor = System.Drawing.Color.Transparent
        Appearance86.BackColor2 = System.Drawing.Color.Transparent
        Me.uchkTaskCode.Appearance = Appearance86
        Me.uchkTaskCode.BackColor = System.Drawing.Color.Transparent
        Me.uchkTaskCode.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkTaskCode.Checked = True
        Me.uchkTaskCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkTaskCode.Location = New System.Drawing.Point(21, 115)
        Me.uchkTaskCode.Name = "uchkTaskCode"
        Me.uchkTaskCode.Size = New System.Drawing.Size(97, 20)
        Me.uchkTaskCode.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkTaskCode.TabIndex = 0
        Me.uchkTaskCode.TabStop = False
        Me.uchkTaskCode.Text = "Task Code"
        Me.uchkTaskCode.UseMnemonics = True
        '
        'uchkProjectId
        '
        Me.uchkProjectId.BackColor = System.Drawing.Color.Transparent
        Me.uchkProjectId.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkProjectId.Checked = True
        Me.uchkProjectId.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkProjectId.Location = New System.Drawing.Point(298, 227)
        Me.uchkProjectId.Name = "uchkProjectId"
        Me.uchkProjectId.Size = New System.Drawing.Size(58, 20)
        Me.uchkProjectId.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkProjectId.TabIndex = 0
        Me.uchkProjectId.TabStop = False
        Me.uchkProjectId.Text = "Project ID"
        Me.uchkProjectId.UseMnemonics = True
        '
        'uchkTimeKeeperID
        '
        Appearance87.BackColor = System.Drawing.Color.Transparent
        Appearance87.BackColor2 = System.Drawing.Color.Transparent
        Me.uchkTimeKeeperID.Appearance = Appearance87
        Me.uchkTimeKeeperID.BackColor = System.Drawing.Color.Transparent
        Me.uchkTimeKeeperID.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkTimeKeeperID.Checked = True
        Me.uchkTimeKeeperID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkTimeKeeperID.Location = New System.Drawing.Point(21, 171)
        Me.uchkTimeKeeperID.Name = "uchkTimeKeeperID"
        Me.uchkTimeKeeperID.Size = New System.Drawing.Size(97, 20)
        Me.uchkTimeKeeperID.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkTimeKeeperID.TabIndex = 0
        Me.uchkTimeKeeperID.TabStop = False
        Me.uchkTimeKeeperID.Text = "Timekeeper ID"
        Me.uchkTimeKeeperID.UseMnemonics = True
        '
        'uchkDescription
        '
        Appearance88.BackColor = System.Drawing.Color.Transparent
        Appearance88.BackColor2 = System.Drawing.Color.Transparent
        Me.uchkDescription.Appearance = Appearance88
        Me.uchkDescription.BackColor = System.Drawing.Color.Transparent
        Me.uchkDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.uchkDescription.Checked = True
        Me.uchkDescription.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uchkDescription.Location = New System.Drawing.Point(21, 143)
        Me.uchkDescription.Name = "uchkDescription"
        Me.uchkDescription.Size = New System.Drawing.Size(97, 20)
        Me.uchkDescription.Style = Infragistics.Win.EditCheckStyle.Custom
        Me.uchkDescription.TabIndex = 0
        Me.uchkDescription.TabStop = False
        Me.uchkDescription.Text = "Description"
        Me.uchkDescription.UseMnemonics = True
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 73
        Me.PictureBox9.TabStop = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(165, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(512, 24)
        Me.Label20.TabIndex = 0
        Me.Label20.Tag = "1000"
        Me.Label20.Text = "Custom Settings (Summarized single line item)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.RadioButton2)
        Me.UltraTabPageControl4.Controls.Add(Me.rd2kXML)
        Me.UltraTabPageControl4.Controls.Add(Me.rd19998B)
        Me.UltraTabPageControl4.Controls.Add(Me.lblBQExportDataFilePath)
        Me.UltraTabPageControl4.Controls.Add(Me.Label27)
        Me.UltraTabPageControl4.Controls.Add(Me.PictureBox4)
        Me.UltraTabPageControl4.Controls.Add(Me.lblFinishMessage)
        Me.UltraTabPageControl4.Controls.Add(Me.lblFinishMessageBody)
        Me.UltraTabPageControl4.Controls.Add(Me.lblDoneMessage)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(689, 373)
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton2.Location = New System.Drawing.Point(265, 192)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(199, 20)
        Me.RadioButton2.TabIndex = 59
        Me.RadioButton2.Text = "Export to XML eBilling Format"
        Me.RadioButton2.UseVisualStyleBackColor = False
        Me.RadioButton2.Visible = False
        '
        'rd2kXML
        '
        Me.rd2kXML.AutoSize = True
        Me.rd2kXML.BackColor = System.Drawing.Color.Transparent
        Me.rd2kXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd2kXML.ForeColor = System.Drawing.Color.Blue
        Me.rd2kXML.Location = New System.Drawing.Point(265, 164)
        Me.rd2kXML.Name = "rd2kXML"
        Me.rd2kXML.Size = New System.Drawing.Size(225, 20)
        Me.rd2kXML.TabIndex = 58
        Me.rd2kXML.Text = "Export to LEDES 2000 XML format"
        Me.rd2kXML.UseVisualStyleBackColor = False
        '
        'rd19998B
        '
        Me.rd19998B.AutoSize = True
        Me.rd19998B.BackColor = System.Drawing.Color.Transparent
        Me.rd19998B.Checked = True
        Me.rd19998B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rd19998B.ForeColor = System.Drawing.Color.Blue
        Me.rd19998B.Location = New System.Drawing.Point(265, 136)
        Me.rd19998B.Name = "rd19998B"
        Me.rd19998B.Size = New System.Drawing.Size(205, 20)
        Me.rd19998B.TabIndex = 57
        Me.rd19998B.TabStop = True
        Me.rd19998B.Text = "Export to LEDES 1998B format"
        Me.rd19998B.UseVisualStyleBackColor = False
        '
        'lblBQExportDataFilePath
        '
        Me.lblBQExportDataFilePath.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBQExportDataFilePath.BackColor = System.Drawing.Color.Transparent
        Me.lblBQExportDataFilePath.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBQExportDataFilePath.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBQExportDataFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBQExportDataFilePath.Location = New System.Drawing.Point(161, 253)
        Me.lblBQExportDataFilePath.Name = "lblBQExportDataFilePath"
        Me.lblBQExportDataFilePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBQExportDataFilePath.Size = New System.Drawing.Size(509, 57)
        Me.lblBQExportDataFilePath.TabIndex = 56
        Me.lblBQExportDataFilePath.Tag = ""
        Me.lblBQExportDataFilePath.Text = "The location of your LEDES export file will be : "
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(599, 345)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 15)
        Me.Label27.TabIndex = 54
        Me.Label27.Text = "Step 6 of 6"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(138, 367)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 52
        Me.PictureBox4.TabStop = False
        '
        'lblFinishMessage
        '
        Me.lblFinishMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinishMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblFinishMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFinishMessage.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinishMessage.ForeColor = System.Drawing.Color.Black
        Me.lblFinishMessage.Location = New System.Drawing.Point(139, 24)
        Me.lblFinishMessage.Name = "lblFinishMessage"
        Me.lblFinishMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFinishMessage.Size = New System.Drawing.Size(549, 24)
        Me.lblFinishMessage.TabIndex = 51
        Me.lblFinishMessage.Tag = "1000"
        Me.lblFinishMessage.Text = "Finish!"
        Me.lblFinishMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFinishMessageBody
        '
        Me.lblFinishMessageBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinishMessageBody.BackColor = System.Drawing.Color.Transparent
        Me.lblFinishMessageBody.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFinishMessageBody.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinishMessageBody.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFinishMessageBody.Location = New System.Drawing.Point(161, 57)
        Me.lblFinishMessageBody.Name = "lblFinishMessageBody"
        Me.lblFinishMessageBody.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFinishMessageBody.Size = New System.Drawing.Size(509, 64)
        Me.lblFinishMessageBody.TabIndex = 53
        Me.lblFinishMessageBody.Tag = ""
        Me.lblFinishMessageBody.Text = resources.GetString("lblFinishMessageBody.Text")
        '
        'lblDoneMessage
        '
        Me.lblDoneMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDoneMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblDoneMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoneMessage.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoneMessage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDoneMessage.Location = New System.Drawing.Point(161, 60)
        Me.lblDoneMessage.Name = "lblDoneMessage"
        Me.lblDoneMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoneMessage.Size = New System.Drawing.Size(522, 40)
        Me.lblDoneMessage.TabIndex = 55
        Me.lblDoneMessage.Tag = ""
        Me.lblDoneMessage.Text = "BillQuick employee payroll data has been exported sucessfully."
        '
        'localGrid
        '
        Me.localGrid.Location = New System.Drawing.Point(0, 0)
        Me.localGrid.Name = "localGrid"
        Me.localGrid.Size = New System.Drawing.Size(550, 80)
        Me.localGrid.TabIndex = 0
        '
        'tabBQTSWizard
        '
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl1)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl2)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl3)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl4)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl5)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl6)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl7)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl8)
        Me.tabBQTSWizard.Controls.Add(Me.UltraTabPageControl9)
        Me.tabBQTSWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBQTSWizard.Location = New System.Drawing.Point(0, 51)
        Me.tabBQTSWizard.Name = "tabBQTSWizard"
        Me.tabBQTSWizard.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabBQTSWizard.Size = New System.Drawing.Size(689, 373)
        Me.tabBQTSWizard.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Me.tabBQTSWizard.TabIndex = 0
        UltraTab1.Key = "kWelcome"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Welcome"
        UltraTab11.Key = "kSelectDB"
        UltraTab11.TabPage = Me.UltraTabPageControl2
        UltraTab11.Text = "Select Database"
        UltraTab10.Key = "kCoName1"
        UltraTab10.TabPage = Me.UltraTabPageControl5
        UltraTab10.Text = "CoName"
        UltraTab9.TabPage = Me.UltraTabPageControl8
        UltraTab9.Text = "tab1"
        UltraTab2.Key = "kInvoice"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Invoice"
        UltraTab3.Key = "kMapAC"
        UltraTab3.TabPage = Me.UltraTabPageControl6
        UltraTab3.Text = "Map AC"
        UltraTab4.Key = "kMapExp"
        UltraTab4.TabPage = Me.UltraTabPageControl9
        UltraTab4.Text = "kMapExp"
        UltraTab8.Key = "kCustomSettings"
        UltraTab8.TabPage = Me.UltraTabPageControl7
        UltraTab8.Text = "CustomSettings"
        UltraTab7.Key = "kFinish"
        UltraTab7.TabPage = Me.UltraTabPageControl4
        UltraTab7.Text = "Finish"
        Me.tabBQTSWizard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab11, UltraTab10, UltraTab9, UltraTab2, UltraTab3, UltraTab4, UltraTab8, UltraTab7})
        Me.tabBQTSWizard.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(689, 373)
        '
        'frmBQTSMainWiz_Fill_Panel
        '
        Me.frmBQTSMainWiz_Fill_Panel.Controls.Add(Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel)
        Me.frmBQTSMainWiz_Fill_Panel.Controls.Add(Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left)
        Me.frmBQTSMainWiz_Fill_Panel.Controls.Add(Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right)
        Me.frmBQTSMainWiz_Fill_Panel.Controls.Add(Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top)
        Me.frmBQTSMainWiz_Fill_Panel.Controls.Add(Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom)
        Me.frmBQTSMainWiz_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmBQTSMainWiz_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmBQTSMainWiz_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmBQTSMainWiz_Fill_Panel.Name = "frmBQTSMainWiz_Fill_Panel"
        Me.frmBQTSMainWiz_Fill_Panel.Size = New System.Drawing.Size(689, 51)
        Me.frmBQTSMainWiz_Fill_Panel.TabIndex = 0
        '
        'frmBQTSMainWiz_Fill_Panel_Fill_Panel
        '
        Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel.Name = "frmBQTSMainWiz_Fill_Panel_Fill_Panel"
        Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel.Size = New System.Drawing.Size(689, 0)
        Me.frmBQTSMainWiz_Fill_Panel_Fill_Panel.TabIndex = 0
        '
        '_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left
        '
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.Name = "_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left"
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 0)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UT
        '
        'UT
        '
        Me.UT.DesignerFlags = 1
        Me.UT.DockWithinContainer = Me.frmBQTSMainWiz_Fill_Panel
        Me.UT.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.UT.MdiMergeable = False
        Me.UT.ShowFullMenusDelay = 500
        Me.UT.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar7.DockedColumn = 0
        UltraToolbar7.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar7.DockedRow = 0
        UltraToolbar7.FloatingLocation = New System.Drawing.Point(273, 317)
        UltraToolbar7.FloatingSize = New System.Drawing.Size(215, 96)
        ButtonTool22.InstanceProps.IsFirstInGroup = True
        UltraToolbar7.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool22, ButtonTool23, ButtonTool12, ButtonTool13, ButtonTool56})
        UltraToolbar7.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar7.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar7.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar7.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar7.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        UltraToolbar7.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar7.Text = "TB"
        Me.UT.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar7})
        Me.UT.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.UT.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.UT.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.UT.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UT.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.UT.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.UT.ToolbarSettings.BorderStyleDocked = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UT.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        ButtonTool1.SharedProps.AppearancesSmall.Appearance = Appearance23
        ButtonTool1.SharedProps.Caption = "&Help"
        ButtonTool1.SharedProps.Category = "Buttons"
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance24
        ButtonTool2.SharedProps.Caption = "&Cancel"
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance25
        ButtonTool3.SharedProps.Caption = "&Previous"
        ButtonTool3.SharedProps.Category = "Buttons"
        Appearance26.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance26
        ButtonTool4.SharedProps.Caption = "&Next"
        ButtonTool4.SharedProps.Category = "Buttons"
        Appearance27.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance27
        ButtonTool5.SharedProps.Caption = "&Finish"
        ButtonTool5.SharedProps.Category = "Buttons"
        ButtonTool5.SharedProps.Enabled = False
        Me.UT.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        '
        '_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right
        '
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(689, 0)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.Name = "_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right"
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 0)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UT
        '
        '_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top
        '
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.Name = "_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top"
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(689, 0)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UT
        '
        '_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom
        '
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, -2)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.Name = "_frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom"
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(689, 53)
        Me._frmBQTSMainWiz_Fill_Panel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UT
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(414, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 28)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UltraCombo2
        '
        Me.UltraCombo2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.UltraCombo2.LimitToList = True
        Me.UltraCombo2.Location = New System.Drawing.Point(91, 70)
        Me.UltraCombo2.Name = "UltraCombo2"
        Me.UltraCombo2.Size = New System.Drawing.Size(175, 22)
        Me.UltraCombo2.TabIndex = 74
        Me.UltraCombo2.Visible = False
        '
        'UltraGrid1
        '
        Me.UltraGrid1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance89.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance89.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance89.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.GroupByBox.Appearance = Appearance89
        Appearance90.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance90
        Me.UltraGrid1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance91.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance91.BackColor2 = System.Drawing.SystemColors.Control
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance91.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraGrid1.DisplayLayout.GroupByBox.PromptAppearance = Appearance91
        Me.UltraGrid1.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraGrid1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance92.BackColor = System.Drawing.SystemColors.Window
        Appearance92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraGrid1.DisplayLayout.Override.ActiveCellAppearance = Appearance92
        Appearance93.BackColor = System.Drawing.SystemColors.Highlight
        Appearance93.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraGrid1.DisplayLayout.Override.ActiveRowAppearance = Appearance93
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraGrid1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance94.BackColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.Override.CardAreaAppearance = Appearance94
        Appearance95.BorderColor = System.Drawing.Color.Silver
        Appearance95.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraGrid1.DisplayLayout.Override.CellAppearance = Appearance95
        Me.UltraGrid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraGrid1.DisplayLayout.Override.CellPadding = 0
        Appearance96.BackColor = System.Drawing.SystemColors.Control
        Appearance96.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance96.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraGrid1.DisplayLayout.Override.GroupByRowAppearance = Appearance96
        Appearance97.TextHAlignAsString = "Left"
        Me.UltraGrid1.DisplayLayout.Override.HeaderAppearance = Appearance97
        Me.UltraGrid1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraGrid1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance98.BackColor = System.Drawing.SystemColors.Window
        Appearance98.BorderColor = System.Drawing.Color.Silver
        Me.UltraGrid1.DisplayLayout.Override.RowAppearance = Appearance98
        Me.UltraGrid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance99.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraGrid1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance99
        Me.UltraGrid1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraGrid1.Location = New System.Drawing.Point(6, 20)
        Me.UltraGrid1.Name = "UltraGrid1"
        Me.UltraGrid1.Size = New System.Drawing.Size(510, 156)
        Me.UltraGrid1.TabIndex = 0
        Me.UltraGrid1.Text = "gridActMap"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox9.Controls.Add(Me.optProject)
        Me.GroupBox9.Controls.Add(Me.optClient)
        Me.GroupBox9.Controls.Add(Me.cmbClientMatterID)
        Me.GroupBox9.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.GroupBox9.Location = New System.Drawing.Point(250, 227)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(325, 81)
        Me.GroupBox9.TabIndex = 77
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Map Client Matter ID with the custom field in :"
        '
        'frmBilllQuickInvoicesToLedesExportMainWiz
        '
        Me.AcceptButton = Me.btnBillQuick
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(689, 424)
        Me.Controls.Add(Me.tabBQTSWizard)
        Me.Controls.Add(Me.frmBQTSMainWiz_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBilllQuickInvoicesToLedesExportMainWiz"
        Me.Text = "Export BillQuick Invoices To LEDES™ Wizard"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lg_gridInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        CType(Me.cmbClientMatterID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gridInvoices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.ddtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.cmbClientID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.cmbActivityID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        CType(Me.cmbExpClientID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.cmbExpenseID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridExpenseMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.cmbProjectID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.grbSuppressTE.ResumeLayout(False)
        Me.grbSuppressTE.PerformLayout()
        CType(Me.txtTKName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeKeeperID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdjustmentAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUseDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCustomFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.localGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabBQTSWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBQTSWizard.ResumeLayout(False)
        Me.frmBQTSMainWiz_Fill_Panel.ResumeLayout(False)
        CType(Me.UT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCombo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
