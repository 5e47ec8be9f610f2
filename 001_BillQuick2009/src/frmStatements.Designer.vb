<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatements
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DropDownEditorButton1 As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim DropDownEditorButton2 As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim DropDownEditorButton3 As Infragistics.Win.UltraWinEditors.DropDownEditorButton = New Infragistics.Win.UltraWinEditors.DropDownEditorButton
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreview")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPreview")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Grid1 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.frmStatements_Fill_Panel = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAging = New System.Windows.Forms.TextBox
        Me.txtBalance = New System.Windows.Forms.TextBox
        Me.ChkInActiveProjects = New System.Windows.Forms.CheckBox
        Me.ChkActiveProjects = New System.Windows.Forms.CheckBox
        Me.ChkInActiveClients = New System.Windows.Forms.CheckBox
        Me.ChkActiveClients = New System.Windows.Forms.CheckBox
        Me.chkAging = New System.Windows.Forms.CheckBox
        Me.chkBalanceCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optCustomStat = New System.Windows.Forms.RadioButton
        Me.optProjectStat = New System.Windows.Forms.RadioButton
        Me.optClientStat = New System.Windows.Forms.RadioButton
        Me.cmbTemplates = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDiscrete3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDiscrete2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDiscrete1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.optManagerALL = New System.Windows.Forms.RadioButton
        Me.optManagerFilter = New System.Windows.Forms.RadioButton
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.optClientALL = New System.Windows.Forms.RadioButton
        Me.optClientFilter = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optProjectALL = New System.Windows.Forms.RadioButton
        Me.optProjectFilter = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optAllDates = New System.Windows.Forms.RadioButton
        Me.cmbStatDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.optStatDate = New System.Windows.Forms.RadioButton
        Me.dateTo1 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.dateFrom1 = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.cmbDateShortCuts = New System.Windows.Forms.ComboBox
        Me.lblFROM = New System.Windows.Forms.Label
        Me.OptStatRangeDate = New System.Windows.Forms.RadioButton
        Me.lblTO = New System.Windows.Forms.Label
        Me._frmStatements_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmStatements_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmStatements_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmStatements_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmStatements_Fill_Panel.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.cmbTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtDiscrete3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscrete2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscrete1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbStatDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateTo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateFrom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid1
        '
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.Grid1.DisplayLayout.Appearance = Appearance16
        Me.Grid1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grid1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.Grid1.DisplayLayout.GroupByBox.Appearance = Appearance17
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grid1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.Grid1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.Grid1.DisplayLayout.GroupByBox.Hidden = True
        Appearance43.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance43.BackColor2 = System.Drawing.SystemColors.Control
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Grid1.DisplayLayout.GroupByBox.PromptAppearance = Appearance43
        Me.Grid1.DisplayLayout.MaxColScrollRegions = 1
        Me.Grid1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Appearance42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Grid1.DisplayLayout.Override.ActiveCellAppearance = Appearance42
        Appearance47.BackColor = System.Drawing.SystemColors.Highlight
        Appearance47.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grid1.DisplayLayout.Override.ActiveRowAppearance = Appearance47
        Me.Grid1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.Grid1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.Grid1.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Appearance1.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.Grid1.DisplayLayout.Override.CellAppearance = Appearance1
        Me.Grid1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.Grid1.DisplayLayout.Override.CellPadding = 0
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.Grid1.DisplayLayout.Override.GroupByRowAppearance = Appearance12
        Appearance22.TextHAlignAsString = "Left"
        Me.Grid1.DisplayLayout.Override.HeaderAppearance = Appearance22
        Me.Grid1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.Grid1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.Grid1.DisplayLayout.Override.RowAppearance = Appearance11
        Me.Grid1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Grid1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance26
        Me.Grid1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.Grid1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.Grid1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.Grid1.Location = New System.Drawing.Point(162, 79)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(407, 207)
        Me.Grid1.TabIndex = 0
        Me.Grid1.Text = "UltraGrid1"
        Me.Grid1.Visible = False
        '
        'frmStatements_Fill_Panel
        '
        Me.frmStatements_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmStatements_Fill_Panel.Controls.Add(Me.GroupBox4)
        Me.frmStatements_Fill_Panel.Controls.Add(Me.GroupBox3)
        Me.frmStatements_Fill_Panel.Controls.Add(Me.GroupBox2)
        Me.frmStatements_Fill_Panel.Controls.Add(Me.GroupBox1)
        Me.frmStatements_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmStatements_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmStatements_Fill_Panel.Location = New System.Drawing.Point(0, 52)
        Me.frmStatements_Fill_Panel.Name = "frmStatements_Fill_Panel"
        Me.frmStatements_Fill_Panel.Size = New System.Drawing.Size(841, 344)
        Me.frmStatements_Fill_Panel.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Grid1)
        Me.GroupBox4.Controls.Add(Me.txtAging)
        Me.GroupBox4.Controls.Add(Me.txtBalance)
        Me.GroupBox4.Controls.Add(Me.ChkInActiveProjects)
        Me.GroupBox4.Controls.Add(Me.ChkActiveProjects)
        Me.GroupBox4.Controls.Add(Me.ChkInActiveClients)
        Me.GroupBox4.Controls.Add(Me.ChkActiveClients)
        Me.GroupBox4.Controls.Add(Me.chkAging)
        Me.GroupBox4.Controls.Add(Me.chkBalanceCheck)
        Me.GroupBox4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox4.Location = New System.Drawing.Point(12, 241)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(819, 88)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Additional Filter Options:"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(298, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 14)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Days"
        '
        'txtAging
        '
        Me.txtAging.Enabled = False
        Me.txtAging.Location = New System.Drawing.Point(257, 53)
        Me.txtAging.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAging.MaxLength = 5
        Me.txtAging.Name = "txtAging"
        Me.txtAging.Size = New System.Drawing.Size(37, 20)
        Me.txtAging.TabIndex = 27
        Me.txtAging.Text = "30"
        Me.txtAging.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBalance
        '
        Me.txtBalance.Enabled = False
        Me.txtBalance.Location = New System.Drawing.Point(257, 23)
        Me.txtBalance.Margin = New System.Windows.Forms.Padding(0)
        Me.txtBalance.MaxLength = 7
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(58, 20)
        Me.txtBalance.TabIndex = 25
        Me.txtBalance.Text = "0.00"
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkInActiveProjects
        '
        Me.ChkInActiveProjects.AutoSize = True
        Me.ChkInActiveProjects.ForeColor = System.Drawing.Color.Black
        Me.ChkInActiveProjects.Location = New System.Drawing.Point(596, 54)
        Me.ChkInActiveProjects.Name = "ChkInActiveProjects"
        Me.ChkInActiveProjects.Size = New System.Drawing.Size(129, 17)
        Me.ChkInActiveProjects.TabIndex = 31
        Me.ChkInActiveProjects.Text = "Inactive Projects Only"
        Me.ChkInActiveProjects.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'ChkActiveProjects
        '
        Me.ChkActiveProjects.AutoSize = True
        Me.ChkActiveProjects.ForeColor = System.Drawing.Color.Black
        Me.ChkActiveProjects.Location = New System.Drawing.Point(596, 25)
        Me.ChkActiveProjects.Name = "ChkActiveProjects"
        Me.ChkActiveProjects.Size = New System.Drawing.Size(121, 17)
        Me.ChkActiveProjects.TabIndex = 30
        Me.ChkActiveProjects.Text = "Active Projects Only"
        Me.ChkActiveProjects.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'ChkInActiveClients
        '
        Me.ChkInActiveClients.AutoSize = True
        Me.ChkInActiveClients.ForeColor = System.Drawing.Color.Black
        Me.ChkInActiveClients.Location = New System.Drawing.Point(395, 54)
        Me.ChkInActiveClients.Name = "ChkInActiveClients"
        Me.ChkInActiveClients.Size = New System.Drawing.Size(122, 17)
        Me.ChkInActiveClients.TabIndex = 28
        Me.ChkInActiveClients.Text = "Inactive Clients Only"
        Me.ChkInActiveClients.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'ChkActiveClients
        '
        Me.ChkActiveClients.AutoSize = True
        Me.ChkActiveClients.ForeColor = System.Drawing.Color.Black
        Me.ChkActiveClients.Location = New System.Drawing.Point(395, 25)
        Me.ChkActiveClients.Name = "ChkActiveClients"
        Me.ChkActiveClients.Size = New System.Drawing.Size(114, 17)
        Me.ChkActiveClients.TabIndex = 29
        Me.ChkActiveClients.Text = "Active Clients Only"
        Me.ChkActiveClients.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'chkAging
        '
        Me.chkAging.ForeColor = System.Drawing.Color.Black
        Me.chkAging.Location = New System.Drawing.Point(18, 54)
        Me.chkAging.Name = "chkAging"
        Me.chkAging.Size = New System.Drawing.Size(236, 20)
        Me.chkAging.TabIndex = 26
        Me.chkAging.Text = "Include invoices with aging greater than"
        Me.chkAging.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'chkBalanceCheck
        '
        Me.chkBalanceCheck.ForeColor = System.Drawing.Color.Black
        Me.chkBalanceCheck.Location = New System.Drawing.Point(18, 25)
        Me.chkBalanceCheck.Name = "chkBalanceCheck"
        Me.chkBalanceCheck.Size = New System.Drawing.Size(282, 20)
        Me.chkBalanceCheck.TabIndex = 24
        Me.chkBalanceCheck.Text = "Include invoices with balance greater than"
        Me.chkBalanceCheck.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optCustomStat)
        Me.GroupBox3.Controls.Add(Me.optProjectStat)
        Me.GroupBox3.Controls.Add(Me.optClientStat)
        Me.GroupBox3.Controls.Add(Me.cmbTemplates)
        Me.GroupBox3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox3.Location = New System.Drawing.Point(12, 121)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(482, 117)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Statement Type:"
        '
        'optCustomStat
        '
        Me.optCustomStat.ForeColor = System.Drawing.Color.Black
        Me.optCustomStat.Location = New System.Drawing.Point(18, 83)
        Me.optCustomStat.Name = "optCustomStat"
        Me.optCustomStat.Size = New System.Drawing.Size(138, 18)
        Me.optCustomStat.TabIndex = 11
        Me.optCustomStat.TabStop = True
        Me.optCustomStat.Text = "Other Type"
        '
        'optProjectStat
        '
        Me.optProjectStat.ForeColor = System.Drawing.Color.Black
        Me.optProjectStat.Location = New System.Drawing.Point(18, 54)
        Me.optProjectStat.Name = "optProjectStat"
        Me.optProjectStat.Size = New System.Drawing.Size(458, 18)
        Me.optProjectStat.TabIndex = 10
        Me.optProjectStat.TabStop = True
        Me.optProjectStat.Text = "Project Statement"
        '
        'optClientStat
        '
        Me.optClientStat.Checked = True
        Me.optClientStat.ForeColor = System.Drawing.Color.Black
        Me.optClientStat.Location = New System.Drawing.Point(18, 25)
        Me.optClientStat.Name = "optClientStat"
        Me.optClientStat.Size = New System.Drawing.Size(458, 18)
        Me.optClientStat.TabIndex = 9
        Me.optClientStat.TabStop = True
        Me.optClientStat.Text = "Client Statement"
        '
        'cmbTemplates
        '
        Appearance10.BackColor = System.Drawing.Color.White
        Me.cmbTemplates.Appearance = Appearance10
        Me.cmbTemplates.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbTemplates.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbTemplates.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTemplates.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbTemplates.Enabled = False
        Me.cmbTemplates.Location = New System.Drawing.Point(162, 83)
        Me.cmbTemplates.Name = "cmbTemplates"
        Me.cmbTemplates.Size = New System.Drawing.Size(314, 20)
        Me.cmbTemplates.TabIndex = 12
        Me.cmbTemplates.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDiscrete3)
        Me.GroupBox2.Controls.Add(Me.txtDiscrete2)
        Me.GroupBox2.Controls.Add(Me.txtDiscrete1)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel10)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox2.Location = New System.Drawing.Point(500, 121)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(331, 117)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Other Filter Options:"
        '
        'txtDiscrete3
        '
        Me.txtDiscrete3.AcceptsReturn = True
        DropDownEditorButton1.Control = Me.Grid1
        Me.txtDiscrete3.ButtonsRight.Add(DropDownEditorButton1)
        Me.txtDiscrete3.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDiscrete3.Enabled = False
        Me.txtDiscrete3.Location = New System.Drawing.Point(202, 84)
        Me.txtDiscrete3.Name = "txtDiscrete3"
        Me.txtDiscrete3.ReadOnly = True
        Me.txtDiscrete3.Size = New System.Drawing.Size(125, 21)
        Me.txtDiscrete3.TabIndex = 22
        Me.txtDiscrete3.Text = "Select Items"
        '
        'txtDiscrete2
        '
        Me.txtDiscrete2.AcceptsReturn = True
        DropDownEditorButton2.Control = Me.Grid1
        Me.txtDiscrete2.ButtonsRight.Add(DropDownEditorButton2)
        Me.txtDiscrete2.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDiscrete2.Enabled = False
        Me.txtDiscrete2.Location = New System.Drawing.Point(202, 54)
        Me.txtDiscrete2.Name = "txtDiscrete2"
        Me.txtDiscrete2.ReadOnly = True
        Me.txtDiscrete2.Size = New System.Drawing.Size(125, 21)
        Me.txtDiscrete2.TabIndex = 19
        Me.txtDiscrete2.Text = "Select Items"
        '
        'txtDiscrete1
        '
        Me.txtDiscrete1.AcceptsReturn = True
        DropDownEditorButton3.Control = Me.Grid1
        Me.txtDiscrete1.ButtonsRight.Add(DropDownEditorButton3)
        Me.txtDiscrete1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.txtDiscrete1.Enabled = False
        Me.txtDiscrete1.Location = New System.Drawing.Point(202, 26)
        Me.txtDiscrete1.Name = "txtDiscrete1"
        Me.txtDiscrete1.ReadOnly = True
        Me.txtDiscrete1.Size = New System.Drawing.Size(125, 21)
        Me.txtDiscrete1.TabIndex = 16
        Me.txtDiscrete1.Text = "Select Items"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.optManagerALL)
        Me.Panel2.Controls.Add(Me.optManagerFilter)
        Me.Panel2.Location = New System.Drawing.Point(0, 83)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 26)
        Me.Panel2.TabIndex = 513
        '
        'optManagerALL
        '
        Me.optManagerALL.Checked = True
        Me.optManagerALL.ForeColor = System.Drawing.Color.Black
        Me.optManagerALL.Location = New System.Drawing.Point(22, 2)
        Me.optManagerALL.Name = "optManagerALL"
        Me.optManagerALL.Size = New System.Drawing.Size(162, 18)
        Me.optManagerALL.TabIndex = 20
        Me.optManagerALL.TabStop = True
        Me.optManagerALL.Text = "All Managers"
        '
        'optManagerFilter
        '
        Me.optManagerFilter.Location = New System.Drawing.Point(186, 2)
        Me.optManagerFilter.Name = "optManagerFilter"
        Me.optManagerFilter.Size = New System.Drawing.Size(21, 18)
        Me.optManagerFilter.TabIndex = 21
        Me.optManagerFilter.TabStop = True
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.Controls.Add(Me.optClientALL)
        Me.Panel10.Controls.Add(Me.optClientFilter)
        Me.Panel10.Location = New System.Drawing.Point(0, 24)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(200, 29)
        Me.Panel10.TabIndex = 59
        '
        'optClientALL
        '
        Me.optClientALL.Checked = True
        Me.optClientALL.ForeColor = System.Drawing.Color.Black
        Me.optClientALL.Location = New System.Drawing.Point(22, 3)
        Me.optClientALL.Name = "optClientALL"
        Me.optClientALL.Size = New System.Drawing.Size(162, 18)
        Me.optClientALL.TabIndex = 14
        Me.optClientALL.TabStop = True
        Me.optClientALL.Text = "All Clients"
        '
        'optClientFilter
        '
        Me.optClientFilter.Location = New System.Drawing.Point(186, 3)
        Me.optClientFilter.Name = "optClientFilter"
        Me.optClientFilter.Size = New System.Drawing.Size(20, 18)
        Me.optClientFilter.TabIndex = 15
        Me.optClientFilter.TabStop = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.optProjectALL)
        Me.Panel1.Controls.Add(Me.optProjectFilter)
        Me.Panel1.Location = New System.Drawing.Point(0, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 23)
        Me.Panel1.TabIndex = 59
        '
        'optProjectALL
        '
        Me.optProjectALL.Checked = True
        Me.optProjectALL.ForeColor = System.Drawing.Color.Black
        Me.optProjectALL.Location = New System.Drawing.Point(22, 1)
        Me.optProjectALL.Name = "optProjectALL"
        Me.optProjectALL.Size = New System.Drawing.Size(162, 18)
        Me.optProjectALL.TabIndex = 17
        Me.optProjectALL.TabStop = True
        Me.optProjectALL.Text = "All Projects"
        '
        'optProjectFilter
        '
        Me.optProjectFilter.Location = New System.Drawing.Point(186, 1)
        Me.optProjectFilter.Name = "optProjectFilter"
        Me.optProjectFilter.Size = New System.Drawing.Size(21, 18)
        Me.optProjectFilter.TabIndex = 18
        Me.optProjectFilter.TabStop = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optAllDates)
        Me.GroupBox1.Controls.Add(Me.cmbStatDate)
        Me.GroupBox1.Controls.Add(Me.optStatDate)
        Me.GroupBox1.Controls.Add(Me.dateTo1)
        Me.GroupBox1.Controls.Add(Me.dateFrom1)
        Me.GroupBox1.Controls.Add(Me.cmbDateShortCuts)
        Me.GroupBox1.Controls.Add(Me.lblFROM)
        Me.GroupBox1.Controls.Add(Me.OptStatRangeDate)
        Me.GroupBox1.Controls.Add(Me.lblTO)
        Me.GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(819, 111)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Invoice Date Filter:"
        '
        'optAllDates
        '
        Me.optAllDates.Checked = True
        Me.optAllDates.ForeColor = System.Drawing.Color.Black
        Me.optAllDates.Location = New System.Drawing.Point(18, 22)
        Me.optAllDates.Name = "optAllDates"
        Me.optAllDates.Size = New System.Drawing.Size(138, 18)
        Me.optAllDates.TabIndex = 1
        Me.optAllDates.TabStop = True
        Me.optAllDates.Text = "All Dates"
        '
        'cmbStatDate
        '
        Me.cmbStatDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.BackColor = System.Drawing.Color.White
        Me.cmbStatDate.Appearance = Appearance2
        Me.cmbStatDate.BackColor = System.Drawing.Color.White
        Me.cmbStatDate.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.cmbStatDate.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbStatDate.Location = New System.Drawing.Point(162, 48)
        Me.cmbStatDate.Name = "cmbStatDate"
        Me.cmbStatDate.Size = New System.Drawing.Size(146, 21)
        Me.cmbStatDate.TabIndex = 3
        Me.cmbStatDate.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'optStatDate
        '
        Me.optStatDate.ForeColor = System.Drawing.Color.Black
        Me.optStatDate.Location = New System.Drawing.Point(18, 49)
        Me.optStatDate.Name = "optStatDate"
        Me.optStatDate.Size = New System.Drawing.Size(138, 18)
        Me.optStatDate.TabIndex = 2
        Me.optStatDate.TabStop = True
        Me.optStatDate.Text = "Date As Of:"
        '
        'dateTo1
        '
        Me.dateTo1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.Color.White
        Me.dateTo1.Appearance = Appearance5
        Me.dateTo1.BackColor = System.Drawing.Color.White
        Me.dateTo1.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.dateTo1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.dateTo1.Location = New System.Drawing.Point(592, 77)
        Me.dateTo1.Name = "dateTo1"
        Me.dateTo1.Size = New System.Drawing.Size(163, 21)
        Me.dateTo1.TabIndex = 7
        Me.dateTo1.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'dateFrom1
        '
        Me.dateFrom1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.White
        Me.dateFrom1.Appearance = Appearance3
        Me.dateFrom1.BackColor = System.Drawing.Color.White
        Me.dateFrom1.DateTime = New Date(2005, 1, 12, 0, 0, 0, 0)
        Me.dateFrom1.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.dateFrom1.Location = New System.Drawing.Point(387, 77)
        Me.dateFrom1.Name = "dateFrom1"
        Me.dateFrom1.Size = New System.Drawing.Size(144, 21)
        Me.dateFrom1.TabIndex = 6
        Me.dateFrom1.Value = New Date(2005, 1, 12, 0, 0, 0, 0)
        '
        'cmbDateShortCuts
        '
        Me.cmbDateShortCuts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDateShortCuts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDateShortCuts.ItemHeight = 13
        Me.cmbDateShortCuts.Location = New System.Drawing.Point(162, 77)
        Me.cmbDateShortCuts.MaxDropDownItems = 12
        Me.cmbDateShortCuts.Name = "cmbDateShortCuts"
        Me.cmbDateShortCuts.Size = New System.Drawing.Size(146, 21)
        Me.cmbDateShortCuts.TabIndex = 5
        '
        'lblFROM
        '
        Me.lblFROM.ForeColor = System.Drawing.Color.Black
        Me.lblFROM.Location = New System.Drawing.Point(346, 81)
        Me.lblFROM.Name = "lblFROM"
        Me.lblFROM.Size = New System.Drawing.Size(47, 16)
        Me.lblFROM.TabIndex = 0
        Me.lblFROM.Tag = ""
        Me.lblFROM.Text = "From:"
        '
        'OptStatRangeDate
        '
        Me.OptStatRangeDate.ForeColor = System.Drawing.Color.Black
        Me.OptStatRangeDate.Location = New System.Drawing.Point(18, 77)
        Me.OptStatRangeDate.Name = "OptStatRangeDate"
        Me.OptStatRangeDate.Size = New System.Drawing.Size(141, 18)
        Me.OptStatRangeDate.TabIndex = 4
        Me.OptStatRangeDate.TabStop = True
        Me.OptStatRangeDate.Text = "Date Range:"
        '
        'lblTO
        '
        Me.lblTO.ForeColor = System.Drawing.Color.Black
        Me.lblTO.Location = New System.Drawing.Point(563, 81)
        Me.lblTO.Name = "lblTO"
        Me.lblTO.Size = New System.Drawing.Size(27, 16)
        Me.lblTO.TabIndex = 0
        Me.lblTO.Tag = ""
        Me.lblTO.Text = "To:"
        '
        '_frmStatements_Toolbars_Dock_Area_Left
        '
        Me._frmStatements_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmStatements_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmStatements_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmStatements_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmStatements_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 52)
        Me._frmStatements_Toolbars_Dock_Area_Left.Name = "_frmStatements_Toolbars_Dock_Area_Left"
        Me._frmStatements_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 344)
        Me._frmStatements_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmStatements_Toolbars_Dock_Area_Right
        '
        Me._frmStatements_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmStatements_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmStatements_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmStatements_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmStatements_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(841, 52)
        Me._frmStatements_Toolbars_Dock_Area_Right.Name = "_frmStatements_Toolbars_Dock_Area_Right"
        Me._frmStatements_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 344)
        Me._frmStatements_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmStatements_Toolbars_Dock_Area_Top
        '
        Me._frmStatements_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmStatements_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmStatements_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmStatements_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmStatements_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmStatements_Toolbars_Dock_Area_Top.Name = "_frmStatements_Toolbars_Dock_Area_Top"
        Me._frmStatements_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(841, 52)
        Me._frmStatements_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmStatements_Toolbars_Dock_Area_Bottom
        '
        Me._frmStatements_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmStatements_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmStatements_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmStatements_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmStatements_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 396)
        Me._frmStatements_Toolbars_Dock_Area_Bottom.Name = "_frmStatements_Toolbars_Dock_Area_Bottom"
        Me._frmStatements_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(841, 0)
        Me._frmStatements_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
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
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(284, 48)
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOrBelow
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance4.Image = My.Resources.Resources.Help
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool5.SharedProps.Caption = "Help"
        ButtonTool5.SharedProps.Category = "Buttons"
        ButtonTool5.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool5.SharedProps.ToolTipText = "Display Help"
        Appearance7.Image = My.Resources.Resources.PrintReport
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool6.SharedProps.Caption = "Print"
        ButtonTool6.SharedProps.Category = "Buttons"
        ButtonTool6.SharedProps.ToolTipText = "Print Statement"
        Appearance8.Image = My.Resources.Resources.Show
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance8
        ButtonTool7.SharedProps.Caption = "Preview"
        ButtonTool7.SharedProps.Category = "Buttons"
        ButtonTool7.SharedProps.ToolTipText = "Preview Statement"
        Appearance9.Image = My.Resources.Resources.Close
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance9
        ButtonTool8.SharedProps.Caption = "Close"
        ButtonTool8.SharedProps.ToolTipText = "Close Statements Screen"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        '
        'frmStatements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(841, 396)
        Me.Controls.Add(Me.frmStatements_Fill_Panel)
        Me.Controls.Add(Me._frmStatements_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmStatements_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmStatements_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmStatements_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStatements"
        Me.ShowIcon = False
        Me.Text = "Statements"
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmStatements_Fill_Panel.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.cmbTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtDiscrete3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscrete2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscrete1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cmbStatDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateTo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateFrom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmStatements_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmStatements_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmStatements_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmStatements_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmStatements_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFROM As System.Windows.Forms.Label
    Friend WithEvents OptStatRangeDate As System.Windows.Forms.RadioButton
    Friend WithEvents cmbDateShortCuts As System.Windows.Forms.ComboBox
    Friend WithEvents dateFrom1 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dateTo1 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblTO As System.Windows.Forms.Label
    Friend WithEvents optStatDate As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optProjectFilter As System.Windows.Forms.RadioButton
    Friend WithEvents optClientFilter As System.Windows.Forms.RadioButton
    Friend WithEvents optProjectALL As System.Windows.Forms.RadioButton
    Friend WithEvents optClientALL As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTemplates As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents chkAging As System.Windows.Forms.CheckBox
    Friend WithEvents chkBalanceCheck As System.Windows.Forms.CheckBox
    Friend WithEvents txtAging As System.Windows.Forms.TextBox
    Friend WithEvents ChkActiveClients As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInActiveClients As System.Windows.Forms.CheckBox
    Friend WithEvents ChkActiveProjects As System.Windows.Forms.CheckBox
    Friend WithEvents ChkInActiveProjects As System.Windows.Forms.CheckBox
    Friend WithEvents optCustomStat As System.Windows.Forms.RadioButton
    Friend WithEvents optProjectStat As System.Windows.Forms.RadioButton
    Friend WithEvents optClientStat As System.Windows.Forms.RadioButton
    Friend WithEvents optManagerFilter As System.Windows.Forms.RadioButton
    Friend WithEvents optManagerALL As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbStatDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents optAllDates As System.Windows.Forms.RadioButton
    Friend WithEvents txtDiscrete3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDiscrete2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDiscrete1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Grid1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
