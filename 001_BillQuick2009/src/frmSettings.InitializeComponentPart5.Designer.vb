Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Dim Appearance206 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem46 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem47 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem48 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem49 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem50 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem51 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance207 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem52 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem53 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem54 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem55 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem56 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem57 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MnuSet")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnupSet")
        Dim MnuSetManager_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MnupSet")
        Dim HelpW As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Help")
        Dim RestoreClose As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restore")
        Dim SaveClose As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim CloseClose As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim HlpSetY As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Help")
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim RestoreSetX As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restore")
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SaveSetX As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CloseSetX As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance235 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab53 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab54 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab55 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab56 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab57 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab58 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab59 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab60 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab61 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab52 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance243 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTreeNode47 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode48 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode49 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode50 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode51 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode52 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode53 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode54 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode55 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim UltraTreeNode46 As Infragistics.Win.UltraWinTree.UltraTreeNode = New Infragistics.Win.UltraWinTree.UltraTreeNode
        Dim Override As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override
        Dim Appearance245 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance253 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.chkPreprintStatement.Location = New System.Drawing.Point(370, 93)
        Me.chkPreprintStatement.Name = "chkPreprintStatement"
        Me.chkPreprintStatement.Size = New System.Drawing.Size(190, 17)
        Me.chkPreprintStatement.TabIndex = 9
        Me.chkPreprintStatement.Text = "Print Statement for posted invoices"
        Me.ToolTipSYS.SetToolTip(Me.chkPreprintStatement, "Applies to Invoices")
        Me.chkPreprintStatement.UseVisualStyleBackColor = False
        '
        'chkVoidInvoice
        '
        Me.chkVoidInvoice.BackColor = System.Drawing.Color.Transparent
        Me.chkVoidInvoice.Location = New System.Drawing.Point(6, 142)
        Me.chkVoidInvoice.Name = "chkVoidInvoice"
        Me.chkVoidInvoice.Size = New System.Drawing.Size(243, 18)
        Me.chkVoidInvoice.TabIndex = 5
        Me.chkVoidInvoice.Text = "Void Invoices/Payments on Deletion"
        Me.ToolTipSYS.SetToolTip(Me.chkVoidInvoice, "Applies to Invoices")
        Me.chkVoidInvoice.UseVisualStyleBackColor = False
        '
        'chkAutoApplyRetainer
        '
        Me.chkAutoApplyRetainer.AutoSize = True
        Me.chkAutoApplyRetainer.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoApplyRetainer.Location = New System.Drawing.Point(370, 67)
        Me.chkAutoApplyRetainer.Name = "chkAutoApplyRetainer"
        Me.chkAutoApplyRetainer.Size = New System.Drawing.Size(120, 17)
        Me.chkAutoApplyRetainer.TabIndex = 8
        Me.chkAutoApplyRetainer.Text = "Auto Apply Retainer"
        Me.ToolTipSYS.SetToolTip(Me.chkAutoApplyRetainer, "Applies to Billing Review ")
        Me.chkAutoApplyRetainer.UseVisualStyleBackColor = False
        '
        'chkBillingThrough
        '
        Me.chkBillingThrough.AutoSize = True
        Me.chkBillingThrough.BackColor = System.Drawing.Color.Transparent
        Me.chkBillingThrough.Location = New System.Drawing.Point(370, 19)
        Me.chkBillingThrough.Name = "chkBillingThrough"
        Me.chkBillingThrough.Size = New System.Drawing.Size(184, 17)
        Me.chkBillingThrough.TabIndex = 7
        Me.chkBillingThrough.Text = "Show Billing Through on Invoices"
        Me.ToolTipSYS.SetToolTip(Me.chkBillingThrough, "Applies to Billing Review From and To Dates")
        Me.chkBillingThrough.UseVisualStyleBackColor = False
        '
        'chkContractAmounttax
        '
        Me.chkContractAmounttax.BackColor = System.Drawing.Color.Transparent
        Me.chkContractAmounttax.Checked = True
        Me.chkContractAmounttax.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkContractAmounttax.Location = New System.Drawing.Point(6, 19)
        Me.chkContractAmounttax.Name = "chkContractAmounttax"
        Me.chkContractAmounttax.Size = New System.Drawing.Size(306, 18)
        Me.chkContractAmounttax.TabIndex = 0
        Me.chkContractAmounttax.Text = "Contract Amount Includes Taxes"
        Me.ToolTipSYS.SetToolTip(Me.chkContractAmounttax, "Applies to Billing Review when user updates Percent Complete value.")
        Me.chkContractAmounttax.UseVisualStyleBackColor = False
        '
        'ToMemo2CheckBox
        '
        Me.ToMemo2CheckBox.AutoSize = True
        Me.ToMemo2CheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ToMemo2CheckBox.Location = New System.Drawing.Point(370, 43)
        Me.ToMemo2CheckBox.Name = "ToMemo2CheckBox"
        Me.ToMemo2CheckBox.Size = New System.Drawing.Size(245, 17)
        Me.ToMemo2CheckBox.TabIndex = 6
        Me.ToMemo2CheckBox.Text = "Show Project Memo on Invoices at the Bottom"
        Me.ToolTipSYS.SetToolTip(Me.ToMemo2CheckBox, "Applies to Billing Review when user updates Percent Complete value.")
        Me.ToMemo2CheckBox.UseVisualStyleBackColor = False
        '
        'chkQBDelete
        '
        Me.chkQBDelete.BackColor = System.Drawing.Color.Transparent
        Me.chkQBDelete.Location = New System.Drawing.Point(6, 91)
        Me.chkQBDelete.Name = "chkQBDelete"
        Me.chkQBDelete.Size = New System.Drawing.Size(366, 20)
        Me.chkQBDelete.TabIndex = 3
        Me.chkQBDelete.Text = "Delete Records in QuickBooks When Deleted in BillQuick"
        Me.chkQBDelete.UseVisualStyleBackColor = False
        '
        'WUDReverseCheckBox
        '
        Me.WUDReverseCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.WUDReverseCheckBox.Checked = True
        Me.WUDReverseCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WUDReverseCheckBox.Location = New System.Drawing.Point(6, 67)
        Me.WUDReverseCheckBox.Name = "WUDReverseCheckBox"
        Me.WUDReverseCheckBox.Size = New System.Drawing.Size(363, 18)
        Me.WUDReverseCheckBox.TabIndex = 2
        Me.WUDReverseCheckBox.Text = "Reverse Write-Up/ Write-Down when Invoice reversed"
        Me.ToolTipSYS.SetToolTip(Me.WUDReverseCheckBox, "Applies to Billing Review when user updates Percent Complete value.")
        Me.WUDReverseCheckBox.UseVisualStyleBackColor = False
        '
        'chkAutoComplete
        '
        Me.chkAutoComplete.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoComplete.Location = New System.Drawing.Point(6, 43)
        Me.chkAutoComplete.Name = "chkAutoComplete"
        Me.chkAutoComplete.Size = New System.Drawing.Size(306, 18)
        Me.chkAutoComplete.TabIndex = 1
        Me.chkAutoComplete.Text = "Mark Projects Completed When Billed 100%"
        Me.chkAutoComplete.UseVisualStyleBackColor = False
        '
        'ChkHideLocation
        '
        Me.ChkHideLocation.BackColor = System.Drawing.Color.Transparent
        Me.ChkHideLocation.Location = New System.Drawing.Point(6, 117)
        Me.ChkHideLocation.Name = "ChkHideLocation"
        Me.ChkHideLocation.Size = New System.Drawing.Size(351, 18)
        Me.ChkHideLocation.TabIndex = 4
        Me.ChkHideLocation.Text = "Do Not Display Database Location in Status Bar"
        Me.ChkHideLocation.UseVisualStyleBackColor = False
        '
        'txtMETCeiling
        '
        Me.txtMETCeiling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMETCeiling.Location = New System.Drawing.Point(483, 111)
        Me.txtMETCeiling.Name = "txtMETCeiling"
        Me.txtMETCeiling.Size = New System.Drawing.Size(54, 20)
        Me.txtMETCeiling.TabIndex = 20
        Me.txtMETCeiling.Text = "0"
        '
        'lblMETCT
        '
        Me.lblMETCT.BackColor = System.Drawing.Color.Transparent
        Me.lblMETCT.Location = New System.Drawing.Point(283, 115)
        Me.lblMETCT.Name = "lblMETCT"
        Me.lblMETCT.Size = New System.Drawing.Size(194, 14)
        Me.lblMETCT.TabIndex = 19
        Me.lblMETCT.Text = "Main Expense Tax :"
        Me.lblMETCT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSTCT
        '
        Me.lblMSTCT.BackColor = System.Drawing.Color.Transparent
        Me.lblMSTCT.Location = New System.Drawing.Point(283, 141)
        Me.lblMSTCT.Name = "lblMSTCT"
        Me.lblMSTCT.Size = New System.Drawing.Size(194, 14)
        Me.lblMSTCT.TabIndex = 21
        Me.lblMSTCT.Text = "Main Service Tax :"
        Me.lblMSTCT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMSTCeiling
        '
        Me.txtMSTCeiling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMSTCeiling.Location = New System.Drawing.Point(483, 137)
        Me.txtMSTCeiling.Name = "txtMSTCeiling"
        Me.txtMSTCeiling.Size = New System.Drawing.Size(54, 20)
        Me.txtMSTCeiling.TabIndex = 22
        Me.txtMSTCeiling.Text = "0"
        '
        'Label127
        '
        Me.Label127.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label127.Location = New System.Drawing.Point(373, 98)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(264, 2)
        Me.Label127.TabIndex = 15
        '
        'cmbFontList
        '
        Me.cmbFontList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFontList.Location = New System.Drawing.Point(77, 198)
        Me.cmbFontList.Name = "cmbFontList"
        Me.cmbFontList.Size = New System.Drawing.Size(182, 21)
        Me.cmbFontList.TabIndex = 28
        '
        'cmdCreate
        '
        Me.cmdCreate.BackColor = System.Drawing.Color.Transparent
        Me.cmdCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreate.Image = My.Resources.Resources.NewFolder28x27
        Me.cmdCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCreate.Location = New System.Drawing.Point(557, 226)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(75, 28)
        Me.cmdCreate.TabIndex = 31
        Me.cmdCreate.Text = "Create"
        Me.cmdCreate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipSYS.SetToolTip(Me.cmdCreate, "Create Folder")
        Me.cmdCreate.UseVisualStyleBackColor = False
        Me.cmdCreate.Visible = False
        '
        'txtAutoFolder
        '
        Me.txtAutoFolder.BackColor = System.Drawing.Color.GhostWhite
        Me.txtAutoFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoFolder.Location = New System.Drawing.Point(312, 198)
        Me.txtAutoFolder.Name = "txtAutoFolder"
        Me.txtAutoFolder.ReadOnly = True
        Me.txtAutoFolder.Size = New System.Drawing.Size(319, 20)
        Me.txtAutoFolder.TabIndex = 29
        Me.txtAutoFolder.Visible = False
        '
        'cmbFontSize
        '
        Me.cmbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "30"})
        Me.cmbFontSize.Location = New System.Drawing.Point(25, 198)
        Me.cmbFontSize.Name = "cmbFontSize"
        Me.cmbFontSize.Size = New System.Drawing.Size(46, 21)
        Me.cmbFontSize.TabIndex = 27
        '
        'chkMemoFont
        '
        Me.chkMemoFont.BackColor = System.Drawing.Color.Transparent
        Me.chkMemoFont.Location = New System.Drawing.Point(16, 229)
        Me.chkMemoFont.Name = "chkMemoFont"
        Me.chkMemoFont.Size = New System.Drawing.Size(265, 25)
        Me.chkMemoFont.TabIndex = 30
        Me.chkMemoFont.Text = "Do not allow users to change Memo Font "
        Me.chkMemoFont.UseVisualStyleBackColor = False
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.Location = New System.Drawing.Point(143, 188)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(114, 2)
        Me.Label51.TabIndex = 24
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label50.Location = New System.Drawing.Point(7, 178)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(142, 16)
        Me.Label50.TabIndex = 23
        Me.Label50.Text = "Default Font for Memo Box:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdApplyTaxes
        '
        Me.cmdApplyTaxes.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdApplyTaxes.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdApplyTaxes.Image = My.Resources.Resources.ApplyNow
        Me.cmdApplyTaxes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdApplyTaxes.Location = New System.Drawing.Point(569, 38)
        Me.cmdApplyTaxes.Name = "cmdApplyTaxes"
        Me.cmdApplyTaxes.Size = New System.Drawing.Size(49, 44)
        Me.cmdApplyTaxes.TabIndex = 11
        Me.cmdApplyTaxes.Text = "A&pply"
        Me.cmdApplyTaxes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTipSYS.SetToolTip(Me.cmdApplyTaxes, "Click to apply setting to existing data")
        Me.cmdApplyTaxes.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label45.Location = New System.Drawing.Point(347, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(290, 2)
        Me.Label45.TabIndex = 3
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label46.Location = New System.Drawing.Point(281, 10)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(70, 16)
        Me.Label46.TabIndex = 2
        Me.Label46.Text = "Apply Taxes:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMET
        '
        Me.txtMET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMET.Location = New System.Drawing.Point(483, 32)
        Me.txtMET.Name = "txtMET"
        Me.txtMET.Size = New System.Drawing.Size(54, 20)
        Me.txtMET.TabIndex = 8
        Me.txtMET.Text = "0"
        Me.ToolTipSYS.SetToolTip(Me.txtMET, "Global value should be specified in the Company screen. " & vbCrLf & "This value is used for " & _
                "update only when you click on the Apply button.")
        '
        'lblMETAT
        '
        Me.lblMETAT.BackColor = System.Drawing.Color.Transparent
        Me.lblMETAT.Location = New System.Drawing.Point(283, 38)
        Me.lblMETAT.Name = "lblMETAT"
        Me.lblMETAT.Size = New System.Drawing.Size(194, 14)
        Me.lblMETAT.TabIndex = 7
        Me.lblMETAT.Text = "Main Expense Tax:"
        Me.lblMETAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSTAT
        '
        Me.lblMSTAT.BackColor = System.Drawing.Color.Transparent
        Me.lblMSTAT.Location = New System.Drawing.Point(283, 64)
        Me.lblMSTAT.Name = "lblMSTAT"
        Me.lblMSTAT.Size = New System.Drawing.Size(194, 14)
        Me.lblMSTAT.TabIndex = 9
        Me.lblMSTAT.Text = "Main Service Tax:"
        Me.lblMSTAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMST
        '
        Me.txtMST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMST.Location = New System.Drawing.Point(483, 60)
        Me.txtMST.Name = "txtMST"
        Me.txtMST.Size = New System.Drawing.Size(54, 20)
        Me.txtMST.TabIndex = 10
        Me.txtMST.Text = "0"
        Me.ToolTipSYS.SetToolTip(Me.txtMST, "Global value should be specified in the Company screen. " & vbCrLf & "This value is used for " & _
                "update only when you click on the Apply button." & vbCrLf)
        '
        'chkTETax1
        '
        Me.chkTETax1.BackColor = System.Drawing.Color.Transparent
        Me.chkTETax1.Location = New System.Drawing.Point(55, 32)
        Me.chkTETax1.Name = "chkTETax1"
        Me.chkTETax1.Size = New System.Drawing.Size(102, 16)
        Me.chkTETax1.TabIndex = 4
        Me.chkTETax1.Text = "Hide Tax 1 field"
        Me.chkTETax1.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Location = New System.Drawing.Point(167, 18)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(90, 2)
        Me.Label39.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label40.Location = New System.Drawing.Point(3, 10)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(167, 16)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Time Card Hide Tax Fields:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkTETax2
        '
        Me.chkTETax2.BackColor = System.Drawing.Color.Transparent
        Me.chkTETax2.Location = New System.Drawing.Point(55, 53)
        Me.chkTETax2.Name = "chkTETax2"
        Me.chkTETax2.Size = New System.Drawing.Size(102, 16)
        Me.chkTETax2.TabIndex = 5
        Me.chkTETax2.Text = "Hide Tax 2 field"
        Me.chkTETax2.UseVisualStyleBackColor = False
        '
        'chkTETax3
        '
        Me.chkTETax3.BackColor = System.Drawing.Color.Transparent
        Me.chkTETax3.Location = New System.Drawing.Point(55, 74)
        Me.chkTETax3.Name = "chkTETax3"
        Me.chkTETax3.Size = New System.Drawing.Size(106, 16)
        Me.chkTETax3.TabIndex = 6
        Me.chkTETax3.Text = "Hide Tax 3 field"
        Me.chkTETax3.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label42.Location = New System.Drawing.Point(167, 101)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(90, 2)
        Me.Label42.TabIndex = 13
        '
        'chkELTax2
        '
        Me.chkELTax2.BackColor = System.Drawing.Color.Transparent
        Me.chkELTax2.Location = New System.Drawing.Point(55, 136)
        Me.chkELTax2.Name = "chkELTax2"
        Me.chkELTax2.Size = New System.Drawing.Size(110, 16)
        Me.chkELTax2.TabIndex = 17
        Me.chkELTax2.Text = "Hide Tax 2 field"
        Me.chkELTax2.UseVisualStyleBackColor = False
        '
        'chkELTax3
        '
        Me.chkELTax3.BackColor = System.Drawing.Color.Transparent
        Me.chkELTax3.Location = New System.Drawing.Point(55, 159)
        Me.chkELTax3.Name = "chkELTax3"
        Me.chkELTax3.Size = New System.Drawing.Size(110, 16)
        Me.chkELTax3.TabIndex = 18
        Me.chkELTax3.Text = "Hide Tax 3 field"
        Me.chkELTax3.UseVisualStyleBackColor = False
        '
        'chkELTax1
        '
        Me.chkELTax1.BackColor = System.Drawing.Color.Transparent
        Me.chkELTax1.Location = New System.Drawing.Point(55, 113)
        Me.chkELTax1.Name = "chkELTax1"
        Me.chkELTax1.Size = New System.Drawing.Size(110, 16)
        Me.chkELTax1.TabIndex = 16
        Me.chkELTax1.Text = "Hide Tax 1 field"
        Me.chkELTax1.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label41.Location = New System.Drawing.Point(3, 91)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(167, 16)
        Me.Label41.TabIndex = 12
        Me.Label41.Text = "Expense Log Hide Tax Fields:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label43.Location = New System.Drawing.Point(281, 91)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(98, 16)
        Me.Label43.TabIndex = 14
        Me.Label43.Tag = ""
        Me.Label43.Text = "Ceiling for Taxes :"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.lblccSignup)
        Me.UltraTabPageControl8.Controls.Add(Me.txtCCAccountPwd)
        Me.UltraTabPageControl8.Controls.Add(Me.Label88)
        Me.UltraTabPageControl8.Controls.Add(Me.txtCCAccountID)
        Me.UltraTabPageControl8.Controls.Add(Me.Label87)
        Me.UltraTabPageControl8.Controls.Add(Me.Label37)
        Me.UltraTabPageControl8.Controls.Add(Me.txtCCAccountEmail)
        Me.UltraTabPageControl8.Controls.Add(Me.Label76)
        Me.UltraTabPageControl8.Controls.Add(Me.txtCCWebLink)
        Me.UltraTabPageControl8.Controls.Add(Me.Label77)
        Me.UltraTabPageControl8.Controls.Add(Me.chkShowCCOnInvoices)
        Me.UltraTabPageControl8.Controls.Add(Me.cmbCCCurrency)
        Me.UltraTabPageControl8.Controls.Add(Me.Label111)
        Me.UltraTabPageControl8.Controls.Add(Me.txtPayPalAccountEmail)
        Me.UltraTabPageControl8.Controls.Add(Me.Label94)
        Me.UltraTabPageControl8.Controls.Add(Me.txtPayPalWebLink)
        Me.UltraTabPageControl8.Controls.Add(Me.Label90)
        Me.UltraTabPageControl8.Controls.Add(Me.chkShowPayPalOnInvoices)
        Me.UltraTabPageControl8.Controls.Add(Me.lblPayPal)
        Me.UltraTabPageControl8.Controls.Add(Me.cmbPayPalCurrency)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(657, 432)
        '
        'lblccSignup
        '
        Me.lblccSignup.BackColor = System.Drawing.Color.Transparent
        Me.lblccSignup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblccSignup.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblccSignup.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblccSignup.Image = CType(resources.GetObject("lblccSignup.Image"), System.Drawing.Image)
        Me.lblccSignup.Location = New System.Drawing.Point(384, 153)
        Me.lblccSignup.Name = "lblccSignup"
        Me.lblccSignup.Size = New System.Drawing.Size(213, 100)
        Me.lblccSignup.TabIndex = 12
        '
        'txtCCAccountPwd
        '
        Me.txtCCAccountPwd.Location = New System.Drawing.Point(177, 204)
        Me.txtCCAccountPwd.Name = "txtCCAccountPwd"
        Me.txtCCAccountPwd.PasswordChar = "*"c
        Me.txtCCAccountPwd.Size = New System.Drawing.Size(192, 20)
        Me.txtCCAccountPwd.TabIndex = 9
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Location = New System.Drawing.Point(60, 205)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(114, 16)
        Me.Label88.TabIndex = 8
        Me.Label88.Text = "Account Password: "
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCCAccountID
        '
        Me.txtCCAccountID.Location = New System.Drawing.Point(177, 178)
        Me.txtCCAccountID.Name = "txtCCAccountID"
        Me.txtCCAccountID.Size = New System.Drawing.Size(192, 20)
        Me.txtCCAccountID.TabIndex = 7
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Location = New System.Drawing.Point(60, 179)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(114, 16)
        Me.Label87.TabIndex = 6
        Me.Label87.Text = "Account ID: "
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(60, 234)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(114, 16)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "Currency : "
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCCAccountEmail
        '
        Me.txtCCAccountEmail.Location = New System.Drawing.Point(177, 146)
        Me.txtCCAccountEmail.Name = "txtCCAccountEmail"
        Me.txtCCAccountEmail.Size = New System.Drawing.Size(192, 20)
        Me.txtCCAccountEmail.TabIndex = 5
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Location = New System.Drawing.Point(60, 148)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(114, 16)
        Me.Label76.TabIndex = 4
        Me.Label76.Text = "Account Email : "
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCCWebLink
        '
        Me.txtCCWebLink.Location = New System.Drawing.Point(177, 114)
        Me.txtCCWebLink.Name = "txtCCWebLink"
        Me.txtCCWebLink.Size = New System.Drawing.Size(420, 20)
        Me.txtCCWebLink.TabIndex = 3
        Me.txtCCWebLink.Text = "https://pay1.plugnpay.com/payment/pay.cgi?"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Location = New System.Drawing.Point(60, 116)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(114, 16)
        Me.Label77.TabIndex = 2
        Me.Label77.Text = "Innovative Web Link : "
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkShowCCOnInvoices
        '
        Me.chkShowCCOnInvoices.BackColor = System.Drawing.Color.Transparent
        Me.chkShowCCOnInvoices.Location = New System.Drawing.Point(177, 88)
        Me.chkShowCCOnInvoices.Name = "chkShowCCOnInvoices"
        Me.chkShowCCOnInvoices.Size = New System.Drawing.Size(404, 20)
        Me.chkShowCCOnInvoices.TabIndex = 1
        Me.chkShowCCOnInvoices.Text = "Yes, include the Innovative Merchant Solutions link on invoices."
        Me.chkShowCCOnInvoices.UseVisualStyleBackColor = False
        '
        'cmbCCCurrency
        '
        Appearance206.BackColor = System.Drawing.Color.White
        Me.cmbCCCurrency.Appearance = Appearance206
        Me.cmbCCCurrency.BackColor = System.Drawing.Color.White
        Me.cmbCCCurrency.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbCCCurrency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem46.DataValue = "AUD"
        ValueListItem46.DisplayText = "Australian Dollar"
        ValueListItem47.DataValue = "CAD"
        ValueListItem47.DisplayText = "Canadian Dollar"
        ValueListItem48.DataValue = "EUR"
        ValueListItem48.DisplayText = "Euro"
        ValueListItem49.DataValue = "GBP"
        ValueListItem49.DisplayText = "Pound Sterling"
        ValueListItem50.DataValue = "USD"
        ValueListItem50.DisplayText = "US Dollar"
        ValueListItem51.DataValue = "JPY"
        ValueListItem51.DisplayText = "Yen"
        Me.cmbCCCurrency.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem46, ValueListItem47, ValueListItem48, ValueListItem49, ValueListItem50, ValueListItem51})
        Me.cmbCCCurrency.Location = New System.Drawing.Point(177, 232)
        Me.cmbCCCurrency.Name = "cmbCCCurrency"
        Me.cmbCCCurrency.Size = New System.Drawing.Size(192, 21)
        Me.cmbCCCurrency.TabIndex = 11
        Me.cmbCCCurrency.Text = "USD"
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Location = New System.Drawing.Point(60, 360)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(114, 16)
        Me.Label111.TabIndex = 18
        Me.Label111.Text = "Currency : "
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayPalAccountEmail
        '
        Me.txtPayPalAccountEmail.Location = New System.Drawing.Point(177, 326)
        Me.txtPayPalAccountEmail.Name = "txtPayPalAccountEmail"
        Me.txtPayPalAccountEmail.Size = New System.Drawing.Size(192, 20)
        Me.txtPayPalAccountEmail.TabIndex = 17
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Location = New System.Drawing.Point(60, 328)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(114, 16)
        Me.Label94.TabIndex = 16
        Me.Label94.Text = "Account Email : "
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayPalWebLink
        '
        Me.txtPayPalWebLink.Location = New System.Drawing.Point(177, 294)
        Me.txtPayPalWebLink.Name = "txtPayPalWebLink"
        Me.txtPayPalWebLink.Size = New System.Drawing.Size(420, 20)
        Me.txtPayPalWebLink.TabIndex = 15
        Me.txtPayPalWebLink.Text = "https://www.paypal.com/cgi-bin/webscr?cmd=_xclick"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.Location = New System.Drawing.Point(60, 296)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(114, 16)
        Me.Label90.TabIndex = 14
        Me.Label90.Text = "PayPal Web Link : "
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkShowPayPalOnInvoices
        '
        Me.chkShowPayPalOnInvoices.BackColor = System.Drawing.Color.Transparent
        Me.chkShowPayPalOnInvoices.Location = New System.Drawing.Point(177, 269)
        Me.chkShowPayPalOnInvoices.Name = "chkShowPayPalOnInvoices"
        Me.chkShowPayPalOnInvoices.Size = New System.Drawing.Size(404, 20)
        Me.chkShowPayPalOnInvoices.TabIndex = 13
        Me.chkShowPayPalOnInvoices.Text = "Yes, include the PayPal link on invoices."
        Me.chkShowPayPalOnInvoices.UseVisualStyleBackColor = False
        '
        'lblPayPal
        '
        Me.lblPayPal.BackColor = System.Drawing.Color.Transparent
        Me.lblPayPal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayPal.Location = New System.Drawing.Point(35, 16)
        Me.lblPayPal.Name = "lblPayPal"
        Me.lblPayPal.Size = New System.Drawing.Size(585, 60)
        Me.lblPayPal.TabIndex = 0
        Me.lblPayPal.Text = resources.GetString("lblPayPal.Text")
        '
        'cmbPayPalCurrency
        '
        Appearance207.BackColor = System.Drawing.Color.White
        Me.cmbPayPalCurrency.Appearance = Appearance207
        Me.cmbPayPalCurrency.BackColor = System.Drawing.Color.White
        Me.cmbPayPalCurrency.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2007
        Me.cmbPayPalCurrency.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem52.DataValue = "AUD"
        ValueListItem52.DisplayText = "Australian Dollar"
        ValueListItem53.DataValue = "CAD"
        ValueListItem53.DisplayText = "Canadian Dollars"
        ValueListItem54.DataValue = "EUR"
        ValueListItem54.DisplayText = "Euro"
        ValueListItem55.DataValue = "GBP"
        ValueListItem55.DisplayText = "Pound Steerling"
        ValueListItem56.DataValue = "USD"
        ValueListItem56.DisplayText = "U.S. Dollar"
        ValueListItem57.DataValue = "JPY"
        ValueListItem57.DisplayText = "Yen"
        Me.cmbPayPalCurrency.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem52, ValueListItem53, ValueListItem54, ValueListItem55, ValueListItem56, ValueListItem57})
        Me.cmbPayPalCurrency.Location = New System.Drawing.Point(177, 358)
        Me.cmbPayPalCurrency.Name = "cmbPayPalCurrency"
        Me.cmbPayPalCurrency.Size = New System.Drawing.Size(192, 21)
        Me.cmbPayPalCurrency.TabIndex = 19
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.ApplyNow
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(181, 92)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 40)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Apply"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTipSYS.SetToolTip(Me.Button1, "Click to apply setting to existing data")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label156
        '
        Me.Label156.BackColor = System.Drawing.Color.Transparent
        Me.Label156.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label156.Location = New System.Drawing.Point(11, 254)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(158, 18)
        Me.Label156.TabIndex = 27
        Me.Label156.Text = "Application Backup Reminder:"
        Me.ToolTipSYS.SetToolTip(Me.Label156, "Application(BillQuick) Backup Reminder")
        '
        'MnuSet
        '
        Me.MnuSet.DesignerFlags = 1
        Me.MnuSet.ImageSizeSmall = New System.Drawing.Size(24, 24)
        Me.MnuSet.ShowFullMenusDelay = 500
        Me.MnuSet.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2007
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        PopupMenuTool1.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        UltraToolbar2.Text = "MnuSet"
        UltraToolbar2.Visible = False
        Me.MnuSet.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2})
        MnuSetManager_Toolbars_Dock_Area_Left.SharedProps.Caption = "MnupSet"
        RestoreClose.InstanceProps.IsFirstInGroup = True
        SaveClose.InstanceProps.IsFirstInGroup = True
        CloseClose.InstanceProps.IsFirstInGroup = True
        MnuSetManager_Toolbars_Dock_Area_Left.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {HelpW, RestoreClose, SaveClose, CloseClose})
        Appearance167.Image = My.Resources.Resources.Help
        HlpSetY.SharedProps.AppearancesSmall.Appearance = Appearance167
        HlpSetY.SharedProps.Caption = "&Help"
        HlpSetY.SharedProps.Visible = False
        Appearance168.Image = My.Resources.Resources.Restore
        RestoreSetX.SharedProps.AppearancesSmall.Appearance = Appearance168
        RestoreSetX.SharedProps.Caption = "&Restore"
        Appearance175.Image = My.Resources.Resources.Save
        SaveSetX.SharedProps.AppearancesSmall.Appearance = Appearance175
        SaveSetX.SharedProps.Caption = "&Save"
        Appearance235.Image = My.Resources.Resources.Close
        CloseSetX.SharedProps.AppearancesSmall.Appearance = Appearance235
        CloseSetX.SharedProps.Caption = "&Close"
        Me.MnuSet.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {MnuSetManager_Toolbars_Dock_Area_Left, HlpSetY, RestoreSetX, SaveSetX, CloseSetX})
        '
        'tabSettings
        '
        Me.tabSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabSettings.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl2)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl3)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl4)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl5)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl6)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl7)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl8)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl9)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl10)
        Me.tabSettings.Controls.Add(Me.UltraTabPageControl1)
        Me.tabSettings.Location = New System.Drawing.Point(207, 4)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabSettings.Size = New System.Drawing.Size(659, 455)
        Me.tabSettings.TabIndex = 0
        Me.tabSettings.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowFixed
        UltraTab53.Key = "Display"
        UltraTab53.TabPage = Me.UltraTabPageControl1
        UltraTab53.Tag = "478"
        UltraTab53.Text = "Grid"
        UltraTab54.Key = "Display 2"
        UltraTab54.TabPage = Me.UltraTabPageControl2
        UltraTab54.Tag = "479"
        UltraTab54.Text = "Dropdown"
        UltraTab55.Key = "Time/Exp"
        UltraTab55.TabPage = Me.UltraTabPageControl3
        UltraTab55.Tag = "555"
        UltraTab55.Text = "Time/Exp"
        UltraTab56.Key = "Activity"
        UltraTab56.TabPage = Me.UltraTabPageControl10
        UltraTab56.Tag = "481"
        UltraTab56.Text = "Activity"
        UltraTab57.Key = "Templates"
        UltraTab57.TabPage = Me.UltraTabPageControl4
        UltraTab57.Tag = "482"
        UltraTab57.Text = "Templates "
        UltraTab58.Key = "Reminders"
        UltraTab58.TabPage = Me.UltraTabPageControl9
        UltraTab58.Tag = "483"
        UltraTab58.Text = "Reminders"
        UltraTab59.Key = "Other 1"
        UltraTab59.TabPage = Me.UltraTabPageControl6
        UltraTab59.Tag = "484"
        UltraTab59.Text = "Options"
        UltraTab60.Key = "Misc"
        UltraTab60.TabPage = Me.UltraTabPageControl5
        UltraTab60.Tag = "485"
        UltraTab60.Text = "Miscellaneous"
        UltraTab61.Key = "Other 2"
        UltraTab61.TabPage = Me.UltraTabPageControl7
        UltraTab61.Tag = "486"
        UltraTab61.Text = "More"
        UltraTab52.Key = "PayPalSettings"
        UltraTab52.TabPage = Me.UltraTabPageControl8
        UltraTab52.Tag = "487"
        UltraTab52.Text = "Merchant"
        Me.tabSettings.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab53, UltraTab54, UltraTab55, UltraTab56, UltraTab57, UltraTab58, UltraTab59, UltraTab60, UltraTab61, UltraTab52})
        Me.tabSettings.TabStop = False
        Me.tabSettings.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(657, 432)
        '
        'frmSettings_Fill_Panel
        '
        Me.frmSettings_Fill_Panel.Controls.Add(Me.trvSettings)
        Me.frmSettings_Fill_Panel.Controls.Add(Me.lnkHelp)
        Me.frmSettings_Fill_Panel.Controls.Add(Me.tabSettings)
        Me.frmSettings_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSettings_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSettings_Fill_Panel.Location = New System.Drawing.Point(0, 52)
        Me.frmSettings_Fill_Panel.Name = "frmSettings_Fill_Panel"
        Me.frmSettings_Fill_Panel.Size = New System.Drawing.Size(869, 466)
        Me.frmSettings_Fill_Panel.TabIndex = 0
        '
        'trvSettings
        '
        Me.trvSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance243.BackColor = System.Drawing.Color.WhiteSmoke
        Me.trvSettings.Appearance = Appearance243
        Me.trvSettings.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.trvSettings.Location = New System.Drawing.Point(4, 6)
        Me.trvSettings.Name = "trvSettings"
        Me.trvSettings.NodeConnectorColor = System.Drawing.SystemColors.ControlDark
        UltraTreeNode47.Key = "Display"
        UltraTreeNode47.Text = "Grid Appearance"
        UltraTreeNode48.Key = "Display 2"
        UltraTreeNode48.Text = "Dropdown Appearance"
        UltraTreeNode49.Key = "Time/Exp"
        UltraTreeNode49.Text = "Time/Expense"
        UltraTreeNode50.Key = "Activity"
        UltraTreeNode50.Text = "Activity"
        UltraTreeNode51.Key = "Templates"
        UltraTreeNode51.Text = "Templates"
        UltraTreeNode52.Key = "Reminders"
        UltraTreeNode52.Text = "Reminders"
        UltraTreeNode53.Key = "Other 1"
        UltraTreeNode53.Text = "Options"
        UltraTreeNode54.Key = "Misc"
        UltraTreeNode54.Text = "Miscellaneous"
        UltraTreeNode55.Key = "Other 2"
        UltraTreeNode55.Text = "More"
        UltraTreeNode46.Key = "PayPalSettings"
        UltraTreeNode46.Text = "Merchant"
        Me.trvSettings.Nodes.AddRange(New Infragistics.Win.UltraWinTree.UltraTreeNode() {UltraTreeNode47, UltraTreeNode48, UltraTreeNode49, UltraTreeNode50, UltraTreeNode51, UltraTreeNode52, UltraTreeNode53, UltraTreeNode54, UltraTreeNode55, UltraTreeNode46})
        Appearance245.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance245.BackColor2 = System.Drawing.Color.Gold
        Appearance245.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Override.ActiveNodeAppearance = Appearance245
        Appearance253.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Override.SelectedNodeAppearance = Appearance253
        Me.trvSettings.Override = Override
        Me.trvSettings.Size = New System.Drawing.Size(200, 455)
        Me.trvSettings.TabIndex = 0
        '
        'lnkHelp
        '
        Me.lnkHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHelp.BackColor = System.Drawing.Color.Transparent
        Me.lnkHelp.DisabledLinkColor = System.Drawing.Color.Transparent
        Me.lnkHelp.Image = My.Resources.Resources.HowDoI17x17
        Me.lnkHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkHelp.Location = New System.Drawing.Point(803, 9)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(68, 18)
        Me.lnkHelp.TabIndex = 31
        Me.lnkHelp.TabStop = True
        Me.lnkHelp.Text = "How Do I?"
        Me.lnkHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmHelp
        '
        Me.cmHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem17, Me.MenuItem4, Me.MenuItem8, Me.MenuItem1, Me.MenuItem5, Me.MenuItem6, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 0
        Me.MenuItem17.Text = "Get Started in BillQuick"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "Backup Database"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "Change Invoice Format"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "Compute Taxes"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "Start/Stop Log Action Records"
        Me.MenuItem5.Visible = False
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "Use Calendars"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 7
        Me.MenuItem3.Text = "Use Grids"
        '
        'Label134
        '
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

    End Sub

End Class
