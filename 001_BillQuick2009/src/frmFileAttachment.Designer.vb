<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileAttachment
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
        Dim TBMerge As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("TBMerge")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutoFit", "")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRemove")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAdd")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAdd")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutoFit", "")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRemove")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("popUpTB")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutoFit", "")
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRemove")
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kAdd")
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Me.gridFileList = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.frmFileAttachment_Fill_Panel = New System.Windows.Forms.Panel
        Me.chkUseSharedFolder = New System.Windows.Forms.CheckBox
        Me._frmFileAttachment_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TB = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmFileAttachment_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmFileAttachment_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.gridFileList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmFileAttachment_Fill_Panel.SuspendLayout()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridFileList
        '
        Me.gridFileList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TB.SetContextMenuUltra(Me.gridFileList, "popUpTB")
        Me.gridFileList.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridFileList.Location = New System.Drawing.Point(3, 4)
        Me.gridFileList.Name = "gridFileList"
        Me.gridFileList.Size = New System.Drawing.Size(498, 176)
        Me.gridFileList.TabIndex = 1
        '
        'frmFileAttachment_Fill_Panel
        '
        Me.frmFileAttachment_Fill_Panel.Controls.Add(Me.chkUseSharedFolder)
        Me.frmFileAttachment_Fill_Panel.Controls.Add(Me.gridFileList)
        Me.frmFileAttachment_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmFileAttachment_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmFileAttachment_Fill_Panel.Location = New System.Drawing.Point(0, 52)
        Me.frmFileAttachment_Fill_Panel.Name = "frmFileAttachment_Fill_Panel"
        Me.frmFileAttachment_Fill_Panel.Size = New System.Drawing.Size(504, 207)
        Me.frmFileAttachment_Fill_Panel.TabIndex = 0
        '
        'chkUseSharedFolder
        '
        Me.chkUseSharedFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUseSharedFolder.Location = New System.Drawing.Point(13, 183)
        Me.chkUseSharedFolder.Name = "chkUseSharedFolder"
        Me.chkUseSharedFolder.Size = New System.Drawing.Size(542, 18)
        Me.chkUseSharedFolder.TabIndex = 2
        Me.chkUseSharedFolder.Text = "When I link files, copy them to the shared folder"
        Me.chkUseSharedFolder.UseVisualStyleBackColor = True
        '
        '_frmFileAttachment_Toolbars_Dock_Area_Left
        '
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 52)
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.Name = "_frmFileAttachment_Toolbars_Dock_Area_Left"
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 207)
        Me._frmFileAttachment_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        '
        'TB
        '
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        TBMerge.DockedColumn = 0
        TBMerge.DockedRow = 0
        TBMerge.FloatingLocation = New System.Drawing.Point(151, 120)
        TBMerge.FloatingSize = New System.Drawing.Size(102, 140)
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        TBMerge.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, StateButtonTool1, ButtonTool12, ButtonTool1, ButtonTool28, ButtonTool4})
        TBMerge.Text = "TBMerge"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {TBMerge})
        Me.TB.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockBottom = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowDockTop = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.TB.ToolbarSettings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        Me.TB.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance18.Image = My.Resources.Resources.Help
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance18
        ButtonTool2.SharedProps.Caption = "&Help"
        Appearance21.Image = My.Resources.Resources.Close
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance21
        ButtonTool3.SharedProps.Caption = "&Close"
        Appearance20.Image = My.Resources.Resources.AddNew
        ButtonTool32.SharedProps.AppearancesSmall.Appearance = Appearance20
        ButtonTool32.SharedProps.Caption = "&Add"
        ButtonTool32.SharedProps.ToolTipText = "Add New Files"
        Appearance19.Image = My.Resources.Resources.AutoFit
        StateButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance19
        StateButtonTool2.SharedProps.Caption = "Auto Fit"
        StateButtonTool2.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        StateButtonTool2.SharedProps.ToolTipText = "AutoFit Columns"
        Appearance1.Image = My.Resources.Resources.Save
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool13.SharedProps.Caption = "Save"
        ButtonTool13.SharedProps.CustomizerCaption = "Save"
        Appearance13.Image = My.Resources.Resources.Delete
        ButtonTool34.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool34.SharedProps.Caption = "Remove"
        ButtonTool34.SharedProps.CustomizerCaption = "Remove"
        ButtonTool34.SharedProps.ToolTipText = "Remove  Link to Selected File(s)"
        PopupMenuTool1.SharedProps.Caption = "popUpTB"
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool44, StateButtonTool3, ButtonTool45, ButtonTool46, ButtonTool47, ButtonTool48})
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool32, StateButtonTool2, ButtonTool13, ButtonTool34, PopupMenuTool1})
        '
        '_frmFileAttachment_Toolbars_Dock_Area_Right
        '
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(504, 52)
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.Name = "_frmFileAttachment_Toolbars_Dock_Area_Right"
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 207)
        Me._frmFileAttachment_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        '
        '_frmFileAttachment_Toolbars_Dock_Area_Top
        '
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.Name = "_frmFileAttachment_Toolbars_Dock_Area_Top"
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(504, 52)
        Me._frmFileAttachment_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        '
        '_frmFileAttachment_Toolbars_Dock_Area_Bottom
        '
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 259)
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.Name = "_frmFileAttachment_Toolbars_Dock_Area_Bottom"
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(504, 0)
        Me._frmFileAttachment_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        '
        'frmFileAttachment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 259)
        Me.Controls.Add(Me.frmFileAttachment_Fill_Panel)
        Me.Controls.Add(Me._frmFileAttachment_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmFileAttachment_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmFileAttachment_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmFileAttachment_Toolbars_Dock_Area_Bottom)
        Me.MinimumSize = New System.Drawing.Size(351, 234)
        Me.Name = "frmFileAttachment"
        Me.ShowIcon = False
        Me.Text = "Link Files"
        CType(Me.gridFileList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmFileAttachment_Fill_Panel.ResumeLayout(False)
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmFileAttachment_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmFileAttachment_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmFileAttachment_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmFileAttachment_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmFileAttachment_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents gridFileList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents chkUseSharedFolder As System.Windows.Forms.CheckBox
End Class
