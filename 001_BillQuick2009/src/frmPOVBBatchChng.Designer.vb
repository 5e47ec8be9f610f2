<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOVBBatchChng
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("kTB")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSpell")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCut")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCopy")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPaste")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kUndo")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRedo")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kBold", "")
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kItalics", "")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kUnderline", "")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kStrikeout", "")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kLeft")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCenter")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRight")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBullet")
        Dim FontListTool1 As Infragistics.Win.UltraWinToolbars.FontListTool = New Infragistics.Win.UltraWinToolbars.FontListTool("kFontList")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("kFontSize")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kBold", "")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kItalics", "")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kUnderline", "")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kStrikeout", "")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim FontListTool2 As Infragistics.Win.UltraWinToolbars.FontListTool = New Infragistics.Win.UltraWinToolbars.FontListTool("kFontList")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ComboBoxTool2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("kFontSize")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSpell")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCut")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCopy")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPaste")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kUndo")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRedo")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kLeft")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kCenter")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRight")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kBullet")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kGridFit")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kSelect")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ok")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kPrint")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSelectAll")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kGridFit")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kBestFit", "")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kAutofit", "")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("kBestFit", "")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("kSelect")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSelectAll")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kUnSelectAll")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kReverseSelect")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kUnSelectAll")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kReverseSelect")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ok")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlChange = New System.Windows.Forms.Panel
        Me.chkSetXtra = New System.Windows.Forms.CheckBox
        Me.chkChMemo = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.optXtraY = New System.Windows.Forms.RadioButton
        Me.optXtraN = New System.Windows.Forms.RadioButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel7_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel7_Fill_Panel_Fill_Panel = New System.Windows.Forms.Panel
        Me.txtMemo = New System.Windows.Forms.RichTextBox
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TBSpell = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel7_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel7_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel7_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel7_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUnits = New System.Windows.Forms.TextBox
        Me.cmbProject = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbItem = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.txtBillRate = New System.Windows.Forms.TextBox
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.chkProj = New System.Windows.Forms.CheckBox
        Me.chkItem = New System.Windows.Forms.CheckBox
        Me.chkDesc = New System.Windows.Forms.CheckBox
        Me.chkRate = New System.Windows.Forms.CheckBox
        Me.chkUnits = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl2_Fill_Panel = New System.Windows.Forms.Panel
        Me.gridTEEL = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TBUnbilledTEEL = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.TB = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.C1Spell1 = New C1.Win.C1Spell.C1Spell
        Me.UltraTabPageControl1.SuspendLayout()
        Me.pnlChange.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel7_Fill_Panel.SuspendLayout()
        Me.Panel7_Fill_Panel_Fill_Panel.SuspendLayout()
        CType(Me.TBSpell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl2_Fill_Panel.SuspendLayout()
        CType(Me.gridTEEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBUnbilledTEEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.pnlChange)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(514, 361)
        '
        'pnlChange
        '
        Me.pnlChange.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlChange.Controls.Add(Me.chkSetXtra)
        Me.pnlChange.Controls.Add(Me.chkChMemo)
        Me.pnlChange.Controls.Add(Me.Panel3)
        Me.pnlChange.Controls.Add(Me.Panel7)
        Me.pnlChange.Controls.Add(Me.GroupBox1)
        Me.pnlChange.Controls.Add(Me.txtUnits)
        Me.pnlChange.Controls.Add(Me.cmbProject)
        Me.pnlChange.Controls.Add(Me.cmbItem)
        Me.pnlChange.Controls.Add(Me.txtBillRate)
        Me.pnlChange.Controls.Add(Me.txtDesc)
        Me.pnlChange.Controls.Add(Me.chkProj)
        Me.pnlChange.Controls.Add(Me.chkItem)
        Me.pnlChange.Controls.Add(Me.chkDesc)
        Me.pnlChange.Controls.Add(Me.chkRate)
        Me.pnlChange.Controls.Add(Me.chkUnits)
        Me.pnlChange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlChange.Location = New System.Drawing.Point(0, 0)
        Me.pnlChange.Name = "pnlChange"
        Me.pnlChange.Size = New System.Drawing.Size(514, 361)
        Me.pnlChange.TabIndex = 45
        '
        'chkSetXtra
        '
        Me.chkSetXtra.BackColor = System.Drawing.Color.Transparent
        Me.chkSetXtra.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSetXtra.Location = New System.Drawing.Point(250, 100)
        Me.chkSetXtra.Name = "chkSetXtra"
        Me.chkSetXtra.Size = New System.Drawing.Size(106, 17)
        Me.chkSetXtra.TabIndex = 47
        Me.chkSetXtra.Text = "Set Xtra Flag to:"
        Me.chkSetXtra.UseVisualStyleBackColor = False
        '
        'chkChMemo
        '
        Me.chkChMemo.BackColor = System.Drawing.Color.Transparent
        Me.chkChMemo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkChMemo.Location = New System.Drawing.Point(6, 101)
        Me.chkChMemo.Name = "chkChMemo"
        Me.chkChMemo.Size = New System.Drawing.Size(122, 14)
        Me.chkChMemo.TabIndex = 22
        Me.chkChMemo.Text = "Change Memo to:"
        Me.chkChMemo.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.optXtraY)
        Me.Panel3.Controls.Add(Me.optXtraN)
        Me.Panel3.Location = New System.Drawing.Point(361, 100)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(130, 20)
        Me.Panel3.TabIndex = 48
        '
        'optXtraY
        '
        Me.optXtraY.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optXtraY.Location = New System.Drawing.Point(21, 2)
        Me.optXtraY.Name = "optXtraY"
        Me.optXtraY.Size = New System.Drawing.Size(48, 16)
        Me.optXtraY.TabIndex = 0
        Me.optXtraY.Text = "True"
        '
        'optXtraN
        '
        Me.optXtraN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optXtraN.Location = New System.Drawing.Point(77, 2)
        Me.optXtraN.Name = "optXtraN"
        Me.optXtraN.Size = New System.Drawing.Size(52, 16)
        Me.optXtraN.TabIndex = 1
        Me.optXtraN.Text = "False"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel7_Fill_Panel)
        Me.Panel7.Controls.Add(Me._Panel7_Toolbars_Dock_Area_Left)
        Me.Panel7.Controls.Add(Me._Panel7_Toolbars_Dock_Area_Right)
        Me.Panel7.Controls.Add(Me._Panel7_Toolbars_Dock_Area_Top)
        Me.Panel7.Controls.Add(Me._Panel7_Toolbars_Dock_Area_Bottom)
        Me.Panel7.Location = New System.Drawing.Point(6, 123)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(479, 148)
        Me.Panel7.TabIndex = 42
        '
        'Panel7_Fill_Panel
        '
        Me.Panel7_Fill_Panel.Controls.Add(Me.Panel7_Fill_Panel_Fill_Panel)
        Me.Panel7_Fill_Panel.Controls.Add(Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left)
        Me.Panel7_Fill_Panel.Controls.Add(Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right)
        Me.Panel7_Fill_Panel.Controls.Add(Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top)
        Me.Panel7_Fill_Panel.Controls.Add(Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom)
        Me.Panel7_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel7_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel7_Fill_Panel.Name = "Panel7_Fill_Panel"
        Me.Panel7_Fill_Panel.Size = New System.Drawing.Size(479, 148)
        Me.Panel7_Fill_Panel.TabIndex = 0
        '
        'Panel7_Fill_Panel_Fill_Panel
        '
        Me.Panel7_Fill_Panel_Fill_Panel.Controls.Add(Me.txtMemo)
        Me.Panel7_Fill_Panel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel7_Fill_Panel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7_Fill_Panel_Fill_Panel.Location = New System.Drawing.Point(0, 28)
        Me.Panel7_Fill_Panel_Fill_Panel.Name = "Panel7_Fill_Panel_Fill_Panel"
        Me.Panel7_Fill_Panel_Fill_Panel.Size = New System.Drawing.Size(479, 120)
        Me.Panel7_Fill_Panel_Fill_Panel.TabIndex = 0
        '
        'txtMemo
        '
        Me.txtMemo.AcceptsTab = True
        Me.txtMemo.AutoWordSelection = True
        Me.txtMemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMemo.DetectUrls = False
        Me.txtMemo.HideSelection = False
        Me.txtMemo.Location = New System.Drawing.Point(3, 4)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(470, 110)
        Me.txtMemo.TabIndex = 22
        Me.txtMemo.Text = ""
        '
        '_Panel7_Fill_Panel_Toolbars_Dock_Area_Left
        '
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 28)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.Name = "_Panel7_Fill_Panel_Toolbars_Dock_Area_Left"
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 120)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBSpell
        '
        'TBSpell
        '
        Me.TBSpell.DesignerFlags = 1
        Me.TBSpell.DockWithinContainer = Me.Panel7_Fill_Panel
        Me.TBSpell.MdiMergeable = False
        Me.TBSpell.ShowFullMenusDelay = 500
        Me.TBSpell.Style = CType(5, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        StateButtonTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        ComboBoxTool1.InstanceProps.Width = 45
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, StateButtonTool1, StateButtonTool2, StateButtonTool3, StateButtonTool4, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, FontListTool1, ComboBoxTool1})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = CType(2, Infragistics.Win.TextPlacement)
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TBSpell.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance1.Image = My.Resources.Resources.Bold16x16
        StateButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance1
        StateButtonTool5.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        Appearance2.Image = My.Resources.Resources.Italics16x16
        StateButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance2
        StateButtonTool6.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlI
        Appearance3.Image = My.Resources.Resources.Underline16x16
        StateButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance3
        StateButtonTool7.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlU
        Appearance4.Image = My.Resources.Resources.StrikeOut16x16
        StateButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance4
        Appearance5.FontData.Name = "Arial"
        FontListTool2.EditAppearance = Appearance5
        ValueListItem1.DataValue = "8"
        ValueListItem1.DisplayText = ""
        ValueListItem2.DataValue = "10"
        ValueListItem2.DisplayText = ""
        ValueListItem3.DataValue = "12"
        ValueListItem3.DisplayText = ""
        ValueListItem4.DataValue = "14"
        ValueListItem4.DisplayText = ""
        ValueListItem5.DataValue = "16"
        ValueListItem5.DisplayText = ""
        ValueListItem6.DataValue = "18"
        ValueListItem6.DisplayText = ""
        ValueListItem7.DataValue = "20"
        ValueListItem7.DisplayText = ""
        ValueListItem8.DataValue = "22"
        ValueListItem8.DisplayText = ""
        ValueListItem9.DataValue = "24"
        ValueListItem9.DisplayText = ""
        ValueListItem10.DataValue = "26"
        ValueListItem10.DisplayText = ""
        ValueListItem11.DataValue = "28"
        ValueListItem11.DisplayText = ""
        ValueListItem12.DataValue = "30"
        ValueListItem12.DisplayText = ""
        ValueList1.ValueListItems.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12})
        ComboBoxTool2.ValueList = ValueList1
        Appearance6.Image = My.Resources.Resources.SpellCheck16x16
        ButtonTool11.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool11.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F7
        Appearance7.Image = My.Resources.Resources.Cut16x16
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance7
        Appearance8.Image = My.Resources.Resources.Copy16x16
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance8
        Appearance9.Image = My.Resources.Resources.Paste16x16
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance9
        ButtonTool14.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Appearance10.Image = My.Resources.Resources.Undo16x16
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance10
        Appearance11.Image = My.Resources.Resources.Redo16x16
        ButtonTool16.SharedProps.AppearancesSmall.Appearance = Appearance11
        Appearance12.Image = My.Resources.Resources.LeftAlign
        ButtonTool17.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool17.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Appearance13.Image = My.Resources.Resources.CenterAlign16x16
        ButtonTool18.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool18.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Appearance14.Image = My.Resources.Resources.RightAlign16x16
        ButtonTool19.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool19.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Appearance15.Image = My.Resources.Resources.Bullets16x16
        ButtonTool20.SharedProps.AppearancesSmall.Appearance = Appearance15
        Me.TBSpell.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool5, StateButtonTool6, StateButtonTool7, StateButtonTool8, FontListTool2, ComboBoxTool2, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20})
        '
        '_Panel7_Fill_Panel_Toolbars_Dock_Area_Right
        '
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(479, 28)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.Name = "_Panel7_Fill_Panel_Toolbars_Dock_Area_Right"
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 120)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBSpell
        '
        '_Panel7_Fill_Panel_Toolbars_Dock_Area_Top
        '
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.Name = "_Panel7_Fill_Panel_Toolbars_Dock_Area_Top"
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(479, 28)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBSpell
        '
        '_Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom
        '
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 148)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.Name = "_Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom"
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(479, 0)
        Me._Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBSpell
        '
        '_Panel7_Toolbars_Dock_Area_Left
        '
        Me._Panel7_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel7_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._Panel7_Toolbars_Dock_Area_Left.Name = "_Panel7_Toolbars_Dock_Area_Left"
        Me._Panel7_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 148)
        '
        '_Panel7_Toolbars_Dock_Area_Right
        '
        Me._Panel7_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel7_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(479, 0)
        Me._Panel7_Toolbars_Dock_Area_Right.Name = "_Panel7_Toolbars_Dock_Area_Right"
        Me._Panel7_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 148)
        '
        '_Panel7_Toolbars_Dock_Area_Top
        '
        Me._Panel7_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel7_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel7_Toolbars_Dock_Area_Top.Name = "_Panel7_Toolbars_Dock_Area_Top"
        Me._Panel7_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(479, 0)
        '
        '_Panel7_Toolbars_Dock_Area_Bottom
        '
        Me._Panel7_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel7_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Panel7_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel7_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel7_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 148)
        Me._Panel7_Toolbars_Dock_Area_Bottom.Name = "_Panel7_Toolbars_Dock_Area_Bottom"
        Me._Panel7_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(479, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmdCancel)
        Me.GroupBox1.Controls.Add(Me.cmdOk)
        Me.GroupBox1.Controls.Add(Me.cmdHelp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 285)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(483, 62)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCancel.Location = New System.Drawing.Point(428, 10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(49, 46)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.Color.Transparent
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.cmdOk.Image = My.Resources.Resources.Ok
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdOk.Location = New System.Drawing.Point(376, 10)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(49, 46)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.Color.Transparent
        Me.cmdHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.cmdHelp.Image = My.Resources.Resources.Help
        Me.cmdHelp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdHelp.Location = New System.Drawing.Point(324, 10)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(49, 46)
        Me.cmdHelp.TabIndex = 11
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(334, 44)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "The values entered will be assigned to selected rows. Only checked items will be " & _
            "modified."
        '
        'txtUnits
        '
        Me.txtUnits.Location = New System.Drawing.Point(385, 14)
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.Size = New System.Drawing.Size(106, 20)
        Me.txtUnits.TabIndex = 8
        Me.txtUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbProject
        '
        Me.cmbProject.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbProject.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbProject.LimitToList = True
        Me.cmbProject.Location = New System.Drawing.Point(121, 14)
        Me.cmbProject.Name = "cmbProject"
        Me.cmbProject.Size = New System.Drawing.Size(167, 20)
        Me.cmbProject.TabIndex = 2
        Me.cmbProject.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmbItem
        '
        Me.cmbItem.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbItem.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbItem.LimitToList = True
        Me.cmbItem.Location = New System.Drawing.Point(121, 42)
        Me.cmbItem.Name = "cmbItem"
        Me.cmbItem.Size = New System.Drawing.Size(167, 20)
        Me.cmbItem.TabIndex = 6
        Me.cmbItem.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtBillRate
        '
        Me.txtBillRate.Location = New System.Drawing.Point(385, 42)
        Me.txtBillRate.Name = "txtBillRate"
        Me.txtBillRate.Size = New System.Drawing.Size(106, 20)
        Me.txtBillRate.TabIndex = 10
        Me.txtBillRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(121, 70)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(370, 20)
        Me.txtDesc.TabIndex = 6
        '
        'chkProj
        '
        Me.chkProj.BackColor = System.Drawing.Color.Transparent
        Me.chkProj.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProj.Location = New System.Drawing.Point(6, 17)
        Me.chkProj.Name = "chkProj"
        Me.chkProj.Size = New System.Drawing.Size(109, 14)
        Me.chkProj.TabIndex = 1
        Me.chkProj.Text = "Project ID to:"
        Me.chkProj.UseVisualStyleBackColor = False
        '
        'chkItem
        '
        Me.chkItem.BackColor = System.Drawing.Color.Transparent
        Me.chkItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkItem.Location = New System.Drawing.Point(6, 45)
        Me.chkItem.Name = "chkItem"
        Me.chkItem.Size = New System.Drawing.Size(109, 14)
        Me.chkItem.TabIndex = 3
        Me.chkItem.Text = "Item ID to:"
        Me.chkItem.UseVisualStyleBackColor = False
        '
        'chkDesc
        '
        Me.chkDesc.BackColor = System.Drawing.Color.Transparent
        Me.chkDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDesc.Location = New System.Drawing.Point(6, 73)
        Me.chkDesc.Name = "chkDesc"
        Me.chkDesc.Size = New System.Drawing.Size(109, 14)
        Me.chkDesc.TabIndex = 5
        Me.chkDesc.Text = "Desc to:"
        Me.chkDesc.UseVisualStyleBackColor = False
        '
        'chkRate
        '
        Me.chkRate.BackColor = System.Drawing.Color.Transparent
        Me.chkRate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRate.Location = New System.Drawing.Point(302, 45)
        Me.chkRate.Name = "chkRate"
        Me.chkRate.Size = New System.Drawing.Size(94, 14)
        Me.chkRate.TabIndex = 9
        Me.chkRate.Text = "Rate to:"
        Me.chkRate.UseVisualStyleBackColor = False
        '
        'chkUnits
        '
        Me.chkUnits.BackColor = System.Drawing.Color.Transparent
        Me.chkUnits.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUnits.Location = New System.Drawing.Point(302, 17)
        Me.chkUnits.Name = "chkUnits"
        Me.chkUnits.Size = New System.Drawing.Size(94, 14)
        Me.chkUnits.TabIndex = 7
        Me.chkUnits.Text = "Units/Hrs to:"
        Me.chkUnits.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraTabPageControl2_Fill_Panel)
        Me.UltraTabPageControl2.Controls.Add(Me._UltraTabPageControl2_Toolbars_Dock_Area_Left)
        Me.UltraTabPageControl2.Controls.Add(Me._UltraTabPageControl2_Toolbars_Dock_Area_Right)
        Me.UltraTabPageControl2.Controls.Add(Me._UltraTabPageControl2_Toolbars_Dock_Area_Top)
        Me.UltraTabPageControl2.Controls.Add(Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(514, 361)
        '
        'UltraTabPageControl2_Fill_Panel
        '
        Me.UltraTabPageControl2_Fill_Panel.Controls.Add(Me.gridTEEL)
        Me.UltraTabPageControl2_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.UltraTabPageControl2_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabPageControl2_Fill_Panel.Location = New System.Drawing.Point(0, 77)
        Me.UltraTabPageControl2_Fill_Panel.Name = "UltraTabPageControl2_Fill_Panel"
        Me.UltraTabPageControl2_Fill_Panel.Size = New System.Drawing.Size(514, 284)
        Me.UltraTabPageControl2_Fill_Panel.TabIndex = 0
        '
        'gridTEEL
        '
        Me.gridTEEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridTEEL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTEEL.Location = New System.Drawing.Point(0, 0)
        Me.gridTEEL.Name = "gridTEEL"
        Me.gridTEEL.Size = New System.Drawing.Size(514, 284)
        Me.gridTEEL.TabIndex = 1
        Me.gridTEEL.UpdateMode = CType(2, Infragistics.Win.UltraWinGrid.UpdateMode)
        '
        '_UltraTabPageControl2_Toolbars_Dock_Area_Left
        '
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 77)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.Name = "_UltraTabPageControl2_Toolbars_Dock_Area_Left"
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 284)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TBUnbilledTEEL
        '
        'TBUnbilledTEEL
        '
        Me.TBUnbilledTEEL.DesignerFlags = 1
        Me.TBUnbilledTEEL.DockWithinContainer = Me.UltraTabPageControl2
        Me.TBUnbilledTEEL.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TBUnbilledTEEL.MdiMergeable = False
        Me.TBUnbilledTEEL.ShowFullMenusDelay = 500
        Me.TBUnbilledTEEL.Style = CType(5, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.FloatingSize = New System.Drawing.Size(330, 138)
        PopupMenuTool1.InstanceProps.IsFirstInGroup = True
        ButtonTool21.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24})
        UltraToolbar2.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar2.Settings.CaptionPlacement = CType(2, Infragistics.Win.TextPlacement)
        UltraToolbar2.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar2.Text = "TB"
        Me.TBUnbilledTEEL.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2})
        Me.TBUnbilledTEEL.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance16.Image = My.Resources.Resources.Help
        ButtonTool25.SharedProps.AppearancesSmall.Appearance = Appearance16
        ButtonTool25.SharedProps.Caption = "&Help"
        ButtonTool25.SharedProps.Category = "Buttons"
        ButtonTool25.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        ButtonTool25.SharedProps.ToolTipText = "Help"
        Appearance17.Image = My.Resources.Resources.PrintReport
        ButtonTool26.SharedProps.AppearancesSmall.Appearance = Appearance17
        ButtonTool26.SharedProps.Caption = "&Print"
        ButtonTool26.SharedProps.Category = "Buttons"
        ButtonTool26.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        ButtonTool26.SharedProps.ToolTipText = "View/Print"
        ButtonTool26.SharedProps.Visible = False
        Appearance18.Image = My.Resources.Resources.AutoFit
        StateButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance18
        StateButtonTool9.SharedProps.Caption = "Auto Fit"
        StateButtonTool9.SharedProps.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        StateButtonTool9.SharedProps.ToolTipText = "Auto Fit Columns"
        Appearance19.Image = My.Resources.Resources.SelectAll
        ButtonTool27.SharedProps.AppearancesSmall.Appearance = Appearance19
        ButtonTool27.SharedProps.Caption = "&Select All"
        ButtonTool27.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        ButtonTool27.SharedProps.ToolTipText = "Select All"
        Appearance20.Image = My.Resources.Resources.Layout
        PopupMenuTool3.SharedProps.AppearancesSmall.Appearance = Appearance20
        PopupMenuTool3.SharedProps.Caption = "Layout"
        PopupMenuTool3.SharedProps.DisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        PopupMenuTool3.SharedProps.ToolTipText = "Arrange Grid Columns"
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool10, StateButtonTool11})
        Appearance21.Image = My.Resources.Resources.BestFit
        StateButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance21
        StateButtonTool12.SharedProps.Caption = "Best Fit"
        Appearance22.Image = My.Resources.Resources.Select1
        PopupMenuTool4.SharedProps.AppearancesSmall.Appearance = Appearance22
        PopupMenuTool4.SharedProps.Caption = "Select"
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool28, ButtonTool29, ButtonTool30})
        Appearance23.Image = My.Resources.Resources.UnSelectAll
        ButtonTool31.SharedProps.AppearancesSmall.Appearance = Appearance23
        ButtonTool31.SharedProps.Caption = "Un Select All"
        Appearance24.Image = My.Resources.Resources.ReverseSelect
        ButtonTool32.SharedProps.AppearancesSmall.Appearance = Appearance24
        ButtonTool32.SharedProps.Caption = "Reverse Select"
        Appearance25.Image = My.Resources.Resources.Ok
        ButtonTool33.SharedProps.AppearancesSmall.Appearance = Appearance25
        ButtonTool33.SharedProps.Caption = "Ok"
        Appearance26.Image = My.Resources.Resources.Cancel
        ButtonTool34.SharedProps.AppearancesSmall.Appearance = Appearance26
        ButtonTool34.SharedProps.Caption = "Cancel"
        Me.TBUnbilledTEEL.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool25, ButtonTool26, StateButtonTool9, ButtonTool27, PopupMenuTool3, StateButtonTool12, PopupMenuTool4, ButtonTool31, ButtonTool32, ButtonTool33, ButtonTool34})
        '
        '_UltraTabPageControl2_Toolbars_Dock_Area_Right
        '
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(514, 77)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.Name = "_UltraTabPageControl2_Toolbars_Dock_Area_Right"
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 284)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TBUnbilledTEEL
        '
        '_UltraTabPageControl2_Toolbars_Dock_Area_Top
        '
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.Name = "_UltraTabPageControl2_Toolbars_Dock_Area_Top"
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(514, 77)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TBUnbilledTEEL
        '
        '_UltraTabPageControl2_Toolbars_Dock_Area_Bottom
        '
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 361)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.Name = "_UltraTabPageControl2_Toolbars_Dock_Area_Bottom"
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(514, 0)
        Me._UltraTabPageControl2_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TBUnbilledTEEL
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(514, 361)
        '
        'TB
        '
        Me.TB.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TB.Controls.Add(Me.UltraTabPageControl1)
        Me.TB.Controls.Add(Me.UltraTabPageControl2)
        Me.TB.Controls.Add(Me.UltraTabPageControl3)
        Me.TB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TB.Location = New System.Drawing.Point(0, 0)
        Me.TB.Name = "TB"
        Me.TB.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TB.Size = New System.Drawing.Size(514, 361)
        Me.TB.Style = CType(8, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.TB.TabIndex = 46
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tab1"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "tab2"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "tab3"
        Me.TB.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(514, 361)
        '
        'C1Spell1
        '
        Me.C1Spell1.CustomDictFiles = Nothing
        Me.C1Spell1.DialogChangedWord = ""
        Me.C1Spell1.DialogProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.C1Spell1.DialogProp.Location = New System.Drawing.Point(0, 0)
        Me.C1Spell1.DialogProp.Title = "Spelling Check"
        Me.C1Spell1.IntegerTag = 0
        Me.C1Spell1.MainDictFile = ""
        Me.C1Spell1.Tag = ""
        Me.C1Spell1.UnderlineColor = System.Drawing.Color.Red
        '
        'frmPOVBBatchChng
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 361)
        Me.Controls.Add(Me.TB)
        Me.Name = "frmPOVBBatchChng"
        Me.ShowInTaskbar = False
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.pnlChange.ResumeLayout(False)
        Me.pnlChange.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7_Fill_Panel.ResumeLayout(False)
        Me.Panel7_Fill_Panel_Fill_Panel.ResumeLayout(False)
        CType(Me.TBSpell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.cmbProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2_Fill_Panel.ResumeLayout(False)
        CType(Me.gridTEEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBUnbilledTEEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlChange As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUnits As System.Windows.Forms.TextBox
    Friend WithEvents cmbProject As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbItem As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents txtBillRate As System.Windows.Forms.TextBox
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents chkProj As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem As System.Windows.Forms.CheckBox
    Friend WithEvents chkDesc As System.Windows.Forms.CheckBox
    Friend WithEvents chkRate As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnits As System.Windows.Forms.CheckBox
    Friend WithEvents TB As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _UltraTabPageControl2_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TBUnbilledTEEL As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _UltraTabPageControl2_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _UltraTabPageControl2_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _UltraTabPageControl2_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridTEEL As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel7_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents txtMemo As System.Windows.Forms.RichTextBox
    Friend WithEvents _Panel7_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel7_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel7_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel7_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Panel7_Fill_Panel_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Panel7_Fill_Panel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TBSpell As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel7_Fill_Panel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel7_Fill_Panel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel7_Fill_Panel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents C1Spell1 As C1.Win.C1Spell.C1Spell
    Friend WithEvents chkChMemo As System.Windows.Forms.CheckBox
    Friend WithEvents chkSetXtra As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optXtraY As System.Windows.Forms.RadioButton
    Friend WithEvents optXtraN As System.Windows.Forms.RadioButton
End Class
