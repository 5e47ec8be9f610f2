Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblFontStyle = New System.Windows.Forms.Label
        Me.lblFG = New System.Windows.Forms.Label
        Me.lblBG = New System.Windows.Forms.Label
        Me.lblFontSize = New System.Windows.Forms.Label
        Me.lblFontName = New System.Windows.Forms.Label
        Me.cmdFont = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.gridForms = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.gridSample = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdBG = New System.Windows.Forms.Button
        Me.cmdFG = New System.Windows.Forms.Button
        Me.lblBGColor = New System.Windows.Forms.Label
        Me.lblFGColor = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblFontStyle1 = New System.Windows.Forms.Label
        Me.lblFG1 = New System.Windows.Forms.Label
        Me.lblBG1 = New System.Windows.Forms.Label
        Me.lblFontSize1 = New System.Windows.Forms.Label
        Me.lblFontName1 = New System.Windows.Forms.Label
        Me.cmdFont1 = New System.Windows.Forms.Button
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.gridForms1 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.gridSample1 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.cmdBG1 = New System.Windows.Forms.Button
        Me.cmdFG1 = New System.Windows.Forms.Button
        Me.lblBGColor1 = New System.Windows.Forms.Label
        Me.lblFGColor1 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label133 = New System.Windows.Forms.Label
        Me.chkMemoOnJournal = New System.Windows.Forms.CheckBox
        Me.chkMemoOnInvoice = New System.Windows.Forms.CheckBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.txtELDateLimitFro = New System.Windows.Forms.TextBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.txtELDateLimit = New System.Windows.Forms.TextBox
        Me.Label132 = New System.Windows.Forms.Label
        Me.chkHNCEI2 = New System.Windows.Forms.CheckBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.txtTEDateLimitFro = New System.Windows.Forms.TextBox
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.chkAllowZeroTE = New System.Windows.Forms.CheckBox
        Me.chkHNCEI = New System.Windows.Forms.CheckBox
        Me.chkAllowNegativeTE = New System.Windows.Forms.CheckBox
        Me.chkOTRates = New System.Windows.Forms.CheckBox
        Me.chkIgnoreOT = New System.Windows.Forms.CheckBox
        Me.chkEvaluateTEBillStatus = New System.Windows.Forms.CheckBox
        Me.chkApplySSToBHrs = New System.Windows.Forms.CheckBox
        Me.chkbho = New System.Windows.Forms.CheckBox
        Me.cmdSkipTEEval = New System.Windows.Forms.Button
        Me.cmdAAEL = New System.Windows.Forms.Button
        Me.cmdAATE = New System.Windows.Forms.Button
        Me.txtTEDateLimit = New System.Windows.Forms.TextBox
        Me.txtSSTimeIncr = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtTETime = New System.Windows.Forms.TextBox
        Me.chkAutoPost = New System.Windows.Forms.CheckBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.ChkSkipTeEval = New System.Windows.Forms.CheckBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.chkAutoPostEL = New System.Windows.Forms.CheckBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label44 = New System.Windows.Forms.Label
        Me.cmbDefaultACCOMP = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbDefaultACHOL = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbDefaultACSICK = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbDefaultACVAC = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.lblCustomizable = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtDICostPlus = New System.Windows.Forms.TextBox
        Me.txtDSRetainer = New System.Windows.Forms.TextBox
        Me.txtDIFix = New System.Windows.Forms.TextBox
        Me.txtDIHr = New System.Windows.Forms.TextBox
        Me.txtDIHNTE = New System.Windows.Forms.TextBox
        Me.txtDIMrk = New System.Windows.Forms.TextBox
        Me.txtDIOH = New System.Windows.Forms.TextBox
        Me.txtDIPr = New System.Windows.Forms.TextBox
        Me.txtDIRe = New System.Windows.Forms.TextBox
        Me.txtDIRNTE = New System.Windows.Forms.TextBox
        Me.txtDIMan = New System.Windows.Forms.TextBox
        Me.txtDIJoint = New System.Windows.Forms.TextBox
        Me.txtDSHr = New System.Windows.Forms.TextBox
        Me.txtDSOH = New System.Windows.Forms.TextBox
        Me.txtDSHNTE = New System.Windows.Forms.TextBox
        Me.txtDSRNTE = New System.Windows.Forms.TextBox
        Me.txtDSPr = New System.Windows.Forms.TextBox
        Me.txtDSRe = New System.Windows.Forms.TextBox
        Me.txtDSMrk = New System.Windows.Forms.TextBox
        Me.txtDSMan = New System.Windows.Forms.TextBox
        Me.txtDSFix = New System.Windows.Forms.TextBox
        Me.cmdCostPlus = New System.Windows.Forms.Button
        Me.Label70 = New System.Windows.Forms.Label
        Me.cmdDSRetainer = New System.Windows.Forms.Button
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmdDIHr = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdDIHNTE = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmdDIMrk = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmdDIOH = New System.Windows.Forms.Button
        Me.cmdDIPr = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmdDIRe = New System.Windows.Forms.Button
        Me.cmdDIRNTE = New System.Windows.Forms.Button
        Me.cmdDIMan = New System.Windows.Forms.Button
        Me.cmdJoint = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmdDSRNTE = New System.Windows.Forms.Button
        Me.cmdDSHNTE = New System.Windows.Forms.Button
        Me.cmdDSMan = New System.Windows.Forms.Button
        Me.cmdDSFix = New System.Windows.Forms.Button
        Me.cmdDSPr = New System.Windows.Forms.Button
        Me.cmdDSOH = New System.Windows.Forms.Button
        Me.cmdDSRe = New System.Windows.Forms.Button
        Me.cmdDSMrk = New System.Windows.Forms.Button
        Me.cmdDSHr = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.cmdDIFix = New System.Windows.Forms.Button
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.optMYOBStartup = New System.Windows.Forms.RadioButton
        Me.cmbMYOBWeeklyOn = New System.Windows.Forms.ComboBox
        Me.cmbMYOBDayOn = New System.Windows.Forms.NumericUpDown
        Me.optMYOBExit = New System.Windows.Forms.RadioButton
        Me.optMYOBDaily = New System.Windows.Forms.RadioButton
        Me.optMYOBNever = New System.Windows.Forms.RadioButton
        Me.optMYOBWeekly = New System.Windows.Forms.RadioButton
        Me.optMYOBMonthly = New System.Windows.Forms.RadioButton
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.optPTStartup = New System.Windows.Forms.RadioButton
        Me.cmbPTWeeklyOn = New System.Windows.Forms.ComboBox
        Me.cmbPTDayOn = New System.Windows.Forms.NumericUpDown
        Me.optPTExit = New System.Windows.Forms.RadioButton
        Me.optPTDaily = New System.Windows.Forms.RadioButton
        Me.optPTNever = New System.Windows.Forms.RadioButton
        Me.optPTWeekly = New System.Windows.Forms.RadioButton
        Me.optPTMonthly = New System.Windows.Forms.RadioButton
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optSBAStartup = New System.Windows.Forms.RadioButton
        Me.cmbSBAWeeklyOn = New System.Windows.Forms.ComboBox
        Me.cmbSBADayOn = New System.Windows.Forms.NumericUpDown
        Me.optSBAExit = New System.Windows.Forms.RadioButton
        Me.optSBADaily = New System.Windows.Forms.RadioButton
        Me.optSBANever = New System.Windows.Forms.RadioButton
        Me.optSBAWeekly = New System.Windows.Forms.RadioButton
        Me.optSBAMonthly = New System.Windows.Forms.RadioButton
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.optQBStartup = New System.Windows.Forms.RadioButton
        Me.cmbQBWeeklyOn = New System.Windows.Forms.ComboBox
        Me.cmbQBDayOn = New System.Windows.Forms.NumericUpDown
        Me.optQBExit = New System.Windows.Forms.RadioButton
        Me.optQBDaily = New System.Windows.Forms.RadioButton
        Me.optQBNever = New System.Windows.Forms.RadioButton
        Me.optQBWeekly = New System.Windows.Forms.RadioButton
        Me.optQBMonthly = New System.Windows.Forms.RadioButton
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label160 = New System.Windows.Forms.Label
        Me.txtStandardHrsPerDay = New System.Windows.Forms.TextBox
        Me.Label159 = New System.Windows.Forms.Label
        Me.txtStandardHrsPerWeek = New System.Windows.Forms.TextBox
        Me.Label158 = New System.Windows.Forms.Label
        Me.Label157 = New System.Windows.Forms.Label
        Me.cmdFilter = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.cmdDecimal = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.cmdGo = New System.Windows.Forms.Button
        Me.txtIR = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtIRDays = New System.Windows.Forms.TextBox
        Me.optApply2Nonblank = New System.Windows.Forms.RadioButton
        Me.optApply2Blank = New System.Windows.Forms.RadioButton
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtTax2Amt = New System.Windows.Forms.TextBox
        Me.txtTax1Amt = New System.Windows.Forms.TextBox
        Me.txtTax3Amt = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.cmbWeekBeginDay = New System.Windows.Forms.ComboBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Frame5 = New System.Windows.Forms.Panel
        Me.cmbWeeklyOn = New System.Windows.Forms.ComboBox
        Me.cmbDayOn = New System.Windows.Forms.NumericUpDown
        Me.optExit = New System.Windows.Forms.RadioButton
        Me.optDaily = New System.Windows.Forms.RadioButton
        Me.optNever = New System.Windows.Forms.RadioButton
        Me.optWeekly = New System.Windows.Forms.RadioButton
        Me.optMonthly = New System.Windows.Forms.RadioButton
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblUserID = New System.Windows.Forms.Label
        Me.txtOldPwd = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.txtNewPwd1 = New System.Windows.Forms.TextBox
        Me.txtNewPwd2 = New System.Windows.Forms.TextBox
        Me.cmdChange = New System.Windows.Forms.Button
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblSufix = New System.Windows.Forms.Label
        Me.lblInvoiceNumber = New System.Windows.Forms.Label
        Me.lblPrefix = New System.Windows.Forms.Label
        Me.txtSufix = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.chkRetainerInvoiceNumber = New System.Windows.Forms.CheckBox
        Me.txtPrefix = New System.Windows.Forms.TextBox
        Me.txtRetainerInvoiceNumber = New System.Windows.Forms.TextBox
        Me.chkAutoIncrementVendorBill = New System.Windows.Forms.CheckBox
        Me.txtLastVendorBillNumber = New System.Windows.Forms.TextBox
        Me.lblLastVendorBillNumber = New System.Windows.Forms.Label
        Me.txtLogLocation = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.btnLogLocation = New System.Windows.Forms.Button
        Me.txtAgingPr = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.txtMinInvAmt = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.chkAutoInvoiceNum = New System.Windows.Forms.CheckBox
        Me.txtLastProjectID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkAutoProjectID = New System.Windows.Forms.CheckBox
        Me.chkLogEvents = New System.Windows.Forms.CheckBox
        Me.txtLastInvNum = New System.Windows.Forms.TextBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.txtAutoRuns = New System.Windows.Forms.NumericUpDown
        Me.txtLocbackupdir = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.cmdbackupdir = New System.Windows.Forms.Button
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkExcludeMET = New System.Windows.Forms.CheckBox
        Me.chkExcludeMST = New System.Windows.Forms.CheckBox
        Me.chkPreprintStatement = New System.Windows.Forms.CheckBox
        Me.chkVoidInvoice = New System.Windows.Forms.CheckBox
        Me.chkAutoApplyRetainer = New System.Windows.Forms.CheckBox
        Me.chkBillingThrough = New System.Windows.Forms.CheckBox
        Me.chkContractAmounttax = New System.Windows.Forms.CheckBox
        Me.ToMemo2CheckBox = New System.Windows.Forms.CheckBox
        Me.chkQBDelete = New System.Windows.Forms.CheckBox
        Me.WUDReverseCheckBox = New System.Windows.Forms.CheckBox
        Me.chkAutoComplete = New System.Windows.Forms.CheckBox
        Me.ChkHideLocation = New System.Windows.Forms.CheckBox
        Me.txtMETCeiling = New System.Windows.Forms.TextBox
        Me.lblMETCT = New System.Windows.Forms.Label
        Me.lblMSTCT = New System.Windows.Forms.Label
        Me.txtMSTCeiling = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.cmbFontList = New System.Windows.Forms.ComboBox
        Me.cmdCreate = New System.Windows.Forms.Button
        Me.txtAutoFolder = New System.Windows.Forms.TextBox
        Me.cmbFontSize = New System.Windows.Forms.ComboBox
        Me.chkMemoFont = New System.Windows.Forms.CheckBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.cmdApplyTaxes = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtMET = New System.Windows.Forms.TextBox
        Me.lblMETAT = New System.Windows.Forms.Label
        Me.lblMSTAT = New System.Windows.Forms.Label
        Me.txtMST = New System.Windows.Forms.TextBox
        Me.chkTETax1 = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.chkTETax2 = New System.Windows.Forms.CheckBox
        Me.chkTETax3 = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.chkELTax2 = New System.Windows.Forms.CheckBox
        Me.chkELTax3 = New System.Windows.Forms.CheckBox
        Me.chkELTax1 = New System.Windows.Forms.CheckBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblccSignup = New System.Windows.Forms.Label
        Me.txtCCAccountPwd = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.txtCCAccountID = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtCCAccountEmail = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtCCWebLink = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.chkShowCCOnInvoices = New System.Windows.Forms.CheckBox
        Me.cmbCCCurrency = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label111 = New System.Windows.Forms.Label
        Me.txtPayPalAccountEmail = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.txtPayPalWebLink = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.chkShowPayPalOnInvoices = New System.Windows.Forms.CheckBox
        Me.lblPayPal = New System.Windows.Forms.Label
        Me.cmbPayPalCurrency = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.ToolTipSYS = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label156 = New System.Windows.Forms.Label
        Me.MnuSet = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.tabSettings = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.frmSettings_Fill_Panel = New System.Windows.Forms.Panel
        Me.trvSettings = New Infragistics.Win.UltraWinTree.UltraTree
        Me.lnkHelp = New System.Windows.Forms.LinkLabel
        Me.cmHelp = New System.Windows.Forms.ContextMenu
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Label134 = New System.Windows.Forms.Label
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.Label137 = New System.Windows.Forms.Label
        Me.UltraComboEditor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label138 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label143 = New System.Windows.Forms.Label
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label150 = New System.Windows.Forms.Label
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.Label153 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label154 = New System.Windows.Forms.Label
        Me.Label155 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me._frmSettings_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmSettings_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSettings_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSettings_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.gridForms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.gridForms1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridSample1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.cmbDefaultACCOMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultACHOL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultACSICK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultACVAC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.cmbMYOBDayOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.cmbPTDayOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbSBADayOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.cmbQBDayOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.cmdFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDecimal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        CType(Me.cmbDayOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtAutoRuns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.cmbCCCurrency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPayPalCurrency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MnuSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSettings.SuspendLayout()
        Me.frmSettings_Fill_Panel.SuspendLayout()
        CType(Me.trvSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblFontStyle)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFG)
        Me.UltraTabPageControl1.Controls.Add(Me.lblBG)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFontSize)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFontName)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdFont)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.gridForms)
        Me.UltraTabPageControl1.Controls.Add(Me.Label6)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.Label7)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.gridSample)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.Label10)
        Me.UltraTabPageControl1.Controls.Add(Me.Label11)
        Me.UltraTabPageControl1.Controls.Add(Me.Label12)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdBG)
        Me.UltraTabPageControl1.Controls.Add(Me.cmdFG)
        Me.UltraTabPageControl1.Controls.Add(Me.lblBGColor)
        Me.UltraTabPageControl1.Controls.Add(Me.lblFGColor)
        Me.UltraTabPageControl1.Controls.Add(Me.Label13)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(657, 432)
        '
        'lblFontStyle
        '
        Me.lblFontStyle.BackColor = System.Drawing.Color.White
        Me.lblFontStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontStyle.Location = New System.Drawing.Point(404, 116)
        Me.lblFontStyle.Name = "lblFontStyle"
        Me.lblFontStyle.Size = New System.Drawing.Size(120, 20)
        Me.lblFontStyle.TabIndex = 10
        Me.lblFontStyle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFG
        '
        Me.lblFG.BackColor = System.Drawing.Color.White
        Me.lblFG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFG.Location = New System.Drawing.Point(300, 204)
        Me.lblFG.Name = "lblFG"
        Me.lblFG.Size = New System.Drawing.Size(184, 20)
        Me.lblFG.TabIndex = 18
        Me.lblFG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBG
        '
        Me.lblBG.BackColor = System.Drawing.Color.White
        Me.lblBG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBG.Location = New System.Drawing.Point(300, 180)
        Me.lblBG.Name = "lblBG"
        Me.lblBG.Size = New System.Drawing.Size(184, 20)
        Me.lblBG.TabIndex = 14
        Me.lblBG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFontSize
        '
        Me.lblFontSize.BackColor = System.Drawing.Color.White
        Me.lblFontSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontSize.Location = New System.Drawing.Point(300, 116)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(50, 20)
        Me.lblFontSize.TabIndex = 8
        Me.lblFontSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFontName
        '
        Me.lblFontName.BackColor = System.Drawing.Color.White
        Me.lblFontName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontName.Location = New System.Drawing.Point(300, 84)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.Size = New System.Drawing.Size(224, 20)
        Me.lblFontName.TabIndex = 5
        Me.lblFontName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFont
        '
        Me.cmdFont.BackColor = System.Drawing.Color.Transparent
        Me.cmdFont.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont.Image = My.Resources.Resources.Browse16x16
        Me.cmdFont.Location = New System.Drawing.Point(532, 84)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(28, 20)
        Me.cmdFont.TabIndex = 6
        Me.ToolTipSYS.SetToolTip(Me.cmdFont, "Browse")
        Me.cmdFont.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(244, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(380, 2)
        Me.Label5.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(212, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Font:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(570, 32)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Select the Screen Name in the Grid. Then select the appropriate Color and Font fo" & _
            "r the selected screen. You can have different color settings for odd and even ro" & _
            "ws for each grid."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gridForms
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Me.gridForms.DisplayLayout.Appearance = Appearance1
        Me.gridForms.Location = New System.Drawing.Point(13, 65)
        Me.gridForms.Name = "gridForms"
        Me.gridForms.Size = New System.Drawing.Size(191, 326)
        Me.gridForms.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(252, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(370, 2)
        Me.Label6.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(212, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Colors:"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(300, 252)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(320, 2)
        Me.Label7.TabIndex = 22
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label8.Location = New System.Drawing.Point(212, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Display Sample:"
        '
        'gridSample
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Me.gridSample.DisplayLayout.Appearance = Appearance2
        Me.gridSample.Location = New System.Drawing.Point(300, 264)
        Me.gridSample.Name = "gridSample"
        Me.gridSample.Size = New System.Drawing.Size(320, 88)
        Me.gridSample.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(260, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Size:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(364, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Style:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(228, 184)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Background:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(228, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 16)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Foreground:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdBG
        '
        Me.cmdBG.BackColor = System.Drawing.Color.Transparent
        Me.cmdBG.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBG.Image = My.Resources.Resources.Browse16x16
        Me.cmdBG.Location = New System.Drawing.Point(532, 180)
        Me.cmdBG.Name = "cmdBG"
        Me.cmdBG.Size = New System.Drawing.Size(28, 20)
        Me.cmdBG.TabIndex = 16
        Me.ToolTipSYS.SetToolTip(Me.cmdBG, "Browse")
        Me.cmdBG.UseVisualStyleBackColor = False
        '
        'cmdFG
        '
        Me.cmdFG.BackColor = System.Drawing.Color.Transparent
        Me.cmdFG.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFG.Image = My.Resources.Resources.Browse16x16
        Me.cmdFG.Location = New System.Drawing.Point(532, 204)
        Me.cmdFG.Name = "cmdFG"
        Me.cmdFG.Size = New System.Drawing.Size(28, 20)
        Me.cmdFG.TabIndex = 20
        Me.ToolTipSYS.SetToolTip(Me.cmdFG, "Browse")
        Me.cmdFG.UseVisualStyleBackColor = False
        '
        'lblBGColor
        '
        Me.lblBGColor.BackColor = System.Drawing.Color.White
        Me.lblBGColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBGColor.Location = New System.Drawing.Point(492, 180)
        Me.lblBGColor.Name = "lblBGColor"
        Me.lblBGColor.Size = New System.Drawing.Size(30, 20)
        Me.lblBGColor.TabIndex = 15
        Me.lblBGColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFGColor
        '
        Me.lblFGColor.BackColor = System.Drawing.Color.White
        Me.lblFGColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFGColor.Location = New System.Drawing.Point(492, 204)
        Me.lblFGColor.Name = "lblFGColor"
        Me.lblFGColor.Size = New System.Drawing.Size(30, 20)
        Me.lblFGColor.TabIndex = 19
        Me.lblFGColor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(244, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Name:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lblFontStyle1)
        Me.UltraTabPageControl2.Controls.Add(Me.lblFG1)
        Me.UltraTabPageControl2.Controls.Add(Me.lblBG1)
        Me.UltraTabPageControl2.Controls.Add(Me.lblFontSize1)
        Me.UltraTabPageControl2.Controls.Add(Me.lblFontName1)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdFont1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label95)
        Me.UltraTabPageControl2.Controls.Add(Me.Label99)
        Me.UltraTabPageControl2.Controls.Add(Me.Label102)
        Me.UltraTabPageControl2.Controls.Add(Me.gridForms1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label103)
        Me.UltraTabPageControl2.Controls.Add(Me.Label104)
        Me.UltraTabPageControl2.Controls.Add(Me.Label105)
        Me.UltraTabPageControl2.Controls.Add(Me.Label106)
        Me.UltraTabPageControl2.Controls.Add(Me.gridSample1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label107)
        Me.UltraTabPageControl2.Controls.Add(Me.Label108)
        Me.UltraTabPageControl2.Controls.Add(Me.Label109)
        Me.UltraTabPageControl2.Controls.Add(Me.Label110)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdBG1)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdFG1)
        Me.UltraTabPageControl2.Controls.Add(Me.lblBGColor1)
        Me.UltraTabPageControl2.Controls.Add(Me.lblFGColor1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label113)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(657, 432)
        '
        'lblFontStyle1
        '
        Me.lblFontStyle1.BackColor = System.Drawing.Color.White
        Me.lblFontStyle1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontStyle1.Location = New System.Drawing.Point(404, 116)
        Me.lblFontStyle1.Name = "lblFontStyle1"
        Me.lblFontStyle1.Size = New System.Drawing.Size(120, 20)
        Me.lblFontStyle1.TabIndex = 10
        Me.lblFontStyle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFG1
        '
        Me.lblFG1.BackColor = System.Drawing.Color.White
        Me.lblFG1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFG1.Location = New System.Drawing.Point(300, 204)
        Me.lblFG1.Name = "lblFG1"
        Me.lblFG1.Size = New System.Drawing.Size(184, 20)
        Me.lblFG1.TabIndex = 18
        Me.lblFG1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBG1
        '
        Me.lblBG1.BackColor = System.Drawing.Color.White
        Me.lblBG1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBG1.Location = New System.Drawing.Point(300, 180)
        Me.lblBG1.Name = "lblBG1"
        Me.lblBG1.Size = New System.Drawing.Size(184, 20)
        Me.lblBG1.TabIndex = 14
        Me.lblBG1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFontSize1
        '
        Me.lblFontSize1.BackColor = System.Drawing.Color.White
        Me.lblFontSize1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontSize1.Location = New System.Drawing.Point(300, 116)
        Me.lblFontSize1.Name = "lblFontSize1"
        Me.lblFontSize1.Size = New System.Drawing.Size(50, 20)
        Me.lblFontSize1.TabIndex = 8
        Me.lblFontSize1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFontName1
        '
        Me.lblFontName1.BackColor = System.Drawing.Color.White
        Me.lblFontName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFontName1.Location = New System.Drawing.Point(300, 84)
        Me.lblFontName1.Name = "lblFontName1"
        Me.lblFontName1.Size = New System.Drawing.Size(224, 20)
        Me.lblFontName1.TabIndex = 5
        Me.lblFontName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFont1
        '
        Me.cmdFont1.BackColor = System.Drawing.Color.Transparent
        Me.cmdFont1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFont1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont1.Image = My.Resources.Resources.Browse16x16
        Me.cmdFont1.Location = New System.Drawing.Point(532, 84)
        Me.cmdFont1.Name = "cmdFont1"
        Me.cmdFont1.Size = New System.Drawing.Size(28, 20)
        Me.cmdFont1.TabIndex = 6
        Me.ToolTipSYS.SetToolTip(Me.cmdFont1, "Browse")
        Me.cmdFont1.UseVisualStyleBackColor = False
        '
        'Label95
        '
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label95.Location = New System.Drawing.Point(244, 68)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(380, 2)
        Me.Label95.TabIndex = 3
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label99.Location = New System.Drawing.Point(212, 60)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(40, 16)
        Me.Label99.TabIndex = 2
        Me.Label99.Text = "Font:"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Location = New System.Drawing.Point(6, 19)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(598, 32)
        Me.Label102.TabIndex = 0
        Me.Label102.Text = "Select the Screen Name in the Grid. Then select the appropriate Color and Font fo" & _
            "r the selected screen. You can have different color settings for odd and even ro" & _
            "ws for each dropdown."
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gridForms1
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.gridForms1.DisplayLayout.Appearance = Appearance3
        Me.gridForms1.Location = New System.Drawing.Point(13, 65)
        Me.gridForms1.Name = "gridForms1"
        Me.gridForms1.Size = New System.Drawing.Size(191, 326)
        Me.gridForms1.TabIndex = 1
        '
        'Label103
        '
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label103.Location = New System.Drawing.Point(254, 164)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(370, 2)
        Me.Label103.TabIndex = 12
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label104.Location = New System.Drawing.Point(212, 156)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(40, 16)
        Me.Label104.TabIndex = 11
        Me.Label104.Text = "Colors:"
        '
        'Label105
        '
        Me.Label105.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label105.Location = New System.Drawing.Point(300, 252)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(320, 2)
        Me.Label105.TabIndex = 22
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label106.Location = New System.Drawing.Point(212, 244)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(88, 16)
        Me.Label106.TabIndex = 21
        Me.Label106.Text = "Display Sample:"
        '
        'gridSample1
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Me.gridSample1.DisplayLayout.Appearance = Appearance4
        Me.gridSample1.Location = New System.Drawing.Point(300, 264)
        Me.gridSample1.Name = "gridSample1"
        Me.gridSample1.Size = New System.Drawing.Size(320, 88)
        Me.gridSample1.TabIndex = 23
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.Location = New System.Drawing.Point(260, 116)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(40, 16)
        Me.Label107.TabIndex = 7
        Me.Label107.Text = "Size:"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Location = New System.Drawing.Point(364, 117)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(40, 16)
        Me.Label108.TabIndex = 9
        Me.Label108.Text = "Style:"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Location = New System.Drawing.Point(228, 184)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(70, 16)
        Me.Label109.TabIndex = 13
        Me.Label109.Text = "Background:"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.Color.Transparent
        Me.Label110.Location = New System.Drawing.Point(228, 207)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(70, 16)
        Me.Label110.TabIndex = 17
        Me.Label110.Text = "Foreground:"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdBG1
        '
        Me.cmdBG1.BackColor = System.Drawing.Color.Transparent
        Me.cmdBG1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdBG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBG1.Image = My.Resources.Resources.Browse16x16
        Me.cmdBG1.Location = New System.Drawing.Point(532, 180)
        Me.cmdBG1.Name = "cmdBG1"
        Me.cmdBG1.Size = New System.Drawing.Size(28, 20)
        Me.cmdBG1.TabIndex = 16
        Me.ToolTipSYS.SetToolTip(Me.cmdBG1, "Browse")
        Me.cmdBG1.UseVisualStyleBackColor = False
        '
        'cmdFG1
        '
        Me.cmdFG1.BackColor = System.Drawing.Color.Transparent
        Me.cmdFG1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFG1.Image = My.Resources.Resources.Browse16x16
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblFontStyle As System.Windows.Forms.Label
    Friend WithEvents lblFG As System.Windows.Forms.Label
    Friend WithEvents lblBG As System.Windows.Forms.Label
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents lblFontName As System.Windows.Forms.Label
    Friend WithEvents cmdFont As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gridForms As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents gridSample As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdBG As System.Windows.Forms.Button
    Friend WithEvents cmdFG As System.Windows.Forms.Button
    Friend WithEvents lblBGColor As System.Windows.Forms.Label
    Friend WithEvents lblFGColor As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblFontStyle1 As System.Windows.Forms.Label
    Friend WithEvents lblFG1 As System.Windows.Forms.Label
    Friend WithEvents lblBG1 As System.Windows.Forms.Label
    Friend WithEvents lblFontSize1 As System.Windows.Forms.Label
    Friend WithEvents lblFontName1 As System.Windows.Forms.Label
    Friend WithEvents cmdFont1 As System.Windows.Forms.Button
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents gridForms1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents gridSample1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents cmdBG1 As System.Windows.Forms.Button
    Friend WithEvents cmdFG1 As System.Windows.Forms.Button
    Friend WithEvents lblBGColor1 As System.Windows.Forms.Label
    Friend WithEvents lblFGColor1 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents chkMemoOnJournal As System.Windows.Forms.CheckBox
    Friend WithEvents chkMemoOnInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents txtELDateLimitFro As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents txtELDateLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents chkHNCEI2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents txtTEDateLimitFro As System.Windows.Forms.TextBox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents chkAllowZeroTE As System.Windows.Forms.CheckBox
    Friend WithEvents chkHNCEI As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowNegativeTE As System.Windows.Forms.CheckBox
    Friend WithEvents chkOTRates As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnoreOT As System.Windows.Forms.CheckBox
    Friend WithEvents chkEvaluateTEBillStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplySSToBHrs As System.Windows.Forms.CheckBox
    Friend WithEvents chkbho As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSkipTEEval As System.Windows.Forms.Button
    Friend WithEvents cmdAAEL As System.Windows.Forms.Button
    Friend WithEvents cmdAATE As System.Windows.Forms.Button
    Friend WithEvents txtTEDateLimit As System.Windows.Forms.TextBox
    Friend WithEvents txtSSTimeIncr As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtTETime As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoPost As System.Windows.Forms.CheckBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents ChkSkipTeEval As System.Windows.Forms.CheckBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents chkAutoPostEL As System.Windows.Forms.CheckBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl10 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents cmbDefaultACCOMP As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbDefaultACHOL As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbDefaultACSICK As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbDefaultACVAC As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents lblCustomizable As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtDICostPlus As System.Windows.Forms.TextBox
    Friend WithEvents txtDSRetainer As System.Windows.Forms.TextBox
    Friend WithEvents txtDIFix As System.Windows.Forms.TextBox
    Friend WithEvents txtDIHr As System.Windows.Forms.TextBox
    Friend WithEvents txtDIHNTE As System.Windows.Forms.TextBox
    Friend WithEvents txtDIMrk As System.Windows.Forms.TextBox
    Friend WithEvents txtDIOH As System.Windows.Forms.TextBox
    Friend WithEvents txtDIPr As System.Windows.Forms.TextBox
    Friend WithEvents txtDIRe As System.Windows.Forms.TextBox
    Friend WithEvents txtDIRNTE As System.Windows.Forms.TextBox
    Friend WithEvents txtDIMan As System.Windows.Forms.TextBox
    Friend WithEvents txtDIJoint As System.Windows.Forms.TextBox
    Friend WithEvents txtDSHr As System.Windows.Forms.TextBox
    Friend WithEvents txtDSOH As System.Windows.Forms.TextBox
    Friend WithEvents txtDSHNTE As System.Windows.Forms.TextBox
    Friend WithEvents txtDSRNTE As System.Windows.Forms.TextBox
    Friend WithEvents txtDSPr As System.Windows.Forms.TextBox
    Friend WithEvents txtDSRe As System.Windows.Forms.TextBox
    Friend WithEvents txtDSMrk As System.Windows.Forms.TextBox
    Friend WithEvents txtDSMan As System.Windows.Forms.TextBox
    Friend WithEvents txtDSFix As System.Windows.Forms.TextBox
    Friend WithEvents cmdCostPlus As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents cmdDSRetainer As System.Windows.Forms.Button
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdDIHr As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmdDIHNTE As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmdDIMrk As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdDIOH As System.Windows.Forms.Button
    Friend WithEvents cmdDIPr As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdDIRe As System.Windows.Forms.Button
    Friend WithEvents cmdDIRNTE As System.Windows.Forms.Button
    Friend WithEvents cmdDIMan As System.Windows.Forms.Button
    Friend WithEvents cmdJoint As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmdDSRNTE As System.Windows.Forms.Button
    Friend WithEvents cmdDSHNTE As System.Windows.Forms.Button
    Friend WithEvents cmdDSMan As System.Windows.Forms.Button
    Friend WithEvents cmdDSFix As System.Windows.Forms.Button
    Friend WithEvents cmdDSPr As System.Windows.Forms.Button
    Friend WithEvents cmdDSOH As System.Windows.Forms.Button
    Friend WithEvents cmdDSRe As System.Windows.Forms.Button
    Friend WithEvents cmdDSMrk As System.Windows.Forms.Button
    Friend WithEvents cmdDSHr As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmdDIFix As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents optMYOBStartup As System.Windows.Forms.RadioButton
    Friend WithEvents cmbMYOBWeeklyOn As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMYOBDayOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents optMYOBExit As System.Windows.Forms.RadioButton
    Friend WithEvents optMYOBDaily As System.Windows.Forms.RadioButton
    Friend WithEvents optMYOBNever As System.Windows.Forms.RadioButton
    Friend WithEvents optMYOBWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optMYOBMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optPTStartup As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPTWeeklyOn As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPTDayOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents optPTExit As System.Windows.Forms.RadioButton
    Friend WithEvents optPTDaily As System.Windows.Forms.RadioButton
    Friend WithEvents optPTNever As System.Windows.Forms.RadioButton
    Friend WithEvents optPTWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optPTMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optSBAStartup As System.Windows.Forms.RadioButton
    Friend WithEvents cmbSBAWeeklyOn As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSBADayOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents optSBAExit As System.Windows.Forms.RadioButton
    Friend WithEvents optSBADaily As System.Windows.Forms.RadioButton
    Friend WithEvents optSBANever As System.Windows.Forms.RadioButton
    Friend WithEvents optSBAWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optSBAMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optQBStartup As System.Windows.Forms.RadioButton
    Friend WithEvents cmbQBWeeklyOn As System.Windows.Forms.ComboBox
    Friend WithEvents cmbQBDayOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents optQBExit As System.Windows.Forms.RadioButton
    Friend WithEvents optQBDaily As System.Windows.Forms.RadioButton
    Friend WithEvents optQBNever As System.Windows.Forms.RadioButton
    Friend WithEvents optQBWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optQBMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents txtStandardHrsPerDay As System.Windows.Forms.TextBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents txtStandardHrsPerWeek As System.Windows.Forms.TextBox
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents cmdFilter As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents cmdDecimal As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    Friend WithEvents txtIR As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtIRDays As System.Windows.Forms.TextBox
    Friend WithEvents optApply2Nonblank As System.Windows.Forms.RadioButton
    Friend WithEvents optApply2Blank As System.Windows.Forms.RadioButton
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtTax2Amt As System.Windows.Forms.TextBox
    Friend WithEvents txtTax1Amt As System.Windows.Forms.TextBox
    Friend WithEvents txtTax3Amt As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents cmbWeekBeginDay As System.Windows.Forms.ComboBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Frame5 As System.Windows.Forms.Panel
    Friend WithEvents cmbWeeklyOn As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDayOn As System.Windows.Forms.NumericUpDown
    Friend WithEvents optExit As System.Windows.Forms.RadioButton
    Friend WithEvents optDaily As System.Windows.Forms.RadioButton
    Friend WithEvents optNever As System.Windows.Forms.RadioButton
    Friend WithEvents optWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents txtOldPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents txtNewPwd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPwd2 As System.Windows.Forms.TextBox
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSufix As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents txtSufix As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents chkRetainerInvoiceNumber As System.Windows.Forms.CheckBox
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtRetainerInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoIncrementVendorBill As System.Windows.Forms.CheckBox
    Friend WithEvents txtLastVendorBillNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLastVendorBillNumber As System.Windows.Forms.Label
    Friend WithEvents txtLogLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents btnLogLocation As System.Windows.Forms.Button
    Friend WithEvents txtAgingPr As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents txtMinInvAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents chkAutoInvoiceNum As System.Windows.Forms.CheckBox
    Friend WithEvents txtLastProjectID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAutoProjectID As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogEvents As System.Windows.Forms.CheckBox
    Friend WithEvents txtLastInvNum As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtAutoRuns As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLocbackupdir As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents cmdbackupdir As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkExcludeMET As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcludeMST As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreprintStatement As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoidInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoApplyRetainer As System.Windows.Forms.CheckBox
    Friend WithEvents chkBillingThrough As System.Windows.Forms.CheckBox
    Friend WithEvents chkContractAmounttax As System.Windows.Forms.CheckBox
    Friend WithEvents ToMemo2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents chkQBDelete As System.Windows.Forms.CheckBox
    Friend WithEvents WUDReverseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoComplete As System.Windows.Forms.CheckBox
    Friend WithEvents ChkHideLocation As System.Windows.Forms.CheckBox
    Friend WithEvents txtMETCeiling As System.Windows.Forms.TextBox
    Friend WithEvents lblMETCT As System.Windows.Forms.Label
    Friend WithEvents lblMSTCT As System.Windows.Forms.Label
    Friend WithEvents txtMSTCeiling As System.Windows.Forms.TextBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents cmbFontList As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents txtAutoFolder As System.Windows.Forms.TextBox
    Friend WithEvents cmbFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents chkMemoFont As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmdApplyTaxes As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtMET As System.Windows.Forms.TextBox
    Friend WithEvents lblMETAT As System.Windows.Forms.Label
    Friend WithEvents lblMSTAT As System.Windows.Forms.Label
    Friend WithEvents txtMST As System.Windows.Forms.TextBox
    Friend WithEvents chkTETax1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents chkTETax2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTETax3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkELTax2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkELTax3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkELTax1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblccSignup As System.Windows.Forms.Label
    Friend WithEvents txtCCAccountPwd As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtCCAccountID As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtCCAccountEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents txtCCWebLink As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents chkShowCCOnInvoices As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCCCurrency As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents txtPayPalAccountEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents txtPayPalWebLink As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents chkShowPayPalOnInvoices As System.Windows.Forms.CheckBox
    Friend WithEvents lblPayPal As System.Windows.Forms.Label
    Friend WithEvents cmbPayPalCurrency As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ToolTipSYS As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents MnuSet As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents tabSettings As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents frmSettings_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents trvSettings As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents lnkHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents cmHelp As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents _frmSettings_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmSettings_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSettings_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSettings_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
