Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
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
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRestore")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kHelp")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kSave")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kRestore")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("kClose")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Label134.Location = New System.Drawing.Point(421, 210)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(125, 2)
        Me.Label134.TabIndex = 35
        Me.UltraComboEditor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem1.DataValue = "ValueListItem0"
        ValueListItem1.DisplayText = "Both Grids and Dropdowns"
        ValueListItem2.DataValue = "ValueListItem1"
        ValueListItem2.DisplayText = "Grids Only"
        ValueListItem3.DataValue = "ValueListItem2"
        ValueListItem3.DisplayText = "Dropdowns Only"
        Me.UltraComboEditor1.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.UltraComboEditor1.Location = New System.Drawing.Point(429, 160)
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(166, 21)
        Me.UltraComboEditor1.TabIndex = 11
        Me.UltraComboEditor1.Text = "Both Grids and Dropdowns"
        Me.Label135.BackColor = System.Drawing.Color.Transparent
        Me.Label135.Location = New System.Drawing.Point(333, 164)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(96, 16)
        Me.Label135.TabIndex = 41
        Me.Label135.Text = "Apply Filters To :"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label136.Location = New System.Drawing.Point(447, 146)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(148, 2)
        Me.Label136.TabIndex = 40
        Me.Label137.BackColor = System.Drawing.Color.Transparent
        Me.Label137.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label137.Location = New System.Drawing.Point(331, 138)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(120, 16)
        Me.Label137.TabIndex = 39
        Me.Label137.Text = "Choose Filter Settings:"
        Me.UltraComboEditor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem4.DataValue = "ValueListItem0"
        ValueListItem4.DisplayText = "0"
        ValueListItem5.DataValue = "ValueListItem1"
        ValueListItem5.DisplayText = "1"
        ValueListItem6.DataValue = "ValueListItem2"
        ValueListItem6.DisplayText = "2"
        ValueListItem7.DataValue = "ValueListItem3"
        ValueListItem7.DisplayText = "3"
        ValueListItem8.DataValue = "ValueListItem4"
        ValueListItem8.DisplayText = "4"
        ValueListItem9.DataValue = "ValueListItem5"
        ValueListItem9.DisplayText = "5"
        ValueListItem10.DataValue = "ValueListItem6"
        ValueListItem10.DisplayText = "6"
        ValueListItem11.DataValue = "ValueListItem7"
        ValueListItem11.DisplayText = "7"
        ValueListItem12.DataValue = "ValueListItem8"
        ValueListItem12.DisplayText = "8"
        ValueListItem13.DataValue = "ValueListItem9"
        ValueListItem13.DisplayText = "9"
        Me.UltraComboEditor2.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13})
        Me.UltraComboEditor2.Location = New System.Drawing.Point(495, 224)
        Me.UltraComboEditor2.Name = "UltraComboEditor2"
        Me.UltraComboEditor2.Size = New System.Drawing.Size(54, 21)
        Me.UltraComboEditor2.TabIndex = 12
        Me.UltraComboEditor2.Text = "2"
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Location = New System.Drawing.Point(355, 228)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(138, 16)
        Me.Label138.TabIndex = 36
        Me.Label138.Text = "No. of digits after decimal :"
        Me.Label139.BackColor = System.Drawing.Color.Transparent
        Me.Label139.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label139.Location = New System.Drawing.Point(333, 202)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(92, 16)
        Me.Label139.TabIndex = 34
        Me.Label139.Text = "Decimal Format:"
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(64, 66)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(70, 20)
        Me.TextBox1.TabIndex = 0
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(461, 74)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(98, 20)
        Me.DateTimePicker1.TabIndex = 9
        Me.DateTimePicker1.Value = New Date(CType(2001, Short), CType(1, Short), CType(6, Short), CType(0, Short), CType(0, Short), CType(0, Short), CType(0, Short))
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label140.Location = New System.Drawing.Point(55, 34)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(170, 2)
        Me.Label140.TabIndex = 20
        Me.Label141.BackColor = System.Drawing.Color.Transparent
        Me.Label141.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label141.Location = New System.Drawing.Point(11, 28)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(46, 16)
        Me.Label141.TabIndex = 21
        Me.Label141.Text = "Interest:"
        Me.Label142.BackColor = System.Drawing.Color.Transparent
        Me.Label142.Location = New System.Drawing.Point(359, 78)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(102, 16)
        Me.Label142.TabIndex = 23
        Me.Label142.Text = "First day of Year is:"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(461, 98)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(98, 20)
        Me.DateTimePicker2.TabIndex = 10
        Me.Label143.BackColor = System.Drawing.Color.Transparent
        Me.Label143.Location = New System.Drawing.Point(359, 102)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(104, 16)
        Me.Label143.TabIndex = 22
        Me.Label143.Text = "Last day of Year is:"
        Me.Label144.BackColor = System.Drawing.Color.Transparent
        Me.Label144.Location = New System.Drawing.Point(66, 50)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(68, 16)
        Me.Label144.TabIndex = 19
        Me.Label144.Text = "% per month"
        Me.Label145.BackColor = System.Drawing.Color.Transparent
        Me.Label145.Location = New System.Drawing.Point(146, 50)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(64, 16)
        Me.Label145.TabIndex = 18
        Me.Label145.Text = "Days After"
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(144, 66)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(66, 20)
        Me.TextBox2.TabIndex = 1
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Location = New System.Drawing.Point(37, 114)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(142, 16)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.Text = "Apply to non-blank rates"
        Me.RadioButton1.UseVisualStyleBackColor = False
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(37, 92)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(142, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Apply to blank/zero rates"
        Me.RadioButton2.UseVisualStyleBackColor = False
        Me.Label146.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label146.Location = New System.Drawing.Point(53, 148)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(84, 2)
        Me.Label146.TabIndex = 16
        Me.Label147.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label147.Location = New System.Drawing.Point(409, 34)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(145, 2)
        Me.Label147.TabIndex = 25
        Me.Label148.BackColor = System.Drawing.Color.Transparent
        Me.Label148.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label148.Location = New System.Drawing.Point(333, 28)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(78, 16)
        Me.Label148.TabIndex = 26
        Me.Label148.Text = "Date Settings:"
        Me.Label149.BackColor = System.Drawing.Color.Transparent
        Me.Label149.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label149.Location = New System.Drawing.Point(11, 142)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(42, 12)
        Me.Label149.TabIndex = 17
        Me.Label149.Text = "Taxes:"
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(64, 196)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(70, 20)
        Me.TextBox3.TabIndex = 6
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(64, 172)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(70, 20)
        Me.TextBox4.TabIndex = 5
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(64, 220)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(70, 20)
        Me.TextBox5.TabIndex = 7
        Me.Label150.BackColor = System.Drawing.Color.Transparent
        Me.Label150.Location = New System.Drawing.Point(66, 156)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(81, 14)
        Me.Label150.TabIndex = 12
        Me.Label150.Text = "Percent (%)"
        Me.Label151.BackColor = System.Drawing.Color.Transparent
        Me.Label151.Location = New System.Drawing.Point(15, 174)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(42, 14)
        Me.Label151.TabIndex = 13
        Me.Label151.Text = "Rate 1:"
        Me.Label152.BackColor = System.Drawing.Color.Transparent
        Me.Label152.Location = New System.Drawing.Point(15, 200)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(42, 14)
        Me.Label152.TabIndex = 14
        Me.Label152.Text = "Rate 2:"
        Me.Label153.BackColor = System.Drawing.Color.Transparent
        Me.Label153.Location = New System.Drawing.Point(15, 222)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(42, 16)
        Me.Label153.TabIndex = 15
        Me.Label153.Text = "Rate 3:"
        Me.ComboBox1.Items.AddRange(New Object() {"SUNDAY", "MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY"})
        Me.ComboBox1.Location = New System.Drawing.Point(461, 52)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(98, 21)
        Me.ComboBox1.TabIndex = 8
        Me.ComboBox1.Text = "SUNDAY"
        Me.Label154.BackColor = System.Drawing.Color.Transparent
        Me.Label154.Location = New System.Drawing.Point(359, 54)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(106, 16)
        Me.Label154.TabIndex = 24
        Me.Label154.Text = "First day of Week is:"
        Me.Label155.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label155.Location = New System.Drawing.Point(161, 264)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(90, 2)
        Me.Label155.TabIndex = 28
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.ComboBox2)
        Me.Panel5.Controls.Add(Me.NumericUpDown1)
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Controls.Add(Me.RadioButton5)
        Me.Panel5.Controls.Add(Me.RadioButton6)
        Me.Panel5.Controls.Add(Me.RadioButton7)
        Me.Panel5.Location = New System.Drawing.Point(27, 272)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(238, 134)
        Me.Panel5.TabIndex = 2
        Me.ComboBox2.Items.AddRange(New Object() {"SUNDAY", "MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY"})
        Me.ComboBox2.Location = New System.Drawing.Point(126, 8)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(94, 21)
        Me.ComboBox2.TabIndex = 1
        Me.ComboBox2.Text = "SUNDAY"
        Me.NumericUpDown1.Location = New System.Drawing.Point(126, 30)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(44, 20)
        Me.NumericUpDown1.TabIndex = 3
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RadioButton3.Location = New System.Drawing.Point(22, 55)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(98, 16)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "On Exit"
        Me.RadioButton4.Location = New System.Drawing.Point(22, 78)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(98, 16)
        Me.RadioButton4.TabIndex = 5
        Me.RadioButton4.Text = "Daily"
        Me.RadioButton5.Location = New System.Drawing.Point(22, 101)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(98, 16)
        Me.RadioButton5.TabIndex = 6
        Me.RadioButton5.Text = "Never"
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(22, 9)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(98, 16)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Weekly On:"
        Me.RadioButton7.Location = New System.Drawing.Point(22, 32)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(106, 16)
        Me.RadioButton7.TabIndex = 2
        Me.RadioButton7.Text = "Monthly On Day:"
        Me._frmSettings_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSettings_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSettings_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSettings_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSettings_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 52)
        Me._frmSettings_Toolbars_Dock_Area_Left.Name = "_frmSettings_Toolbars_Dock_Area_Left"
        Me._frmSettings_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 466)
        Me._frmSettings_Toolbars_Dock_Area_Left.ToolbarsManager = Me.TB
        Me.TB.DesignerFlags = 1
        Me.TB.DockWithinContainer = Me
        Me.TB.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.TB.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.TB.MdiMergeable = False
        Me.TB.ShowFullMenusDelay = 500
        Me.TB.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingSize = New System.Drawing.Size(948, 32)
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool1, ButtonTool2, ButtonTool3})
        UltraToolbar1.Settings.AllowDockLeft = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowDockRight = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.Left
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.TB.ToolbarSettings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance6.Image = Global.BillQuick2009.My.Resources.Resources.Help
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool4.SharedProps.Caption = "&Help"
        ButtonTool4.SharedProps.Category = "Buttons"
        ButtonTool4.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F1
        Appearance3.Image = Global.BillQuick2009.My.Resources.Resources.Save
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool6.SharedProps.Caption = "&Save"
        ButtonTool6.SharedProps.Category = "Buttons"
        ButtonTool6.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Appearance4.Image = Global.BillQuick2009.My.Resources.Resources.Restore
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool7.SharedProps.Caption = "&Restore"
        ButtonTool7.SharedProps.Category = "Buttons"
        Appearance5.Image = Global.BillQuick2009.My.Resources.Resources.Close
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool8.SharedProps.Caption = "&Close"
        ButtonTool8.SharedProps.Category = "Buttons"
        Me.TB.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool6, ButtonTool7, ButtonTool8})
        Me._frmSettings_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSettings_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSettings_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSettings_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSettings_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(869, 52)
        Me._frmSettings_Toolbars_Dock_Area_Right.Name = "_frmSettings_Toolbars_Dock_Area_Right"
        Me._frmSettings_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 466)
        Me._frmSettings_Toolbars_Dock_Area_Right.ToolbarsManager = Me.TB
        Me._frmSettings_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSettings_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSettings_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSettings_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSettings_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSettings_Toolbars_Dock_Area_Top.Name = "_frmSettings_Toolbars_Dock_Area_Top"
        Me._frmSettings_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(869, 52)
        Me._frmSettings_Toolbars_Dock_Area_Top.ToolbarsManager = Me.TB
        Me._frmSettings_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSettings_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSettings_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSettings_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSettings_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 518)
        Me._frmSettings_Toolbars_Dock_Area_Bottom.Name = "_frmSettings_Toolbars_Dock_Area_Bottom"
        Me._frmSettings_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(869, 0)
        Me._frmSettings_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.TB
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(869, 518)
        Me.MnuSet.SetContextMenuUltra(Me, "MnupSet")
        Me.Controls.Add(Me.frmSettings_Fill_Panel)
        Me.Controls.Add(Me._frmSettings_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSettings_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSettings_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSettings_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Global Settings"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.gridForms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.gridForms1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridSample1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl10.PerformLayout()
        CType(Me.cmbDefaultACCOMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultACHOL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultACSICK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultACVAC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.cmbMYOBDayOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.cmbPTDayOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.cmbSBADayOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.cmbQBDayOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.cmdFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDecimal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        CType(Me.cmbDayOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtAutoRuns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        CType(Me.cmbCCCurrency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayPalCurrency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MnuSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettings.ResumeLayout(False)
        Me.frmSettings_Fill_Panel.ResumeLayout(False)
        CType(Me.trvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
