Partial Class frmReports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
        Dim ReportsPopUpToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ReportsPopUp")
        Dim PopUpToolbarNew As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim PopUpToolbarMenu As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopUpReports")
        Dim NewTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim NewTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SaveTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim SaveTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SaveAsTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save As")
        Dim SaveAsTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DeleteTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim DeleteTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim BrowseTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Browse")
        Dim BrowseTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PrintTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim PrintTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ClearTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Clear")
        Dim ClearTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PreviewTool As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preview")
        Dim PreviewTool_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopUpReports As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopUpReports")
        Dim New_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("New")
        Dim Save_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim SaveAs_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save As")
        Dim Delete_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Browse_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Browse")
        Dim Print_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print")
        Dim Clear_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Clear")
        Dim Preview_ReportPopUp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preview")
        Dim cmbDate2_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim cmbDate1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel2_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel6_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel7_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel8_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel5_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel4_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel3_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim txtDiscrete4_Button As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim txtDiscrete3_Button As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim txtDiscrete2_Button As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim txtDiscrete1_Button As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim dateTo2_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim dateFrom2_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim dateTo1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim dateFrom1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraLabel1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ReportsToolBar As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim KeySearch1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim KeyGO1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGO")
        Dim KeyHelp1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim KeyPrint1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim KeyClear1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClear")
        Dim KeyPreview1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreview")
        Dim KeyClose1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim KeyHelp As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim KeyHelp_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KeyPrint As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim KeyPrint_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KeyClear As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClear")
        Dim KeyClear_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KeyPreview As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreview")
        Dim KeyPreview_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KeyClose As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim KeyClose_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KeySearch As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("kSearch")
        Dim KeyGO As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kGO")
        Dim KeyGO_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim KeyExpand As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kExpand", "")
        Dim KeyExpand_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Grid1 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbQueryName = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdSaveAs = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.gridFileList = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.cmbField6 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbField5 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbField4 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbField3 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbField2 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.opt4o = New System.Windows.Forms.RadioButton
        Me.opt4a = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.opt1o = New System.Windows.Forms.RadioButton
        Me.opt1a = New System.Windows.Forms.RadioButton
        Me.chk1 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk3 = New System.Windows.Forms.CheckBox
        Me.chk4 = New System.Windows.Forms.CheckBox
        Me.chk5 = New System.Windows.Forms.CheckBox
        Me.chk6 = New System.Windows.Forms.CheckBox
        Me.chk2 = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.opt2o = New System.Windows.Forms.RadioButton
        Me.opt2a = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.opt3a = New System.Windows.Forms.RadioButton
        Me.opt3o = New System.Windows.Forms.RadioButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.opt5a = New System.Windows.Forms.RadioButton
        Me.opt5o = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.opt6a = New System.Windows.Forms.RadioButton
        Me.opt6o = New System.Windows.Forms.RadioButton
        Me.cmbFrom6 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbFrom5 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbFrom4 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbFrom3 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbTo4 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbTo6 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbTo5 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbTo3 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbField1 = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.chkAppend = New System.Windows.Forms.CheckBox
        Me.optQSa = New System.Windows.Forms.RadioButton
        Me.optQSo = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.PopReports = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmReports_Fill_Panel = New System.Windows.Forms.Panel
        Me.cmbDate2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.cmbDate1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtDiscrete4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDiscrete3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDiscrete2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDiscrete1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.chkLegacyView = New System.Windows.Forms.CheckBox
        Me.grpArchive = New System.Windows.Forms.GroupBox
        Me.chkUseArchiveFile = New System.Windows.Forms.CheckBox
        Me.dateTo2 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.dateFrom2 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.dateTo1 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.dateFrom1 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.llblHowDoI = New System.Windows.Forms.LinkLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtQuery = New System.Windows.Forms.RichTextBox
        Me.txtQueryFake = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.optDiscrete1 = New System.Windows.Forms.RadioButton
        Me.optRange1 = New System.Windows.Forms.RadioButton
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.optDiscrete4 = New System.Windows.Forms.RadioButton
        Me.optRange4 = New System.Windows.Forms.RadioButton
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.optDiscrete3 = New System.Windows.Forms.RadioButton
        Me.optRange3 = New System.Windows.Forms.RadioButton
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.optDiscrete2 = New System.Windows.Forms.RadioButton
        Me.optRange2 = New System.Windows.Forms.RadioButton
        Me._frmReports_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmReports_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReports_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReports_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.cmnuHowDoI = New System.Windows.Forms.ContextMenu
        Me.mnuHowDoI1 = New System.Windows.Forms.MenuItem
        Me.mnuHowDoI2 = New System.Windows.Forms.MenuItem
        Me.cmnuEdit = New System.Windows.Forms.ContextMenu
        Me.mnuUndo = New System.Windows.Forms.MenuItem
        Me.mnuRedo = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuCut = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuSelectAll = New System.Windows.Forms.MenuItem
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbQueryName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridFileList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbField6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbField5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbField4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbField3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbField2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.cmbFrom6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFrom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFrom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFrom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbField1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmReports_Fill_Panel.SuspendLayout()
        CType(Me.cmbDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscrete4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscrete3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscrete2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscrete1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpArchive.SuspendLayout()
        CType(Me.dateTo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateFrom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateFrom1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid1
        '
        Grid1_Appearance.BackColor = System.Drawing.SystemColors.Window
        Grid1_Appearance.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grid1.DisplayLayout.Appearance = Grid1_Appearance
        Me.Grid1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grid1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        appearance12.BackColor = System.Drawing.SystemColors.ActiveBorder
        appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.Grid1.DisplayLayout.GroupByBox.Appearance = appearance12
        appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grid1.DisplayLayout.GroupByBox.BandLabelAppearance = appearance13
        Me.Grid1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grid1.DisplayLayout.GroupByBox.Hidden = True
        appearance14.BackColor = System.Drawing.SystemColors.ControlLightLight
        appearance14.BackColor2 = System.Drawing.SystemColors.Control
        appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grid1.DisplayLayout.GroupByBox.PromptAppearance = appearance14
        Me.Grid1.DisplayLayout.MaxColScrollRegions = 1
        Me.Grid1.DisplayLayout.MaxRowScrollRegions = 1
        appearance15.BackColor = System.Drawing.SystemColors.Window
        appearance15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grid1.DisplayLayout.Override.ActiveCellAppearance = appearance15
        appearance11.BackColor = System.Drawing.SystemColors.Highlight
        appearance11.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grid1.DisplayLayout.Override.ActiveRowAppearance = appearance11
        Me.Grid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grid1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        appearance16.BackColor = System.Drawing.SystemColors.Window
        Me.Grid1.DisplayLayout.Override.CardAreaAppearance = appearance16
        appearance9.BorderColor = System.Drawing.Color.Silver
        appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grid1.DisplayLayout.Override.CellAppearance = appearance9
        Me.Grid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grid1.DisplayLayout.Override.CellPadding = 0
        appearance8.BackColor = System.Drawing.SystemColors.Control
        appearance8.BackColor2 = System.Drawing.SystemColors.ControlDark
        appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        appearance8.BorderColor = System.Drawing.SystemColors.Window
        Me.Grid1.DisplayLayout.Override.GroupByRowAppearance = appearance8
        appearance6.TextHAlignAsString = "Left"
        Me.Grid1.DisplayLayout.Override.HeaderAppearance = appearance6
        Me.Grid1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grid1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        appearance7.BackColor = System.Drawing.SystemColors.Window
        appearance7.BorderColor = System.Drawing.Color.Silver
        Me.Grid1.DisplayLayout.Override.RowAppearance = appearance7
        Me.Grid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grid1.DisplayLayout.Override.TemplateAddRowAppearance = appearance5
        Me.Grid1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grid1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grid1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grid1.Location = New System.Drawing.Point(448, 580)
        Me.Grid1.Margin = New System.Windows.Forms.Padding(4)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(543, 255)
        Me.Grid1.TabIndex = 515
        Me.Grid1.Text = "UltraGrid1"
        Me.Grid1.Visible = False
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Query", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("QueryID", "QueryID"), New System.Data.Common.DataColumnMapping("QueryName", "QueryName"), New System.Data.Common.DataColumnMapping("QueryString", "QueryString"), New System.Data.Common.DataColumnMapping("QueryAppend", "QueryAppend"), New System.Data.Common.DataColumnMapping("Q1On", "Q1On"), New System.Data.Common.DataColumnMapping("Q1And", "Q1And"), New System.Data.Common.DataColumnMapping("Q1Field", "Q1Field"), New System.Data.Common.DataColumnMapping("Q1From", "Q1From"), New System.Data.Common.DataColumnMapping("Q1To", "Q1To"), New System.Data.Common.DataColumnMapping("Q2On", "Q2On"), New System.Data.Common.DataColumnMapping("Q2And", "Q2And"), New System.Data.Common.DataColumnMapping("Q2Field", "Q2Field"), New System.Data.Common.DataColumnMapping("Q2From", "Q2From"), New System.Data.Common.DataColumnMapping("Q2To", "Q2To"), New System.Data.Common.DataColumnMapping("Q3On", "Q3On"), New System.Data.Common.DataColumnMapping("Q4On", "Q4On"), New System.Data.Common.DataColumnMapping("Q5On", "Q5On"), New System.Data.Common.DataColumnMapping("Q6On", "Q6On"), New System.Data.Common.DataColumnMapping("Q3And", "Q3And"), New System.Data.Common.DataColumnMapping("Q4And", "Q4And"), New System.Data.Common.DataColumnMapping("Q5And", "Q5And"), New System.Data.Common.DataColumnMapping("Q6And", "Q6And"), New System.Data.Common.DataColumnMapping("Q3Field", "Q3Field"), New System.Data.Common.DataColumnMapping("Q4Field", "Q4Field"), New System.Data.Common.DataColumnMapping("Q5Field", "Q5Field"), New System.Data.Common.DataColumnMapping("Q6Field", "Q6Field"), New System.Data.Common.DataColumnMapping("Q3From", "Q3From"), New System.Data.Common.DataColumnMapping("Q4From", "Q4From"), New System.Data.Common.DataColumnMapping("Q5From", "Q5From"), New System.Data.Common.DataColumnMapping("Q6From", "Q6From"), New System.Data.Common.DataColumnMapping("Q3To", "Q3To"), New System.Data.Common.DataColumnMapping("Q4To", "Q4To"), New System.Data.Common.DataColumnMapping("Q5To", "Q5To"), New System.Data.Common.DataColumnMapping("Q6To", "Q6To"), New System.Data.Common.DataColumnMapping("QueryReport", "QueryReport"), New System.Data.Common.DataColumnMapping("QSAnd", "QSAnd"), New System.Data.Common.DataColumnMapping("QSon", "QSon"), New System.Data.Common.DataColumnMapping("LastUpdated", "LastUpdated"), New System.Data.Common.DataColumnMapping("Q1DateRage", "Q1DateRange"), New System.Data.Common.DataColumnMapping("Q2DateRage", "Q2DateRange")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM Query WHERE (QueryID = ?)"
        Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_QueryID", System.Data.OleDb.OleDbType.[Guid], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QueryID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = resources.GetString("OleDbInsertCommand1.CommandText")
        Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.[Date], 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Q1And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q1And"), New System.Data.OleDb.OleDbParameter("Q1Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1Field"), New System.Data.OleDb.OleDbParameter("Q1From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1From"), New System.Data.OleDb.OleDbParameter("Q1On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q1On"), New System.Data.OleDb.OleDbParameter("Q1To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1To"), New System.Data.OleDb.OleDbParameter("Q2And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q2And"), New System.Data.OleDb.OleDbParameter("Q2Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2Field"), New System.Data.OleDb.OleDbParameter("Q2From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2From"), New System.Data.OleDb.OleDbParameter("Q2On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q2On"), New System.Data.OleDb.OleDbParameter("Q2To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2To"), New System.Data.OleDb.OleDbParameter("Q3And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q3And"), New System.Data.OleDb.OleDbParameter("Q3Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q3Field"), New System.Data.OleDb.OleDbParameter("Q3From", System.Data.OleDb.OleDbType.LongVarWChar, 0, "Q3From"), New System.Data.OleDb.OleDbParameter("Q3On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q3On"), New System.Data.OleDb.OleDbParameter("Q3To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q3To"), New System.Data.OleDb.OleDbParameter("Q4And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q4And"), New System.Data.OleDb.OleDbParameter("Q4Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q4Field"), New System.Data.OleDb.OleDbParameter("Q4From", System.Data.OleDb.OleDbType.LongVarWChar, 0, "Q4From"), New System.Data.OleDb.OleDbParameter("Q4On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q4On"), New System.Data.OleDb.OleDbParameter("Q4To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q4To"), New System.Data.OleDb.OleDbParameter("Q5And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q5And"), New System.Data.OleDb.OleDbParameter("Q5Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q5Field"), New System.Data.OleDb.OleDbParameter("Q5From", System.Data.OleDb.OleDbType.LongVarWChar, 0, "Q5From"), New System.Data.OleDb.OleDbParameter("Q5On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q5On"), New System.Data.OleDb.OleDbParameter("Q5To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q5To"), New System.Data.OleDb.OleDbParameter("Q6And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q6And"), New System.Data.OleDb.OleDbParameter("Q6Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q6Field"), New System.Data.OleDb.OleDbParameter("Q6From", System.Data.OleDb.OleDbType.LongVarWChar, 0, "Q6From"), New System.Data.OleDb.OleDbParameter("Q6On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q6On"), New System.Data.OleDb.OleDbParameter("Q6To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q6To"), New System.Data.OleDb.OleDbParameter("QSAnd", System.Data.OleDb.OleDbType.SmallInt, 2, "QSAnd"), New System.Data.OleDb.OleDbParameter("QSon", System.Data.OleDb.OleDbType.SmallInt, 2, "QSon"), New System.Data.OleDb.OleDbParameter("QueryAppend", System.Data.OleDb.OleDbType.SmallInt, 2, "QueryAppend"), New System.Data.OleDb.OleDbParameter("QueryID", System.Data.OleDb.OleDbType.[Guid], 0, "QueryID"), New System.Data.OleDb.OleDbParameter("QueryName", System.Data.OleDb.OleDbType.VarWChar, 50, "QueryName"), New System.Data.OleDb.OleDbParameter("QueryReport", System.Data.OleDb.OleDbType.VarWChar, 100, "QueryReport"), New System.Data.OleDb.OleDbParameter("QueryString", System.Data.OleDb.OleDbType.VarWChar, 0, "QueryString"), New System.Data.OleDb.OleDbParameter("Q1DateRange", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1DateRange"), New System.Data.OleDb.OleDbParameter("Q2DateRange", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2DateRange")})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = resources.GetString("OleDbSelectCommand1.CommandText")
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = resources.GetString("OleDbUpdateCommand1.CommandText")
        Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("LastUpdated", System.Data.OleDb.OleDbType.[Date], 0, "LastUpdated"), New System.Data.OleDb.OleDbParameter("Q1And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q1And"), New System.Data.OleDb.OleDbParameter("Q1Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1Field"), New System.Data.OleDb.OleDbParameter("Q1From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1From"), New System.Data.OleDb.OleDbParameter("Q1On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q1On"), New System.Data.OleDb.OleDbParameter("Q1To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1To"), New System.Data.OleDb.OleDbParameter("Q2And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q2And"), New System.Data.OleDb.OleDbParameter("Q2Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2Field"), New System.Data.OleDb.OleDbParameter("Q2From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2From"), New System.Data.OleDb.OleDbParameter("Q2On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q2On"), New System.Data.OleDb.OleDbParameter("Q2To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2To"), New System.Data.OleDb.OleDbParameter("Q3And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q3And"), New System.Data.OleDb.OleDbParameter("Q3Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q3Field"), New System.Data.OleDb.OleDbParameter("Q3From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q3From"), New System.Data.OleDb.OleDbParameter("Q3On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q3On"), New System.Data.OleDb.OleDbParameter("Q3To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q3To"), New System.Data.OleDb.OleDbParameter("Q4And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q4And"), New System.Data.OleDb.OleDbParameter("Q4Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q4Field"), New System.Data.OleDb.OleDbParameter("Q4From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q4From"), New System.Data.OleDb.OleDbParameter("Q4On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q4On"), New System.Data.OleDb.OleDbParameter("Q4To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q4To"), New System.Data.OleDb.OleDbParameter("Q5And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q5And"), New System.Data.OleDb.OleDbParameter("Q5Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q5Field"), New System.Data.OleDb.OleDbParameter("Q5From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q5From"), New System.Data.OleDb.OleDbParameter("Q5On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q5On"), New System.Data.OleDb.OleDbParameter("Q5To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q5To"), New System.Data.OleDb.OleDbParameter("Q6And", System.Data.OleDb.OleDbType.SmallInt, 2, "Q6And"), New System.Data.OleDb.OleDbParameter("Q6Field", System.Data.OleDb.OleDbType.VarWChar, 50, "Q6Field"), New System.Data.OleDb.OleDbParameter("Q6From", System.Data.OleDb.OleDbType.VarWChar, 50, "Q6From"), New System.Data.OleDb.OleDbParameter("Q6On", System.Data.OleDb.OleDbType.SmallInt, 2, "Q6On"), New System.Data.OleDb.OleDbParameter("Q6To", System.Data.OleDb.OleDbType.VarWChar, 50, "Q6To"), New System.Data.OleDb.OleDbParameter("QSAnd", System.Data.OleDb.OleDbType.SmallInt, 2, "QSAnd"), New System.Data.OleDb.OleDbParameter("QSon", System.Data.OleDb.OleDbType.SmallInt, 2, "QSon"), New System.Data.OleDb.OleDbParameter("QueryAppend", System.Data.OleDb.OleDbType.SmallInt, 2, "QueryAppend"), New System.Data.OleDb.OleDbParameter("QueryID", System.Data.OleDb.OleDbType.[Guid], 0, "QueryID"), New System.Data.OleDb.OleDbParameter("QueryName", System.Data.OleDb.OleDbType.VarWChar, 50, "QueryName"), New System.Data.OleDb.OleDbParameter("QueryReport", System.Data.OleDb.OleDbType.VarWChar, 100, "QueryReport"), New System.Data.OleDb.OleDbParameter("QueryString", System.Data.OleDb.OleDbType.VarWChar, 0, "QueryString"), New System.Data.OleDb.OleDbParameter("Q1DateRange", System.Data.OleDb.OleDbType.VarWChar, 50, "Q1DateRange"), New System.Data.OleDb.OleDbParameter("Q2DateRange", System.Data.OleDb.OleDbType.VarWChar, 50, "Q2DateRange"), New System.Data.OleDb.OleDbParameter("Original_QueryID", System.Data.OleDb.OleDbType.[Guid], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QueryID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbQueryName)
        Me.GroupBox1.Controls.Add(Me.cmdNew)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Controls.Add(Me.cmdSaveAs)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 480)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(310, 128)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Memorized Reports: "
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Load:"
        '
        'cmbQueryName
        '
        Me.cmbQueryName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbQueryName.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbQueryName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbQueryName.Location = New System.Drawing.Point(59, 22)
        Me.cmbQueryName.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbQueryName.Name = "cmbQueryName"
        Me.cmbQueryName.Size = New System.Drawing.Size(237, 20)
        Me.cmbQueryName.TabIndex = 0
        Me.cmbQueryName.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.Image = My.Resources.Resources.New1
        Me.cmdNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNew.Location = New System.Drawing.Point(155, 60)
        Me.cmdNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 57)
        Me.cmdNew.TabIndex = 2
        Me.cmdNew.Text = "New"
        Me.cmdNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdNew, "New Memorized Report")
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSave.Location = New System.Drawing.Point(81, 60)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 57)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Memorized Report")
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveAs.Enabled = False
        Me.cmdSaveAs.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveAs.Image = My.Resources.Resources.SaveAs
        Me.cmdSaveAs.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSaveAs.Location = New System.Drawing.Point(230, 60)
        Me.cmdSaveAs.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.Size = New System.Drawing.Size(75, 57)
        Me.cmdSaveAs.TabIndex = 4
        Me.cmdSaveAs.Text = "Save As"
        Me.cmdSaveAs.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdSaveAs, "Save Memorized Report as..")
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Image = My.Resources.Resources.Delete
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDelete.Location = New System.Drawing.Point(6, 60)
        Me.cmdDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 57)
        Me.cmdDelete.TabIndex = 5
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdDelete, "Delete Memorized Report")
        '
        'gridFileList
        '
        Me.gridFileList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridFileList.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridFileList.Location = New System.Drawing.Point(5, 11)
        Me.gridFileList.Margin = New System.Windows.Forms.Padding(4)
        Me.gridFileList.Name = "gridFileList"
        Me.gridFileList.Size = New System.Drawing.Size(313, 429)
        Me.gridFileList.TabIndex = 0
        Me.gridFileList.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'cmbField6
        '
        Me.cmbField6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbField6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbField6.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbField6.Location = New System.Drawing.Point(440, 423)
        Me.cmbField6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField6.Name = "cmbField6"
        Me.cmbField6.Size = New System.Drawing.Size(171, 20)
        Me.cmbField6.TabIndex = 23
        Me.cmbField6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbField5
        '
        Me.cmbField5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbField5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbField5.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbField5.Location = New System.Drawing.Point(440, 373)
        Me.cmbField5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField5.Name = "cmbField5"
        Me.cmbField5.Size = New System.Drawing.Size(171, 20)
        Me.cmbField5.TabIndex = 19
        Me.cmbField5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbField4
        '
        Me.cmbField4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbField4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbField4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbField4.Location = New System.Drawing.Point(440, 322)
        Me.cmbField4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField4.Name = "cmbField4"
        Me.cmbField4.Size = New System.Drawing.Size(171, 20)
        Me.cmbField4.TabIndex = 15
        Me.cmbField4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbField3
        '
        Me.cmbField3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbField3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbField3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbField3.Location = New System.Drawing.Point(440, 273)
        Me.cmbField3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField3.Name = "cmbField3"
        Me.cmbField3.Size = New System.Drawing.Size(171, 20)
        Me.cmbField3.TabIndex = 11
        Me.cmbField3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbField2
        '
        Me.cmbField2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbField2.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbField2.Location = New System.Drawing.Point(440, 139)
        Me.cmbField2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField2.MaxDropDownItems = 12
        Me.cmbField2.Name = "cmbField2"
        Me.cmbField2.Size = New System.Drawing.Size(171, 22)
        Me.cmbField2.TabIndex = 6
        Me.cmbField2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.opt4o)
        Me.Panel4.Controls.Add(Me.opt4a)
        Me.Panel4.Location = New System.Drawing.Point(359, 321)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(75, 25)
        Me.Panel4.TabIndex = 20
        '
        'opt4o
        '
        Me.opt4o.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt4o.Location = New System.Drawing.Point(51, 4)
        Me.opt4o.Margin = New System.Windows.Forms.Padding(4)
        Me.opt4o.Name = "opt4o"
        Me.opt4o.Size = New System.Drawing.Size(20, 17)
        Me.opt4o.TabIndex = 1
        '
        'opt4a
        '
        Me.opt4a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt4a.Checked = True
        Me.opt4a.Location = New System.Drawing.Point(11, 4)
        Me.opt4a.Margin = New System.Windows.Forms.Padding(4)
        Me.opt4a.Name = "opt4a"
        Me.opt4a.Size = New System.Drawing.Size(19, 17)
        Me.opt4a.TabIndex = 0
        Me.opt4a.TabStop = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.opt1o)
        Me.Panel1.Controls.Add(Me.opt1a)
        Me.Panel1.Location = New System.Drawing.Point(359, 89)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(75, 25)
        Me.Panel1.TabIndex = 3
        '
        'opt1o
        '
        Me.opt1o.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt1o.Location = New System.Drawing.Point(49, 4)
        Me.opt1o.Margin = New System.Windows.Forms.Padding(4)
        Me.opt1o.Name = "opt1o"
        Me.opt1o.Size = New System.Drawing.Size(20, 17)
        Me.opt1o.TabIndex = 1
        '
        'opt1a
        '
        Me.opt1a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt1a.Checked = True
        Me.opt1a.Location = New System.Drawing.Point(11, 4)
        Me.opt1a.Margin = New System.Windows.Forms.Padding(4)
        Me.opt1a.Name = "opt1a"
        Me.opt1a.Size = New System.Drawing.Size(19, 17)
        Me.opt1a.TabIndex = 0
        Me.opt1a.TabStop = True
        '
        'chk1
        '
        Me.chk1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk1.BackColor = System.Drawing.Color.Transparent
        Me.chk1.Location = New System.Drawing.Point(338, 92)
        Me.chk1.Margin = New System.Windows.Forms.Padding(4)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(19, 17)
        Me.chk1.TabIndex = 0
        Me.chk1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(382, 39)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(700, 2)
        Me.Label3.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(330, 31)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Date Filters:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(382, 219)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(700, 2)
        Me.Label6.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label5.Location = New System.Drawing.Point(330, 209)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Other Filters:"
        '
        'chk3
        '
        Me.chk3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk3.BackColor = System.Drawing.Color.Transparent
        Me.chk3.Location = New System.Drawing.Point(338, 277)
        Me.chk3.Margin = New System.Windows.Forms.Padding(4)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(19, 17)
        Me.chk3.TabIndex = 10
        Me.chk3.UseVisualStyleBackColor = False
        '
        'chk4
        '
        Me.chk4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk4.BackColor = System.Drawing.Color.Transparent
        Me.chk4.Location = New System.Drawing.Point(338, 326)
        Me.chk4.Margin = New System.Windows.Forms.Padding(4)
        Me.chk4.Name = "chk4"
        Me.chk4.Size = New System.Drawing.Size(19, 17)
        Me.chk4.TabIndex = 14
        Me.chk4.UseVisualStyleBackColor = False
        '
        'chk5
        '
        Me.chk5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk5.BackColor = System.Drawing.Color.Transparent
        Me.chk5.Location = New System.Drawing.Point(338, 377)
        Me.chk5.Margin = New System.Windows.Forms.Padding(4)
        Me.chk5.Name = "chk5"
        Me.chk5.Size = New System.Drawing.Size(19, 17)
        Me.chk5.TabIndex = 18
        Me.chk5.UseVisualStyleBackColor = False
        '
        'chk6
        '
        Me.chk6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk6.BackColor = System.Drawing.Color.Transparent
        Me.chk6.Location = New System.Drawing.Point(338, 427)
        Me.chk6.Margin = New System.Windows.Forms.Padding(4)
        Me.chk6.Name = "chk6"
        Me.chk6.Size = New System.Drawing.Size(19, 17)
        Me.chk6.TabIndex = 22
        Me.chk6.UseVisualStyleBackColor = False
        '
        'chk2
        '
        Me.chk2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk2.BackColor = System.Drawing.Color.Transparent
        Me.chk2.Location = New System.Drawing.Point(338, 142)
        Me.chk2.Margin = New System.Windows.Forms.Padding(4)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(19, 17)
        Me.chk2.TabIndex = 5
        Me.chk2.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.opt2o)
        Me.Panel2.Controls.Add(Me.opt2a)
        Me.Panel2.Location = New System.Drawing.Point(359, 138)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(77, 25)
        Me.Panel2.TabIndex = 8
        '
        'opt2o
        '
        Me.opt2o.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt2o.Location = New System.Drawing.Point(49, 4)
        Me.opt2o.Margin = New System.Windows.Forms.Padding(4)
        Me.opt2o.Name = "opt2o"
        Me.opt2o.Size = New System.Drawing.Size(20, 17)
        Me.opt2o.TabIndex = 1
        '
        'opt2a
        '
        Me.opt2a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt2a.Checked = True
        Me.opt2a.Location = New System.Drawing.Point(11, 4)
        Me.opt2a.Margin = New System.Windows.Forms.Padding(4)
        Me.opt2a.Name = "opt2a"
        Me.opt2a.Size = New System.Drawing.Size(19, 17)
        Me.opt2a.TabIndex = 0
        Me.opt2a.TabStop = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.opt3a)
        Me.Panel3.Controls.Add(Me.opt3o)
        Me.Panel3.Location = New System.Drawing.Point(359, 271)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(75, 25)
        Me.Panel3.TabIndex = 13
        '
        'opt3a
        '
        Me.opt3a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt3a.Checked = True
        Me.opt3a.Location = New System.Drawing.Point(11, 5)
        Me.opt3a.Margin = New System.Windows.Forms.Padding(4)
        Me.opt3a.Name = "opt3a"
        Me.opt3a.Size = New System.Drawing.Size(19, 17)
        Me.opt3a.TabIndex = 0
        Me.opt3a.TabStop = True
        Me.opt3a.Text = "Select Items"
        '
        'opt3o
        '
        Me.opt3o.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt3o.Location = New System.Drawing.Point(49, 5)
        Me.opt3o.Margin = New System.Windows.Forms.Padding(4)
        Me.opt3o.Name = "opt3o"
        Me.opt3o.Size = New System.Drawing.Size(20, 17)
        Me.opt3o.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.opt5a)
        Me.Panel5.Controls.Add(Me.opt5o)
        Me.Panel5.Location = New System.Drawing.Point(359, 371)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(75, 25)
        Me.Panel5.TabIndex = 23
        '
        'opt5a
        '
        Me.opt5a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt5a.Checked = True
        Me.opt5a.Location = New System.Drawing.Point(11, 5)
        Me.opt5a.Margin = New System.Windows.Forms.Padding(4)
        Me.opt5a.Name = "opt5a"
        Me.opt5a.Size = New System.Drawing.Size(19, 17)
        Me.opt5a.TabIndex = 0
        Me.opt5a.TabStop = True
        '
        'opt5o
        '
        Me.opt5o.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt5o.Location = New System.Drawing.Point(51, 5)
        Me.opt5o.Margin = New System.Windows.Forms.Padding(4)
        Me.opt5o.Name = "opt5o"
        Me.opt5o.Size = New System.Drawing.Size(20, 17)
        Me.opt5o.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.opt6a)
        Me.Panel6.Controls.Add(Me.opt6o)
        Me.Panel6.Location = New System.Drawing.Point(359, 422)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(75, 25)
        Me.Panel6.TabIndex = 28
        '
        'opt6a
        '
        Me.opt6a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt6a.Checked = True
        Me.opt6a.Location = New System.Drawing.Point(11, 4)
        Me.opt6a.Margin = New System.Windows.Forms.Padding(4)
        Me.opt6a.Name = "opt6a"
        Me.opt6a.Size = New System.Drawing.Size(19, 17)
        Me.opt6a.TabIndex = 0
        Me.opt6a.TabStop = True
        '
        'opt6o
        '
        Me.opt6o.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opt6o.Location = New System.Drawing.Point(49, 4)
        Me.opt6o.Margin = New System.Windows.Forms.Padding(4)
        Me.opt6o.Name = "opt6o"
        Me.opt6o.Size = New System.Drawing.Size(20, 18)
        Me.opt6o.TabIndex = 1
        '
        'cmbFrom6
        '
        Me.cmbFrom6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFrom6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbFrom6.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbFrom6.Enabled = False
        Me.cmbFrom6.Location = New System.Drawing.Point(651, 423)
        Me.cmbFrom6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFrom6.Name = "cmbFrom6"
        Me.cmbFrom6.Size = New System.Drawing.Size(153, 20)
        Me.cmbFrom6.TabIndex = 24
        Me.cmbFrom6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbFrom5
        '
        Me.cmbFrom5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFrom5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbFrom5.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbFrom5.Enabled = False
        Me.cmbFrom5.Location = New System.Drawing.Point(651, 373)
        Me.cmbFrom5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFrom5.Name = "cmbFrom5"
        Me.cmbFrom5.Size = New System.Drawing.Size(153, 20)
        Me.cmbFrom5.TabIndex = 20
        Me.cmbFrom5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbFrom4
        '
        Me.cmbFrom4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFrom4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbFrom4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbFrom4.Enabled = False
        Me.cmbFrom4.Location = New System.Drawing.Point(651, 322)
        Me.cmbFrom4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFrom4.Name = "cmbFrom4"
        Me.cmbFrom4.Size = New System.Drawing.Size(153, 20)
        Me.cmbFrom4.TabIndex = 16
        Me.cmbFrom4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbFrom3
        '
        Me.cmbFrom3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFrom3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbFrom3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbFrom3.Enabled = False
        Me.cmbFrom3.Location = New System.Drawing.Point(651, 273)
        Me.cmbFrom3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFrom3.Name = "cmbFrom3"
        Me.cmbFrom3.Size = New System.Drawing.Size(153, 20)
        Me.cmbFrom3.TabIndex = 12
        Me.cmbFrom3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbTo4
        '
        Me.cmbTo4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTo4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbTo4.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbTo4.Enabled = False
        Me.cmbTo4.Location = New System.Drawing.Point(817, 322)
        Me.cmbTo4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTo4.Name = "cmbTo4"
        Me.cmbTo4.Size = New System.Drawing.Size(153, 20)
        Me.cmbTo4.TabIndex = 17
        Me.cmbTo4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbTo6
        '
        Me.cmbTo6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTo6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbTo6.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbTo6.Enabled = False
        Me.cmbTo6.Location = New System.Drawing.Point(817, 423)
        Me.cmbTo6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTo6.Name = "cmbTo6"
        Me.cmbTo6.Size = New System.Drawing.Size(153, 20)
        Me.cmbTo6.TabIndex = 25
        Me.cmbTo6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbTo5
        '
        Me.cmbTo5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTo5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbTo5.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbTo5.Enabled = False
        Me.cmbTo5.Location = New System.Drawing.Point(817, 373)
        Me.cmbTo5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTo5.Name = "cmbTo5"
        Me.cmbTo5.Size = New System.Drawing.Size(153, 20)
        Me.cmbTo5.TabIndex = 21
        Me.cmbTo5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbTo3
        '
        Me.cmbTo3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTo3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbTo3.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbTo3.Enabled = False
        Me.cmbTo3.Location = New System.Drawing.Point(817, 273)
        Me.cmbTo3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTo3.Name = "cmbTo3"
        Me.cmbTo3.Size = New System.Drawing.Size(153, 20)
        Me.cmbTo3.TabIndex = 13
        Me.cmbTo3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbField1
        '
        Me.cmbField1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbField1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbField1.Location = New System.Drawing.Point(440, 91)
        Me.cmbField1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbField1.MaxDropDownItems = 12
        Me.cmbField1.Name = "cmbField1"
        Me.cmbField1.Size = New System.Drawing.Size(171, 22)
        Me.cmbField1.TabIndex = 1
        Me.cmbField1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkAppend
        '
        Me.chkAppend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAppend.Checked = True
        Me.chkAppend.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAppend.Location = New System.Drawing.Point(615, 104)
        Me.chkAppend.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.Size = New System.Drawing.Size(188, 22)
        Me.chkAppend.TabIndex = 29
        Me.chkAppend.Text = "Append to (E) Query"
        Me.ToolTip1.SetToolTip(Me.chkAppend, "Add the Query Filter to Existing Filters")
        '
        'optQSa
        '
        Me.optQSa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optQSa.Checked = True
        Me.optQSa.Location = New System.Drawing.Point(14, 103)
        Me.optQSa.Margin = New System.Windows.Forms.Padding(4)
        Me.optQSa.Name = "optQSa"
        Me.optQSa.Size = New System.Drawing.Size(64, 22)
        Me.optQSa.TabIndex = 27
        Me.optQSa.TabStop = True
        Me.optQSa.Text = "AND"
        '
        'optQSo
        '
        Me.optQSo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optQSo.Location = New System.Drawing.Point(86, 104)
        Me.optQSo.Margin = New System.Windows.Forms.Padding(4)
        Me.optQSo.Name = "optQSo"
        Me.optQSo.Size = New System.Drawing.Size(59, 22)
        Me.optQSo.TabIndex = 28
        Me.optQSo.Text = "OR"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.Image = My.Resources.Resources.Browse16x16
        Me.cmdBrowse.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmdBrowse.Location = New System.Drawing.Point(229, 442)
        Me.cmdBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(89, 30)
        Me.cmdBrowse.TabIndex = 1
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.cmdBrowse, "Load Reports from a different Folder..")
        '
        'PopReports
        '
        Me.PopReports.DesignerFlags = 1
        Me.PopReports.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.PopReports.ShowFullMenusDelay = 500
        ReportsPopUpToolbar.DockedColumn = 0
        ReportsPopUpToolbar.DockedRow = 0
        ReportsPopUpToolbar.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopUpToolbarNew, PopUpToolbarMenu})
        ReportsPopUpToolbar.Text = "ReportsPopUp"
        ReportsPopUpToolbar.Visible = False
        Me.PopReports.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {ReportsPopUpToolbar})
        NewTool_Appearance.Image = My.Resources.Resources.New1
        NewTool.SharedProps.AppearancesSmall.Appearance = NewTool_Appearance
        NewTool.SharedProps.Caption = "&New"
        SaveTool_Appearance.Image = My.Resources.Resources.Save
        SaveTool.SharedProps.AppearancesSmall.Appearance = SaveTool_Appearance
        SaveTool.SharedProps.Caption = "&Save"
        SaveTool.SharedProps.Enabled = False
        SaveAsTool_Appearance.Image = My.Resources.Resources.SaveAs
        SaveAsTool.SharedProps.AppearancesSmall.Appearance = SaveAsTool_Appearance
        SaveAsTool.SharedProps.Caption = "Save &As"
        SaveAsTool.SharedProps.Enabled = False
        DeleteTool_Appearance.Image = My.Resources.Resources.Delete
        DeleteTool.SharedProps.AppearancesSmall.Appearance = DeleteTool_Appearance
        DeleteTool.SharedProps.Caption = "&Delete"
        DeleteTool.SharedProps.Enabled = False
        BrowseTool_Appearance.Image = My.Resources.Resources.Browse16x16
        BrowseTool.SharedProps.AppearancesSmall.Appearance = BrowseTool_Appearance
        BrowseTool.SharedProps.Caption = "&Browse"
        PrintTool_Appearance.Image = My.Resources.Resources.PrintReport
        PrintTool.SharedProps.AppearancesSmall.Appearance = PrintTool_Appearance
        PrintTool.SharedProps.Caption = "&Print"
        ClearTool_Appearance.Image = My.Resources.Resources.ClearTimer
        ClearTool.SharedProps.AppearancesSmall.Appearance = ClearTool_Appearance
        ClearTool.SharedProps.Caption = "&Clear"
        PreviewTool_Appearance.Image = My.Resources.Resources.Preview
        PreviewTool.SharedProps.AppearancesSmall.Appearance = PreviewTool_Appearance
        PreviewTool.SharedProps.Caption = "Pre&view"
        PopUpReports.SharedProps.Caption = "PopUpReports"
        PopUpReports.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {New_ReportPopUp, Save_ReportPopUp, SaveAs_ReportPopUp, Delete_ReportPopUp, Browse_ReportPopUp, Print_ReportPopUp, Clear_ReportPopUp, Preview_ReportPopUp})
        Me.PopReports.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {NewTool, SaveTool, SaveAsTool, DeleteTool, BrowseTool, PrintTool, ClearTool, PreviewTool, PopUpReports})
        '
        'frmReports_Fill_Panel
        '
        Me.frmReports_Fill_Panel.AllowDrop = True
        Me.frmReports_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbDate2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbDate1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Grid1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel6)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel7)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel8)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel5)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel4)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.txtDiscrete4)
        Me.frmReports_Fill_Panel.Controls.Add(Me.txtDiscrete3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.txtDiscrete2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.txtDiscrete1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.chkLegacyView)
        Me.frmReports_Fill_Panel.Controls.Add(Me.grpArchive)
        Me.frmReports_Fill_Panel.Controls.Add(Me.dateTo2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.dateFrom2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.dateTo1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.dateFrom1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.llblHowDoI)
        Me.frmReports_Fill_Panel.Controls.Add(Me.UltraLabel1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.GroupBox2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.gridFileList)
        Me.frmReports_Fill_Panel.Controls.Add(Me.GroupBox1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmdBrowse)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Label2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Label3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.chk1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbField1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbField2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.chk2)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel1)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Label5)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Label6)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbField4)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbField3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbTo3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel4)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbTo6)
        Me.frmReports_Fill_Panel.Controls.Add(Me.chk3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbTo4)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbFrom3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbFrom4)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbFrom5)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbFrom6)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel6)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel5)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel3)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbTo5)
        Me.frmReports_Fill_Panel.Controls.Add(Me.chk6)
        Me.frmReports_Fill_Panel.Controls.Add(Me.chk5)
        Me.frmReports_Fill_Panel.Controls.Add(Me.chk4)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbField6)
        Me.frmReports_Fill_Panel.Controls.Add(Me.cmbField5)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel7)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel10)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel9)
        Me.frmReports_Fill_Panel.Controls.Add(Me.Panel8)
        Me.frmReports_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmReports_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmReports_Fill_Panel.Location = New System.Drawing.Point(0, 52)
        Me.frmReports_Fill_Panel.Margin = New System.Windows.Forms.Padding(4)
        Me.frmReports_Fill_Panel.Name = "frmReports_Fill_Panel"
        Me.frmReports_Fill_Panel.Size = New System.Drawing.Size(1149, 617)
        Me.frmReports_Fill_Panel.TabIndex = 0
        '
        'cmbDate2
        '
        Me.cmbDate2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmbDate2_Appearance.BackColor = System.Drawing.Color.White
        Me.cmbDate2.Appearance = cmbDate2_Appearance
        Me.cmbDate2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbDate2.BackColor = System.Drawing.Color.White
        Me.cmbDate2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate2.LimitToList = True
        Me.cmbDate2.Location = New System.Drawing.Point(623, 139)
        Me.cmbDate2.MaxDropDownItems = 11
        Me.cmbDate2.Name = "cmbDate2"
        Me.cmbDate2.Size = New System.Drawing.Size(147, 21)
        Me.cmbDate2.TabIndex = 7
        '
        'cmbDate1
        '
        Me.cmbDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmbDate1_Appearance.BackColor = System.Drawing.Color.White
        Me.cmbDate1.Appearance = cmbDate1_Appearance
        Me.cmbDate1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbDate1.BackColor = System.Drawing.Color.White
        Me.cmbDate1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDate1.LimitToList = True
        Me.cmbDate1.Location = New System.Drawing.Point(623, 91)
        Me.cmbDate1.MaxDropDownItems = 11
        Me.cmbDate1.Name = "cmbDate1"
        Me.cmbDate1.Size = New System.Drawing.Size(147, 21)
        Me.cmbDate1.TabIndex = 2
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel2_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel2_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel2_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel2_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = UltraLabel2_Appearance
        Me.UltraLabel2.Location = New System.Drawing.Point(817, 240)
        Me.UltraLabel2.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(170, 25)
        Me.UltraLabel2.TabIndex = 525
        Me.UltraLabel2.Text = "To"
        Me.UltraLabel2.UseAppStyling = False
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel6_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel6_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel6_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel6_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = UltraLabel6_Appearance
        Me.UltraLabel6.Location = New System.Drawing.Point(651, 240)
        Me.UltraLabel6.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(167, 25)
        Me.UltraLabel6.TabIndex = 526
        Me.UltraLabel6.Text = "From"
        Me.UltraLabel6.UseAppStyling = False
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel7_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel7_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel7_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel7_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = UltraLabel7_Appearance
        Me.UltraLabel7.Location = New System.Drawing.Point(440, 240)
        Me.UltraLabel7.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(211, 25)
        Me.UltraLabel7.TabIndex = 524
        Me.UltraLabel7.Text = "Field"
        Me.UltraLabel7.UseAppStyling = False
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel8_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel8_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel8_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel8_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel8.Appearance = UltraLabel8_Appearance
        Me.UltraLabel8.Location = New System.Drawing.Point(353, 240)
        Me.UltraLabel8.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(87, 25)
        Me.UltraLabel8.TabIndex = 523
        Me.UltraLabel8.Text = "   AND      OR"
        Me.UltraLabel8.UseAppStyling = False
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel5_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel5_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel5_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel5_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = UltraLabel5_Appearance
        Me.UltraLabel5.Location = New System.Drawing.Point(885, 57)
        Me.UltraLabel5.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(102, 25)
        Me.UltraLabel5.TabIndex = 522
        Me.UltraLabel5.Text = "To"
        Me.UltraLabel5.UseAppStyling = False
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel4_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel4_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel4_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel4_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = UltraLabel4_Appearance
        Me.UltraLabel4.Location = New System.Drawing.Point(775, 57)
        Me.UltraLabel4.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(112, 25)
        Me.UltraLabel4.TabIndex = 522
        Me.UltraLabel4.Text = "From"
        Me.UltraLabel4.UseAppStyling = False
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel3_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel3_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel3_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel3_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = UltraLabel3_Appearance
        Me.UltraLabel3.Location = New System.Drawing.Point(440, 57)
        Me.UltraLabel3.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(335, 25)
        Me.UltraLabel3.TabIndex = 521
        Me.UltraLabel3.Text = "Field"
        Me.UltraLabel3.UseAppStyling = False
        '
        'txtDiscrete4
        '
        Me.txtDiscrete4.AcceptsReturn = True
        Me.txtDiscrete4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtDiscrete4_Button.Control = Me.Grid1
        Me.txtDiscrete4.ButtonsRight.Add(txtDiscrete4_Button)
        Me.txtDiscrete4.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDiscrete4.Enabled = False
        Me.txtDiscrete4.Location = New System.Drawing.Point(1004, 423)
        Me.txtDiscrete4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDiscrete4.Name = "txtDiscrete4"
        Me.txtDiscrete4.ReadOnly = True
        Me.txtDiscrete4.Size = New System.Drawing.Size(134, 21)
        Me.txtDiscrete4.TabIndex = 520
        Me.txtDiscrete4.Text = "Select Items"
        '
        'txtDiscrete3
        '
        Me.txtDiscrete3.AcceptsReturn = True
        Me.txtDiscrete3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtDiscrete3_Button.Control = Me.Grid1
        Me.txtDiscrete3.ButtonsRight.Add(txtDiscrete3_Button)
        Me.txtDiscrete3.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDiscrete3.Enabled = False
        Me.txtDiscrete3.Location = New System.Drawing.Point(1004, 370)
        Me.txtDiscrete3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDiscrete3.Name = "txtDiscrete3"
        Me.txtDiscrete3.ReadOnly = True
        Me.txtDiscrete3.Size = New System.Drawing.Size(134, 21)
        Me.txtDiscrete3.TabIndex = 519
        Me.txtDiscrete3.Text = "Select Items"
        '
        'txtDiscrete2
        '
        Me.txtDiscrete2.AcceptsReturn = True
        Me.txtDiscrete2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtDiscrete2_Button.Control = Me.Grid1
        Me.txtDiscrete2.ButtonsRight.Add(txtDiscrete2_Button)
        Me.txtDiscrete2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDiscrete2.Enabled = False
        Me.txtDiscrete2.Location = New System.Drawing.Point(1004, 322)
        Me.txtDiscrete2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDiscrete2.Name = "txtDiscrete2"
        Me.txtDiscrete2.ReadOnly = True
        Me.txtDiscrete2.Size = New System.Drawing.Size(134, 21)
        Me.txtDiscrete2.TabIndex = 518
        Me.txtDiscrete2.Text = "Select Items"
        '
        'txtDiscrete1
        '
        Me.txtDiscrete1.AcceptsReturn = True
        Me.txtDiscrete1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        txtDiscrete1_Button.Control = Me.Grid1
        Me.txtDiscrete1.ButtonsRight.Add(txtDiscrete1_Button)
        Me.txtDiscrete1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDiscrete1.Enabled = False
        Me.txtDiscrete1.Location = New System.Drawing.Point(1004, 272)
        Me.txtDiscrete1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDiscrete1.Name = "txtDiscrete1"
        Me.txtDiscrete1.ReadOnly = True
        Me.txtDiscrete1.Size = New System.Drawing.Size(134, 21)
        Me.txtDiscrete1.TabIndex = 517
        Me.txtDiscrete1.Text = "Select Items"
        '
        'chkLegacyView
        '
        Me.chkLegacyView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkLegacyView.BackColor = System.Drawing.Color.Transparent
        Me.chkLegacyView.Location = New System.Drawing.Point(8, 447)
        Me.chkLegacyView.Margin = New System.Windows.Forms.Padding(4)
        Me.chkLegacyView.Name = "chkLegacyView"
        Me.chkLegacyView.Size = New System.Drawing.Size(118, 22)
        Me.chkLegacyView.TabIndex = 61
        Me.chkLegacyView.Text = "Legacy View"
        Me.chkLegacyView.UseVisualStyleBackColor = False
        '
        'grpArchive
        '
        Me.grpArchive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpArchive.Controls.Add(Me.chkUseArchiveFile)
        Me.grpArchive.ForeColor = System.Drawing.Color.RoyalBlue
        Me.grpArchive.Location = New System.Drawing.Point(995, 86)
        Me.grpArchive.Margin = New System.Windows.Forms.Padding(4)
        Me.grpArchive.Name = "grpArchive"
        Me.grpArchive.Padding = New System.Windows.Forms.Padding(4)
        Me.grpArchive.Size = New System.Drawing.Size(141, 81)
        Me.grpArchive.TabIndex = 60
        Me.grpArchive.TabStop = False
        Me.grpArchive.Text = "Database Option:"
        '
        'chkUseArchiveFile
        '
        Me.chkUseArchiveFile.BackColor = System.Drawing.Color.Transparent
        Me.chkUseArchiveFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseArchiveFile.ForeColor = System.Drawing.Color.Black
        Me.chkUseArchiveFile.Location = New System.Drawing.Point(12, 19)
        Me.chkUseArchiveFile.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUseArchiveFile.Name = "chkUseArchiveFile"
        Me.chkUseArchiveFile.Size = New System.Drawing.Size(123, 47)
        Me.chkUseArchiveFile.TabIndex = 59
        Me.chkUseArchiveFile.Text = "Use Archive"
        Me.chkUseArchiveFile.UseVisualStyleBackColor = False
        '
        'dateTo2
        '
        Me.dateTo2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dateTo2_Appearance.BackColor = System.Drawing.Color.White
        dateTo2_Appearance.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.dateTo2.Appearance = dateTo2_Appearance
        Me.dateTo2.BackColor = System.Drawing.Color.White
        Me.dateTo2.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.dateTo2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.dateTo2.Location = New System.Drawing.Point(885, 139)
        Me.dateTo2.Margin = New System.Windows.Forms.Padding(4)
        Me.dateTo2.Name = "dateTo2"
        Me.dateTo2.Size = New System.Drawing.Size(102, 21)
        Me.dateTo2.TabIndex = 9
        Me.dateTo2.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'dateFrom2
        '
        Me.dateFrom2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dateFrom2_Appearance.BackColor = System.Drawing.Color.White
        dateFrom2_Appearance.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.dateFrom2.Appearance = dateFrom2_Appearance
        Me.dateFrom2.BackColor = System.Drawing.Color.White
        Me.dateFrom2.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.dateFrom2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.dateFrom2.Location = New System.Drawing.Point(775, 139)
        Me.dateFrom2.Margin = New System.Windows.Forms.Padding(4)
        Me.dateFrom2.Name = "dateFrom2"
        Me.dateFrom2.Size = New System.Drawing.Size(102, 21)
        Me.dateFrom2.TabIndex = 8
        Me.dateFrom2.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'dateTo1
        '
        Me.dateTo1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dateTo1_Appearance.BackColor = System.Drawing.Color.White
        dateTo1_Appearance.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.dateTo1.Appearance = dateTo1_Appearance
        Me.dateTo1.BackColor = System.Drawing.Color.White
        Me.dateTo1.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.dateTo1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.dateTo1.Location = New System.Drawing.Point(885, 91)
        Me.dateTo1.Margin = New System.Windows.Forms.Padding(4)
        Me.dateTo1.Name = "dateTo1"
        Me.dateTo1.Size = New System.Drawing.Size(102, 21)
        Me.dateTo1.TabIndex = 4
        Me.dateTo1.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'dateFrom1
        '
        Me.dateFrom1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dateFrom1_Appearance.BackColor = System.Drawing.Color.White
        dateFrom1_Appearance.BackColorDisabled = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.dateFrom1.Appearance = dateFrom1_Appearance
        Me.dateFrom1.BackColor = System.Drawing.Color.White
        Me.dateFrom1.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.dateFrom1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.dateFrom1.Location = New System.Drawing.Point(775, 91)
        Me.dateFrom1.Margin = New System.Windows.Forms.Padding(4)
        Me.dateFrom1.Name = "dateFrom1"
        Me.dateFrom1.Size = New System.Drawing.Size(102, 21)
        Me.dateFrom1.TabIndex = 3
        Me.dateFrom1.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'llblHowDoI
        '
        Me.llblHowDoI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llblHowDoI.Image = My.Resources.Resources.HowDoI17x17
        Me.llblHowDoI.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.llblHowDoI.Location = New System.Drawing.Point(1038, 9)
        Me.llblHowDoI.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.llblHowDoI.Name = "llblHowDoI"
        Me.llblHowDoI.Size = New System.Drawing.Size(99, 20)
        Me.llblHowDoI.TabIndex = 51
        Me.llblHowDoI.TabStop = True
        Me.llblHowDoI.Text = "How Do I?"
        Me.llblHowDoI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UltraLabel1_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        UltraLabel1_Appearance.BackColor2 = System.Drawing.Color.White
        UltraLabel1_Appearance.BackHatchStyle = Infragistics.Win.BackHatchStyle.NarrowHorizontal
        UltraLabel1_Appearance.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = UltraLabel1_Appearance
        Me.UltraLabel1.Location = New System.Drawing.Point(353, 57)
        Me.UltraLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(87, 25)
        Me.UltraLabel1.TabIndex = 49
        Me.UltraLabel1.Text = "   AND      OR"
        Me.UltraLabel1.UseAppStyling = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtQuery)
        Me.GroupBox2.Controls.Add(Me.optQSa)
        Me.GroupBox2.Controls.Add(Me.chkAppend)
        Me.GroupBox2.Controls.Add(Me.optQSo)
        Me.GroupBox2.Controls.Add(Me.txtQueryFake)
        Me.GroupBox2.Location = New System.Drawing.Point(331, 479)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(810, 129)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Custom Query String: "
        '
        'txtQuery
        '
        Me.txtQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQuery.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuery.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQuery.Location = New System.Drawing.Point(15, 27)
        Me.txtQuery.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.Size = New System.Drawing.Size(782, 72)
        Me.txtQuery.TabIndex = 30
        Me.txtQuery.Text = ""
        '
        'txtQueryFake
        '
        Me.txtQueryFake.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQueryFake.Location = New System.Drawing.Point(12, 23)
        Me.txtQueryFake.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQueryFake.Multiline = True
        Me.txtQueryFake.Name = "txtQueryFake"
        Me.txtQueryFake.Size = New System.Drawing.Size(790, 80)
        Me.txtQueryFake.TabIndex = 31
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.optDiscrete1)
        Me.Panel7.Controls.Add(Me.optRange1)
        Me.Panel7.Location = New System.Drawing.Point(622, 272)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(378, 27)
        Me.Panel7.TabIndex = 55
        '
        'optDiscrete1
        '
        Me.optDiscrete1.AutoSize = True
        Me.optDiscrete1.Location = New System.Drawing.Point(358, 4)
        Me.optDiscrete1.Margin = New System.Windows.Forms.Padding(4)
        Me.optDiscrete1.Name = "optDiscrete1"
        Me.optDiscrete1.Size = New System.Drawing.Size(14, 13)
        Me.optDiscrete1.TabIndex = 1
        Me.optDiscrete1.UseVisualStyleBackColor = True
        '
        'optRange1
        '
        Me.optRange1.AutoSize = True
        Me.optRange1.Checked = True
        Me.optRange1.Location = New System.Drawing.Point(8, 4)
        Me.optRange1.Margin = New System.Windows.Forms.Padding(4)
        Me.optRange1.Name = "optRange1"
        Me.optRange1.Size = New System.Drawing.Size(14, 13)
        Me.optRange1.TabIndex = 0
        Me.optRange1.TabStop = True
        Me.optRange1.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.Controls.Add(Me.optDiscrete4)
        Me.Panel10.Controls.Add(Me.optRange4)
        Me.Panel10.Location = New System.Drawing.Point(622, 422)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(378, 27)
        Me.Panel10.TabIndex = 58
        '
        'optDiscrete4
        '
        Me.optDiscrete4.AutoSize = True
        Me.optDiscrete4.Location = New System.Drawing.Point(358, 4)
        Me.optDiscrete4.Margin = New System.Windows.Forms.Padding(4)
        Me.optDiscrete4.Name = "optDiscrete4"
        Me.optDiscrete4.Size = New System.Drawing.Size(14, 13)
        Me.optDiscrete4.TabIndex = 1
        Me.optDiscrete4.UseVisualStyleBackColor = True
        '
        'optRange4
        '
        Me.optRange4.AutoSize = True
        Me.optRange4.Checked = True
        Me.optRange4.Location = New System.Drawing.Point(8, 4)
        Me.optRange4.Margin = New System.Windows.Forms.Padding(4)
        Me.optRange4.Name = "optRange4"
        Me.optRange4.Size = New System.Drawing.Size(14, 13)
        Me.optRange4.TabIndex = 0
        Me.optRange4.TabStop = True
        Me.optRange4.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.optDiscrete3)
        Me.Panel9.Controls.Add(Me.optRange3)
        Me.Panel9.Location = New System.Drawing.Point(622, 372)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(378, 27)
        Me.Panel9.TabIndex = 57
        '
        'optDiscrete3
        '
        Me.optDiscrete3.AutoSize = True
        Me.optDiscrete3.Location = New System.Drawing.Point(358, 4)
        Me.optDiscrete3.Margin = New System.Windows.Forms.Padding(4)
        Me.optDiscrete3.Name = "optDiscrete3"
        Me.optDiscrete3.Size = New System.Drawing.Size(14, 13)
        Me.optDiscrete3.TabIndex = 1
        Me.optDiscrete3.UseVisualStyleBackColor = True
        '
        'optRange3
        '
        Me.optRange3.AutoSize = True
        Me.optRange3.Checked = True
        Me.optRange3.Location = New System.Drawing.Point(8, 4)
        Me.optRange3.Margin = New System.Windows.Forms.Padding(4)
        Me.optRange3.Name = "optRange3"
        Me.optRange3.Size = New System.Drawing.Size(14, 13)
        Me.optRange3.TabIndex = 0
        Me.optRange3.TabStop = True
        Me.optRange3.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.optDiscrete2)
        Me.Panel8.Controls.Add(Me.optRange2)
        Me.Panel8.Location = New System.Drawing.Point(622, 321)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(378, 27)
        Me.Panel8.TabIndex = 56
        '
        'optDiscrete2
        '
        Me.optDiscrete2.AutoSize = True
        Me.optDiscrete2.Location = New System.Drawing.Point(358, 4)
        Me.optDiscrete2.Margin = New System.Windows.Forms.Padding(4)
        Me.optDiscrete2.Name = "optDiscrete2"
        Me.optDiscrete2.Size = New System.Drawing.Size(14, 13)
        Me.optDiscrete2.TabIndex = 1
        Me.optDiscrete2.UseVisualStyleBackColor = True
        '
        'optRange2
        '
        Me.optRange2.AutoSize = True
        Me.optRange2.Checked = True
        Me.optRange2.Location = New System.Drawing.Point(8, 4)
        Me.optRange2.Margin = New System.Windows.Forms.Padding(4)
        Me.optRange2.Name = "optRange2"
        Me.optRange2.Size = New System.Drawing.Size(14, 13)
        Me.optRange2.TabIndex = 0
        Me.optRange2.TabStop = True
        Me.optRange2.UseVisualStyleBackColor = True
        '
        '_frmReports_Toolbars_Dock_Area_Left
        '
        Me._frmReports_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReports_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReports_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmReports_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReports_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 52)
        Me._frmReports_Toolbars_Dock_Area_Left.Margin = New System.Windows.Forms.Padding(4)
        Me._frmReports_Toolbars_Dock_Area_Left.Name = "_frmReports_Toolbars_Dock_Area_Left"
        Me._frmReports_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 617)
        Me._frmReports_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        'TB
        '
        Me.TB.DesignerFlags = 0
        Me.TB.DockWithinContainer = Me
        Me.TB.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        ReportsToolBar.DockedColumn = 0
        ReportsToolBar.DockedRow = 0
        ReportsToolBar.FloatingSize = New System.Drawing.Size(948, 32)
        KeySearch1.InstanceProps.Width = 181
        KeyHelp1.InstanceProps.IsFirstInGroup = True
        KeyClear1.InstanceProps.IsFirstInGroup = True
        ReportsToolBar.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KeySearch1, KeyGO1, KeyHelp1, KeyPrint1, KeyClear1, KeyPreview1, KeyClose1})
        ReportsToolBar.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        ReportsToolBar.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        ReportsToolBar.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        ReportsToolBar.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        ReportsToolBar.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        ReportsToolBar.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        ReportsToolBar.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {ReportsToolBar})
        Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        KeyHelp_Appearance.Image = My.Resources.Resources.Help
        KeyHelp.SharedProps.AppearancesSmall.Appearance = KeyHelp_Appearance
        KeyHelp.SharedProps.Caption = "&Help"
        KeyHelp.SharedProps.Category = "Buttons"
        KeyHelp.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        KeyPrint_Appearance.Image = My.Resources.Resources.PrintReport
        KeyPrint.SharedProps.AppearancesSmall.Appearance = KeyPrint_Appearance
        KeyPrint.SharedProps.Caption = "&Print"
        KeyPrint.SharedProps.Category = "Buttons"
        KeyClear_Appearance.Image = My.Resources.Resources.ClearTimer
        KeyClear.SharedProps.AppearancesSmall.Appearance = KeyClear_Appearance
        KeyClear.SharedProps.Caption = "C&lear"
        KeyClear.SharedProps.Category = "Buttons"
        KeyPreview_Appearance.Image = My.Resources.Resources.Preview
        KeyPreview.SharedProps.AppearancesSmall.Appearance = KeyPreview_Appearance
        KeyPreview.SharedProps.Caption = "Pre&view"
        KeyPreview.SharedProps.Category = "Buttons"
        KeyClose_Appearance.Image = My.Resources.Resources.Close
        KeyClose.SharedProps.AppearancesSmall.Appearance = KeyClose_Appearance
        KeyClose.SharedProps.Caption = "&Close"
        KeyClose.SharedProps.Category = "Buttons"
        KeySearch.SharedProps.Category = "Search"
        KeySearch.Text = "Search"
        KeyGO_Appearance.Image = My.Resources.Resources.Find16x16
        KeyGO.SharedProps.AppearancesSmall.Appearance = KeyGO_Appearance
        KeyGO.SharedProps.ToolTipText = "Find"
        KeyExpand_Appearance.Image = My.Resources.Resources.ExpandTree
        KeyExpand.SharedProps.AppearancesSmall.Appearance = KeyExpand_Appearance
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {KeyHelp, KeyPrint, KeyClear, KeyPreview, KeyClose, KeySearch, KeyGO, KeyExpand})
        '
        '_frmReports_Toolbars_Dock_Area_Right
        '
        Me._frmReports_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReports_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReports_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmReports_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReports_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(1149, 52)
        Me._frmReports_Toolbars_Dock_Area_Right.Margin = New System.Windows.Forms.Padding(4)
        Me._frmReports_Toolbars_Dock_Area_Right.Name = "_frmReports_Toolbars_Dock_Area_Right"
        Me._frmReports_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 617)
        Me._frmReports_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmReports_Toolbars_Dock_Area_Top
        '
        Me._frmReports_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReports_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReports_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmReports_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReports_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmReports_Toolbars_Dock_Area_Top.Margin = New System.Windows.Forms.Padding(4)
        Me._frmReports_Toolbars_Dock_Area_Top.Name = "_frmReports_Toolbars_Dock_Area_Top"
        Me._frmReports_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(1149, 52)
        Me._frmReports_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmReports_Toolbars_Dock_Area_Bottom
        '
        Me._frmReports_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReports_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReports_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmReports_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReports_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 669)
        Me._frmReports_Toolbars_Dock_Area_Bottom.Margin = New System.Windows.Forms.Padding(4)
        Me._frmReports_Toolbars_Dock_Area_Bottom.Name = "_frmReports_Toolbars_Dock_Area_Bottom"
        Me._frmReports_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(1149, 0)
        Me._frmReports_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'cmnuHowDoI
        '
        Me.cmnuHowDoI.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHowDoI1, Me.mnuHowDoI2})
        '
        'mnuHowDoI1
        '
        Me.mnuHowDoI1.Index = 0
        Me.mnuHowDoI1.Text = "Use Calendars"
        '
        'mnuHowDoI2
        '
        Me.mnuHowDoI2.Index = 1
        Me.mnuHowDoI2.Text = "Apply Report Filters"
        '
        'cmnuEdit
        '
        Me.cmnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.mnuRedo, Me.MenuItem4, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.MenuItem1, Me.mnuSelectAll})
        '
        'mnuUndo
        '
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Text = "&Undo"
        '
        'mnuRedo
        '
        Me.mnuRedo.Index = 1
        Me.mnuRedo.Text = "&Redo"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'mnuCut
        '
        Me.mnuCut.Index = 3
        Me.mnuCut.Text = "Cu&t"
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 4
        Me.mnuCopy.Text = "&Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Index = 5
        Me.mnuPaste.Text = "&Paste"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 6
        Me.MenuItem1.Text = "-"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Index = 7
        Me.mnuSelectAll.Text = "Select &All"
        '
        'frmReports
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1149, 669)
        Me.PopReports.SetContextMenuUltra(Me, "PopUpReports")
        Me.Controls.Add(Me.frmReports_Fill_Panel)
        Me.Controls.Add(Me._frmReports_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmReports_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmReports_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmReports_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(1157, 702)
        Me.Name = "frmReports"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Reports"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cmbQueryName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridFileList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbField6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbField5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbField4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbField3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbField2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.cmbFrom6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFrom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFrom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFrom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbField1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmReports_Fill_Panel.ResumeLayout(False)
        Me.frmReports_Fill_Panel.PerformLayout()
        CType(Me.cmbDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscrete4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscrete3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscrete2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscrete1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpArchive.ResumeLayout(False)
        CType(Me.dateTo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateFrom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateTo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateFrom1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
