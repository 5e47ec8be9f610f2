<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewGrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents grdView As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents toolTipView As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents tbrExcel As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tbExport")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PopupMenuTool1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send to Excel")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send to Excel")
        Appearance2 = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewGrid))
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Appearance3 = New Infragistics.Win.Appearance
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Appearance4 = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grdView = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.toolTipView = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbrExcel = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmViewGrid_Fill_Panel = New System.Windows.Forms.Panel
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmProject_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProject_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProject_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProject_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.grdView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbrExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmViewGrid_Fill_Panel.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdView
        '
        Me.grdView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.HotTrack
        Appearance1.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.grdView.DisplayLayout.Appearance = Appearance1
        Me.grdView.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdView.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdView.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdView.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdView.Location = New System.Drawing.Point(4, 2)
        Me.grdView.Name = "grdView"
        Me.grdView.Size = New System.Drawing.Size(686, 359)
        Me.grdView.TabIndex = 0
        '
        'tbrExcel
        '
        Me.tbrExcel.DesignerFlags = 1
        Me.tbrExcel.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.Text = "tbExport"
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        UltraToolbar1.Visible = False
        Me.tbrExcel.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        PopupMenuTool2.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[False]
        PopupMenuTool2.SharedProps.Caption = "PopupMenuTool1"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool2.SharedProps.Caption = "Send to E&xcel"
        Me.tbrExcel.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool2})
        '
        'frmViewGrid_Fill_Panel
        '
        Me.frmViewGrid_Fill_Panel.Controls.Add(Me.grdView)
        Me.frmViewGrid_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmViewGrid_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmViewGrid_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmViewGrid_Fill_Panel.Name = "frmViewGrid_Fill_Panel"
        Me.frmViewGrid_Fill_Panel.Size = New System.Drawing.Size(692, 366)
        Me.frmViewGrid_Fill_Panel.TabIndex = 0
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.WindowsXP
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.FloatingSize = New System.Drawing.Size(948, 32)
        UltraToolbar2.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.TextBottom
        UltraToolbar2.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar2.Text = "TB"
        StateButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool1, ButtonTool4})
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2})
        Me.TB.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndTextOnShared
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool3.SharedProps.Caption = "Close"
        ButtonTool3.SharedProps.Category = "Buttons"
        ButtonTool3.SharedProps.ToolTipText = "Close the form"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        StateButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance4
        appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        StateButtonTool2.SharedProps.AppearancesSmall.AppearanceOnToolbar = appearance5
        StateButtonTool2.SharedProps.ToolTipText = "Auto Fit Columns"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, StateButtonTool2})
        '
        '_frmProject_Toolbars_Dock_Area_Top
        '
        Me._frmProject_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProject_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProject_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmProject_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProject_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmProject_Toolbars_Dock_Area_Top.Name = "_frmProject_Toolbars_Dock_Area_Top"
        Me._frmProject_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(692, 50)
        Me._frmProject_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmProject_Toolbars_Dock_Area_Bottom
        '
        Me._frmProject_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProject_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProject_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmProject_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProject_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 416)
        Me._frmProject_Toolbars_Dock_Area_Bottom.Name = "_frmProject_Toolbars_Dock_Area_Bottom"
        Me._frmProject_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(692, 0)
        Me._frmProject_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        '_frmProject_Toolbars_Dock_Area_Left
        '
        Me._frmProject_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProject_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProject_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmProject_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProject_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmProject_Toolbars_Dock_Area_Left.Name = "_frmProject_Toolbars_Dock_Area_Left"
        Me._frmProject_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 366)
        Me._frmProject_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        '_frmProject_Toolbars_Dock_Area_Right
        '
        Me._frmProject_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProject_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProject_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmProject_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProject_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(692, 50)
        Me._frmProject_Toolbars_Dock_Area_Right.Name = "_frmProject_Toolbars_Dock_Area_Right"
        Me._frmProject_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 366)
        Me._frmProject_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        'frmViewGrid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(692, 416)
        Me.tbrExcel.SetContextMenuUltra(Me, "PopupMenuTool1")
        Me.Controls.Add(Me.frmViewGrid_Fill_Panel)
        Me.Controls.Add(Me._frmProject_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmProject_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmProject_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmProject_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 450)
        Me.Name = "frmViewGrid"
        Me.Text = "Selected Records"
        CType(Me.grdView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbrExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmViewGrid_Fill_Panel.ResumeLayout(False)
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frmViewGrid_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmProject_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProject_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProject_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProject_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
