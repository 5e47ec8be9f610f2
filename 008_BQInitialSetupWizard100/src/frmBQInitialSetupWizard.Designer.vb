Partial Class frmBQInitialSetupWizard

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents B As System.Windows.Forms.Label
    Friend WithEvents C As System.Windows.Forms.Label
    Friend WithEvents D As System.Windows.Forms.Label
    Public WithEvents lblHEADING As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents F As System.Windows.Forms.Label
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmInitialSetupWizard70_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents pnlTB As System.Windows.Forms.Panel
    Friend WithEvents pnlTB_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _pnlTB_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnlTB_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnlTB_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _pnlTB_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents tabInitialSetup As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lnkClient As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEmployee As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkProject As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkActivity As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkExpenses As System.Windows.Forms.LinkLabel
    Friend WithEvents E2 As System.Windows.Forms.Label
    Friend WithEvents lblClientIcon As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeIcon As System.Windows.Forms.Label
    Friend WithEvents lblProjectIcon As System.Windows.Forms.Label
    Friend WithEvents lblActivityIcon As System.Windows.Forms.Label
    Friend WithEvents lblExpenseIcon As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBQInitialSetupWizard))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("kUTlbWizards")
        ButtonTool1 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        ButtonTool2 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        ButtonTool3 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Appearance1 = New Infragistics.Win.Appearance
        ButtonTool4 = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Appearance2 = New Infragistics.Win.Appearance
        UltraTab1 = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.B = New System.Windows.Forms.Label
        Me.lnkClient = New System.Windows.Forms.LinkLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblHEADING = New System.Windows.Forms.Label
        Me.lnkEmployee = New System.Windows.Forms.LinkLabel
        Me.lnkProject = New System.Windows.Forms.LinkLabel
        Me.lnkActivity = New System.Windows.Forms.LinkLabel
        Me.C = New System.Windows.Forms.Label
        Me.D = New System.Windows.Forms.Label
        Me.E2 = New System.Windows.Forms.Label
        Me.F = New System.Windows.Forms.Label
        Me.lnkExpenses = New System.Windows.Forms.LinkLabel
        Me.lblClientIcon = New System.Windows.Forms.Label
        Me.lblEmployeeIcon = New System.Windows.Forms.Label
        Me.lblProjectIcon = New System.Windows.Forms.Label
        Me.lblActivityIcon = New System.Windows.Forms.Label
        Me.lblExpenseIcon = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.pnlTB = New System.Windows.Forms.Panel
        Me.pnlTB_Fill_Panel = New System.Windows.Forms.Panel
        Me._pnlTB_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._pnlTB_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._pnlTB_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._pnlTB_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.frmInitialSetupWizard70_Fill_Panel = New System.Windows.Forms.Panel
        Me.tabInitialSetup = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTB.SuspendLayout()
        Me.frmInitialSetupWizard70_Fill_Panel.SuspendLayout()
        CType(Me.tabInitialSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabInitialSetup.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.B)
        Me.UltraTabPageControl1.Controls.Add(Me.lnkClient)
        Me.UltraTabPageControl1.Controls.Add(Me.Label14)
        Me.UltraTabPageControl1.Controls.Add(Me.lblHEADING)
        Me.UltraTabPageControl1.Controls.Add(Me.lnkEmployee)
        Me.UltraTabPageControl1.Controls.Add(Me.lnkProject)
        Me.UltraTabPageControl1.Controls.Add(Me.lnkActivity)
        Me.UltraTabPageControl1.Controls.Add(Me.C)
        Me.UltraTabPageControl1.Controls.Add(Me.D)
        Me.UltraTabPageControl1.Controls.Add(Me.E2)
        Me.UltraTabPageControl1.Controls.Add(Me.F)
        Me.UltraTabPageControl1.Controls.Add(Me.lnkExpenses)
        Me.UltraTabPageControl1.Controls.Add(Me.lblClientIcon)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmployeeIcon)
        Me.UltraTabPageControl1.Controls.Add(Me.lblProjectIcon)
        Me.UltraTabPageControl1.Controls.Add(Me.lblActivityIcon)
        Me.UltraTabPageControl1.Controls.Add(Me.lblExpenseIcon)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.Label4)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(772, 487)
        '
        'B
        '
        Me.B.BackColor = System.Drawing.Color.Transparent
        Me.B.Image = CType(resources.GetObject("B.Image"), System.Drawing.Image)
        Me.B.Location = New System.Drawing.Point(22, 146)
        Me.B.Name = "B"
        Me.B.Size = New System.Drawing.Size(28, 14)
        Me.B.TabIndex = 1
        Me.B.Visible = False
        '
        'lnkClient
        '
        Me.lnkClient.AutoSize = True
        Me.lnkClient.BackColor = System.Drawing.Color.Transparent
        Me.lnkClient.Location = New System.Drawing.Point(88, 148)
        Me.lnkClient.Name = "lnkClient"
        Me.lnkClient.Size = New System.Drawing.Size(33, 13)
        Me.lnkClient.TabIndex = 60
        Me.lnkClient.TabStop = True
        Me.lnkClient.Text = "Client"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(636, 27)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "To help you get started with BillQuick, we recommend you to complete the following" & _
            " wizards. To exit, click Close."
        '
        'lblHEADING
        '
        Me.lblHEADING.BackColor = System.Drawing.Color.Transparent
        Me.lblHEADING.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEADING.Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEADING.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHEADING.Location = New System.Drawing.Point(16, 8)
        Me.lblHEADING.Name = "lblHEADING"
        Me.lblHEADING.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEADING.Size = New System.Drawing.Size(350, 28)
        Me.lblHEADING.TabIndex = 55
        Me.lblHEADING.Tag = "1000"
        Me.lblHEADING.Text = "BillQuick Initial Setup Checklist"
        Me.lblHEADING.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkEmployee
        '
        Me.lnkEmployee.AutoSize = True
        Me.lnkEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lnkEmployee.Location = New System.Drawing.Point(88, 86)
        Me.lnkEmployee.Name = "lnkEmployee"
        Me.lnkEmployee.Size = New System.Drawing.Size(53, 13)
        Me.lnkEmployee.TabIndex = 61
        Me.lnkEmployee.TabStop = True
        Me.lnkEmployee.Text = "Employee"
        '
        'lnkProject
        '
        Me.lnkProject.AutoSize = True
        Me.lnkProject.BackColor = System.Drawing.Color.Transparent
        Me.lnkProject.Location = New System.Drawing.Point(88, 214)
        Me.lnkProject.Name = "lnkProject"
        Me.lnkProject.Size = New System.Drawing.Size(40, 13)
        Me.lnkProject.TabIndex = 62
        Me.lnkProject.TabStop = True
        Me.lnkProject.Text = "Project"
        '
        'lnkActivity
        '
        Me.lnkActivity.AutoSize = True
        Me.lnkActivity.BackColor = System.Drawing.Color.Transparent
        Me.lnkActivity.Location = New System.Drawing.Point(88, 278)
        Me.lnkActivity.Name = "lnkActivity"
        Me.lnkActivity.Size = New System.Drawing.Size(74, 13)
        Me.lnkActivity.TabIndex = 63
        Me.lnkActivity.TabStop = True
        Me.lnkActivity.Text = "Activity Codes"
        '
        'C
        '
        Me.C.BackColor = System.Drawing.Color.Transparent
        Me.C.Image = CType(resources.GetObject("C.Image"), System.Drawing.Image)
        Me.C.Location = New System.Drawing.Point(22, 84)
        Me.C.Name = "C"
        Me.C.Size = New System.Drawing.Size(28, 14)
        Me.C.TabIndex = 1
        Me.C.Visible = False
        '
        'D
        '
        Me.D.BackColor = System.Drawing.Color.Transparent
        Me.D.Image = CType(resources.GetObject("D.Image"), System.Drawing.Image)
        Me.D.Location = New System.Drawing.Point(22, 212)
        Me.D.Name = "D"
        Me.D.Size = New System.Drawing.Size(28, 14)
        Me.D.TabIndex = 1
        Me.D.Visible = False
        '
        'E2
        '
        Me.E2.BackColor = System.Drawing.Color.Transparent
        Me.E2.Image = CType(resources.GetObject("E2.Image"), System.Drawing.Image)
        Me.E2.Location = New System.Drawing.Point(22, 276)
        Me.E2.Name = "E2"
        Me.E2.Size = New System.Drawing.Size(28, 14)
        Me.E2.TabIndex = 1
        Me.E2.Visible = False
        '
        'F
        '
        Me.F.BackColor = System.Drawing.Color.Transparent
        Me.F.Image = CType(resources.GetObject("F.Image"), System.Drawing.Image)
        Me.F.Location = New System.Drawing.Point(22, 342)
        Me.F.Name = "F"
        Me.F.Size = New System.Drawing.Size(28, 14)
        Me.F.TabIndex = 1
        Me.F.Visible = False
        '
        'lnkExpenses
        '
        Me.lnkExpenses.AutoSize = True
        Me.lnkExpenses.BackColor = System.Drawing.Color.Transparent
        Me.lnkExpenses.Location = New System.Drawing.Point(88, 344)
        Me.lnkExpenses.Name = "lnkExpenses"
        Me.lnkExpenses.Size = New System.Drawing.Size(81, 13)
        Me.lnkExpenses.TabIndex = 64
        Me.lnkExpenses.TabStop = True
        Me.lnkExpenses.Text = "Expense Codes"
        '
        'lblClientIcon
        '
        Me.lblClientIcon.BackColor = System.Drawing.Color.Transparent
        Me.lblClientIcon.Image = CType(resources.GetObject("lblClientIcon.Image"), System.Drawing.Image)
        Me.lblClientIcon.Location = New System.Drawing.Point(50, 142)
        Me.lblClientIcon.Name = "lblClientIcon"
        Me.lblClientIcon.Size = New System.Drawing.Size(28, 24)
        Me.lblClientIcon.TabIndex = 1
        '
        'lblEmployeeIcon
        '
        Me.lblEmployeeIcon.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployeeIcon.Image = CType(resources.GetObject("lblEmployeeIcon.Image"), System.Drawing.Image)
        Me.lblEmployeeIcon.Location = New System.Drawing.Point(50, 80)
        Me.lblEmployeeIcon.Name = "lblEmployeeIcon"
        Me.lblEmployeeIcon.Size = New System.Drawing.Size(28, 24)
        Me.lblEmployeeIcon.TabIndex = 1
        '
        'lblProjectIcon
        '
        Me.lblProjectIcon.BackColor = System.Drawing.Color.Transparent
        Me.lblProjectIcon.Image = CType(resources.GetObject("lblProjectIcon.Image"), System.Drawing.Image)
        Me.lblProjectIcon.Location = New System.Drawing.Point(50, 208)
        Me.lblProjectIcon.Name = "lblProjectIcon"
        Me.lblProjectIcon.Size = New System.Drawing.Size(28, 24)
        Me.lblProjectIcon.TabIndex = 1
        '
        'lblActivityIcon
        '
        Me.lblActivityIcon.BackColor = System.Drawing.Color.Transparent
        Me.lblActivityIcon.Image = CType(resources.GetObject("lblActivityIcon.Image"), System.Drawing.Image)
        Me.lblActivityIcon.Location = New System.Drawing.Point(50, 272)
        Me.lblActivityIcon.Name = "lblActivityIcon"
        Me.lblActivityIcon.Size = New System.Drawing.Size(28, 24)
        Me.lblActivityIcon.TabIndex = 1
        '
        'lblExpenseIcon
        '
        Me.lblExpenseIcon.BackColor = System.Drawing.Color.Transparent
        Me.lblExpenseIcon.Image = CType(resources.GetObject("lblExpenseIcon.Image"), System.Drawing.Image)
        Me.lblExpenseIcon.Location = New System.Drawing.Point(50, 338)
        Me.lblExpenseIcon.Name = "lblExpenseIcon"
        Me.lblExpenseIcon.Size = New System.Drawing.Size(28, 24)
        Me.lblExpenseIcon.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(88, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(540, 32)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Creates Client profiles. Client information concerning the projects, hours, expen" & _
            "ses, billable amounts, and cost amounts that you’ve generated for each client."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(88, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(540, 30)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Add Employee to your company file. The wizard walks you through each step and mak" & _
            "es it easy to add Employees."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(88, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(540, 32)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Creates Project profiles. The information recorded to the project record determine" & _
            "s how the project is billed and managed."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 296)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(540, 39)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Creates list of activities or tasks for your company. Activity codes are time-bas" & _
            "ed billable and non-billable actions performed by timekeepers."
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 364)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(540, 33)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Create list of expenses for your company."
        '
        'TB
        '
        Me.TB.DesignerFlags = 0
        Me.TB.DockWithinContainer = Me.pnlTB
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.LockToolbars = True
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.[Default]
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyRight
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlignAsString = "Center"
        Appearance1.TextVAlignAsString = "Bottom"
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool3.SharedProps.Caption = "&Help"
        ButtonTool3.SharedProps.Category = "Buttons"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance2.TextHAlignAsString = "Center"
        Appearance2.TextVAlignAsString = "Bottom"
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool4.SharedProps.Caption = "&Close"
        ButtonTool4.SharedProps.ToolTipText = "Closes the Initial Setup Wizard"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool4})
        '
        'pnlTB
        '
        Me.pnlTB.Controls.Add(Me.pnlTB_Fill_Panel)
        Me.pnlTB.Controls.Add(Me._pnlTB_Toolbars_Dock_Area_Left)
        Me.pnlTB.Controls.Add(Me._pnlTB_Toolbars_Dock_Area_Right)
        Me.pnlTB.Controls.Add(Me._pnlTB_Toolbars_Dock_Area_Top)
        Me.pnlTB.Controls.Add(Me._pnlTB_Toolbars_Dock_Area_Bottom)
        Me.pnlTB.Location = New System.Drawing.Point(0, 0)
        Me.pnlTB.Name = "pnlTB"
        Me.pnlTB.Size = New System.Drawing.Size(654, 52)
        Me.pnlTB.TabIndex = 57
        '
        'pnlTB_Fill_Panel
        '
        Me.pnlTB_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlTB_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTB_Fill_Panel.Location = New System.Drawing.Point(0, 52)
        Me.pnlTB_Fill_Panel.Name = "pnlTB_Fill_Panel"
        Me.pnlTB_Fill_Panel.Size = New System.Drawing.Size(654, 0)
        Me.pnlTB_Fill_Panel.TabIndex = 0
        '
        '_pnlTB_Toolbars_Dock_Area_Left
        '
        Me._pnlTB_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnlTB_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pnlTB_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._pnlTB_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnlTB_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 52)
        Me._pnlTB_Toolbars_Dock_Area_Left.Name = "_pnlTB_Toolbars_Dock_Area_Left"
        Me._pnlTB_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 0)
        Me._pnlTB_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_pnlTB_Toolbars_Dock_Area_Right
        '
        Me._pnlTB_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnlTB_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pnlTB_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._pnlTB_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnlTB_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(654, 52)
        Me._pnlTB_Toolbars_Dock_Area_Right.Name = "_pnlTB_Toolbars_Dock_Area_Right"
        Me._pnlTB_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 0)
        Me._pnlTB_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_pnlTB_Toolbars_Dock_Area_Top
        '
        Me._pnlTB_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnlTB_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pnlTB_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._pnlTB_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnlTB_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._pnlTB_Toolbars_Dock_Area_Top.Name = "_pnlTB_Toolbars_Dock_Area_Top"
        Me._pnlTB_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(654, 52)
        Me._pnlTB_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_pnlTB_Toolbars_Dock_Area_Bottom
        '
        Me._pnlTB_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._pnlTB_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._pnlTB_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._pnlTB_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._pnlTB_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 52)
        Me._pnlTB_Toolbars_Dock_Area_Bottom.Name = "_pnlTB_Toolbars_Dock_Area_Bottom"
        Me._pnlTB_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(654, 0)
        Me._pnlTB_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'frmInitialSetupWizard70_Fill_Panel
        '
        Me.frmInitialSetupWizard70_Fill_Panel.Controls.Add(Me.pnlTB)
        Me.frmInitialSetupWizard70_Fill_Panel.Controls.Add(Me.tabInitialSetup)
        Me.frmInitialSetupWizard70_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmInitialSetupWizard70_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmInitialSetupWizard70_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmInitialSetupWizard70_Fill_Panel.Name = "frmInitialSetupWizard70_Fill_Panel"
        Me.frmInitialSetupWizard70_Fill_Panel.Size = New System.Drawing.Size(654, 456)
        Me.frmInitialSetupWizard70_Fill_Panel.TabIndex = 0
        '
        'tabInitialSetup
        '
        Me.tabInitialSetup.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabInitialSetup.Controls.Add(Me.UltraTabPageControl1)
        Me.tabInitialSetup.Location = New System.Drawing.Point(0, 28)
        Me.tabInitialSetup.Name = "tabInitialSetup"
        Me.tabInitialSetup.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabInitialSetup.Size = New System.Drawing.Size(774, 510)
        Me.tabInitialSetup.TabIndex = 58
        UltraTab1.Key = "kWelcome"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Welcome"
        Me.tabInitialSetup.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.tabInitialSetup.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(772, 487)
        '
        'frmBQInitialSetupWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(654, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmInitialSetupWizard70_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBQInitialSetupWizard"
        Me.Text = "BillQuick Initial Setup Checklist"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTB.ResumeLayout(False)
        Me.frmInitialSetupWizard70_Fill_Panel.ResumeLayout(False)
        CType(Me.tabInitialSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabInitialSetup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
