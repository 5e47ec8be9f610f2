Partial Class frmSSDB
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmbDatabaseName As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents chkUseSQLDMO As System.Windows.Forms.CheckBox
    Friend WithEvents lblRefreshServerList As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbServerName As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents chkUseWinAuth As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TB")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOK")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCancel")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kOK")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSSDB))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkUseSQLDMO = New System.Windows.Forms.CheckBox
        Me.lblCaption = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblRefreshServerList = New System.Windows.Forms.Label
        Me.cmbDatabaseName = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkUseWinAuth = New System.Windows.Forms.CheckBox
        Me.tcBack = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmSSDB_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmSSDB_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSSDB_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSSDB_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSSDB_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.cmbServerName = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.UltraTabPageControl1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cmbDatabaseName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcBack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcBack.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSSDB_Fill_Panel.SuspendLayout()
        CType(Me.cmbServerName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkUseSQLDMO)
        Me.UltraTabPageControl1.Controls.Add(Me.lblCaption)
        Me.UltraTabPageControl1.Controls.Add(Me.GroupBox2)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUseWinAuth)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(399, 214)
        '
        'chkUseSQLDMO
        '
        Me.chkUseSQLDMO.BackColor = System.Drawing.Color.Transparent
        Me.chkUseSQLDMO.Location = New System.Drawing.Point(210, 172)
        Me.chkUseSQLDMO.Name = "chkUseSQLDMO"
        Me.chkUseSQLDMO.Size = New System.Drawing.Size(178, 24)
        Me.chkUseSQLDMO.TabIndex = 18
        Me.chkUseSQLDMO.Text = "Connect Using SQL DMO"
        Me.chkUseSQLDMO.UseVisualStyleBackColor = False
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblCaption.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCaption.Location = New System.Drawing.Point(20, 16)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(216, 16)
        Me.lblCaption.TabIndex = 12
        Me.lblCaption.Text = "New BillQuick SQL database"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cmbServerName)
        Me.GroupBox2.Controls.Add(Me.lblRefreshServerList)
        Me.GroupBox2.Controls.Add(Me.cmbDatabaseName)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtUserID)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 136)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'lblRefreshServerList
        '
        Me.lblRefreshServerList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRefreshServerList.Image = My.Resources.RefreshSmall14x14
        Me.lblRefreshServerList.Location = New System.Drawing.Point(350, 16)
        Me.lblRefreshServerList.Name = "lblRefreshServerList"
        Me.lblRefreshServerList.Size = New System.Drawing.Size(22, 16)
        Me.lblRefreshServerList.TabIndex = 23
        '
        'cmbDatabaseName
        '
        Appearance17.BackColor = System.Drawing.Color.White
        Me.cmbDatabaseName.Appearance = Appearance17
        Me.cmbDatabaseName.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbDatabaseName.DisplayLayout.Appearance = Appearance19
        Me.cmbDatabaseName.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbDatabaseName.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance20.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance20.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbDatabaseName.DisplayLayout.GroupByBox.Appearance = Appearance20
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbDatabaseName.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.cmbDatabaseName.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbDatabaseName.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.cmbDatabaseName.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbDatabaseName.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbDatabaseName.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Highlight
        Appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbDatabaseName.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.cmbDatabaseName.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbDatabaseName.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDatabaseName.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Appearance13.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbDatabaseName.DisplayLayout.Override.CellAppearance = Appearance13
        Me.cmbDatabaseName.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbDatabaseName.DisplayLayout.Override.CellPadding = 0
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbDatabaseName.DisplayLayout.Override.GroupByRowAppearance = Appearance16
        Appearance18.TextHAlignAsString = "Left"
        Me.cmbDatabaseName.DisplayLayout.Override.HeaderAppearance = Appearance18
        Me.cmbDatabaseName.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbDatabaseName.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Me.cmbDatabaseName.DisplayLayout.Override.RowAppearance = Appearance15
        Me.cmbDatabaseName.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbDatabaseName.DisplayLayout.Override.TemplateAddRowAppearance = Appearance6
        Me.cmbDatabaseName.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbDatabaseName.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbDatabaseName.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbDatabaseName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbDatabaseName.Location = New System.Drawing.Point(106, 102)
        Me.cmbDatabaseName.Name = "cmbDatabaseName"
        Me.cmbDatabaseName.Size = New System.Drawing.Size(242, 22)
        Me.cmbDatabaseName.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Database Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(106, 73)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(242, 20)
        Me.txtPassword.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(23, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Password:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(106, 44)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(242, 20)
        Me.txtUserID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Server Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(31, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "User ID:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkUseWinAuth
        '
        Me.chkUseWinAuth.BackColor = System.Drawing.Color.Transparent
        Me.chkUseWinAuth.Location = New System.Drawing.Point(29, 172)
        Me.chkUseWinAuth.Name = "chkUseWinAuth"
        Me.chkUseWinAuth.Size = New System.Drawing.Size(168, 24)
        Me.chkUseWinAuth.TabIndex = 17
        Me.chkUseWinAuth.Text = "Use Windows authentication"
        Me.chkUseWinAuth.UseVisualStyleBackColor = False
        '
        'tcBack
        '
        Me.tcBack.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tcBack.Controls.Add(Me.UltraTabPageControl1)
        Me.tcBack.Location = New System.Drawing.Point(0, -23)
        Me.tcBack.Name = "tcBack"
        Me.tcBack.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.lblCaption, Me.GroupBox2, Me.chkUseWinAuth})
        Me.tcBack.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tcBack.Size = New System.Drawing.Size(403, 240)
        Me.tcBack.TabIndex = 18
        UltraTab1.Key = "tpBack"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tpBack"
        Me.tcBack.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.lblCaption)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.GroupBox2)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.chkUseWinAuth)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(399, 214)
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.LockToolbars = True
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        UltraToolbar1.DockedRow = 0
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.CaptionPlacement = Infragistics.Win.TextPlacement.BelowImage
        Me.TB.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance1.Image = My.Resources.Help
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool6.SharedProps.Caption = "&Help"
        Appearance21.Image = My.Resources.Cancel
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance21
        ButtonTool7.SharedProps.Caption = "C&ancel"
        Appearance23.Image = My.Resources.Ok
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance23
        ButtonTool8.SharedProps.Caption = "&OK"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8})
        '
        'frmSSDB_Fill_Panel
        '
        Me.frmSSDB_Fill_Panel.Controls.Add(Me.tcBack)
        Me.frmSSDB_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSSDB_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSSDB_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmSSDB_Fill_Panel.Name = "frmSSDB_Fill_Panel"
        Me.frmSSDB_Fill_Panel.Size = New System.Drawing.Size(401, 196)
        Me.frmSSDB_Fill_Panel.TabIndex = 0
        '
        '_frmSSDB_Toolbars_Dock_Area_Left
        '
        Me._frmSSDB_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSSDB_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Left.Name = "_frmSSDB_Toolbars_Dock_Area_Left"
        Me._frmSSDB_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 196)
        Me._frmSSDB_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmSSDB_Toolbars_Dock_Area_Right
        '
        Me._frmSSDB_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSSDB_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(401, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Right.Name = "_frmSSDB_Toolbars_Dock_Area_Right"
        Me._frmSSDB_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 196)
        Me._frmSSDB_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmSSDB_Toolbars_Dock_Area_Top
        '
        Me._frmSSDB_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSSDB_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Top.Name = "_frmSSDB_Toolbars_Dock_Area_Top"
        Me._frmSSDB_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(401, 0)
        Me._frmSSDB_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmSSDB_Toolbars_Dock_Area_Bottom
        '
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 196)
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.Name = "_frmSSDB_Toolbars_Dock_Area_Bottom"
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(401, 52)
        Me._frmSSDB_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'cmbServerName
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Me.cmbServerName.Appearance = Appearance10
        Me.cmbServerName.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cmbServerName.BackColor = System.Drawing.Color.White
        Me.cmbServerName.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbServerName.Location = New System.Drawing.Point(106, 14)
        Me.cmbServerName.Name = "cmbServerName"
        Me.cmbServerName.Size = New System.Drawing.Size(242, 21)
        Me.cmbServerName.TabIndex = 0
        '
        'frmSSDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 248)
        Me.Controls.Add(Me.frmSSDB_Fill_Panel)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSSDB_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(392, 272)
        Me.Name = "frmSSDB"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BillQuick SQL database"
        Me.TopMost = True
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cmbDatabaseName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tcBack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcBack.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSSDB_Fill_Panel.ResumeLayout(False)
        CType(Me.cmbServerName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcBack As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmSSDB_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSSDB_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
