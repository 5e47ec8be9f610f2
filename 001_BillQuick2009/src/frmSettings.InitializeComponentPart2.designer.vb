Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.cmdFG1.Location = New System.Drawing.Point(532, 204)
        Me.cmdFG1.Name = "cmdFG1"
        Me.cmdFG1.Size = New System.Drawing.Size(28, 20)
        Me.cmdFG1.TabIndex = 20
        Me.ToolTipSYS.SetToolTip(Me.cmdFG1, "Browse")
        Me.cmdFG1.UseVisualStyleBackColor = False
        Me.lblBGColor1.BackColor = System.Drawing.Color.White
        Me.lblBGColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBGColor1.Location = New System.Drawing.Point(492, 180)
        Me.lblBGColor1.Name = "lblBGColor1"
        Me.lblBGColor1.Size = New System.Drawing.Size(30, 20)
        Me.lblBGColor1.TabIndex = 15
        Me.lblBGColor1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFGColor1.BackColor = System.Drawing.Color.White
        Me.lblFGColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFGColor1.Location = New System.Drawing.Point(492, 204)
        Me.lblFGColor1.Name = "lblFGColor1"
        Me.lblFGColor1.Size = New System.Drawing.Size(30, 20)
        Me.lblFGColor1.TabIndex = 19
        Me.lblFGColor1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Location = New System.Drawing.Point(244, 84)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(56, 16)
        Me.Label113.TabIndex = 4
        Me.Label113.Text = "Name:"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UltraTabPageControl3.Controls.Add(Me.Label133)
        Me.UltraTabPageControl3.Controls.Add(Me.chkMemoOnJournal)
        Me.UltraTabPageControl3.Controls.Add(Me.chkMemoOnInvoice)
        Me.UltraTabPageControl3.Controls.Add(Me.Label129)
        Me.UltraTabPageControl3.Controls.Add(Me.txtELDateLimitFro)
        Me.UltraTabPageControl3.Controls.Add(Me.Label130)
        Me.UltraTabPageControl3.Controls.Add(Me.Label131)
        Me.UltraTabPageControl3.Controls.Add(Me.txtELDateLimit)
        Me.UltraTabPageControl3.Controls.Add(Me.Label132)
        Me.UltraTabPageControl3.Controls.Add(Me.chkHNCEI2)
        Me.UltraTabPageControl3.Controls.Add(Me.Label119)
        Me.UltraTabPageControl3.Controls.Add(Me.txtTEDateLimitFro)
        Me.UltraTabPageControl3.Controls.Add(Me.Label126)
        Me.UltraTabPageControl3.Controls.Add(Me.Label125)
        Me.UltraTabPageControl3.Controls.Add(Me.chkAllowZeroTE)
        Me.UltraTabPageControl3.Controls.Add(Me.chkHNCEI)
        Me.UltraTabPageControl3.Controls.Add(Me.chkAllowNegativeTE)
        Me.UltraTabPageControl3.Controls.Add(Me.chkOTRates)
        Me.UltraTabPageControl3.Controls.Add(Me.chkIgnoreOT)
        Me.UltraTabPageControl3.Controls.Add(Me.chkEvaluateTEBillStatus)
        Me.UltraTabPageControl3.Controls.Add(Me.chkApplySSToBHrs)
        Me.UltraTabPageControl3.Controls.Add(Me.chkbho)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdSkipTEEval)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdAAEL)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdAATE)
        Me.UltraTabPageControl3.Controls.Add(Me.txtTEDateLimit)
        Me.UltraTabPageControl3.Controls.Add(Me.txtSSTimeIncr)
        Me.UltraTabPageControl3.Controls.Add(Me.Label48)
        Me.UltraTabPageControl3.Controls.Add(Me.txtTETime)
        Me.UltraTabPageControl3.Controls.Add(Me.chkAutoPost)
        Me.UltraTabPageControl3.Controls.Add(Me.Label72)
        Me.UltraTabPageControl3.Controls.Add(Me.Label73)
        Me.UltraTabPageControl3.Controls.Add(Me.ChkSkipTeEval)
        Me.UltraTabPageControl3.Controls.Add(Me.Label74)
        Me.UltraTabPageControl3.Controls.Add(Me.chkAutoPostEL)
        Me.UltraTabPageControl3.Controls.Add(Me.Label49)
        Me.UltraTabPageControl3.Controls.Add(Me.Label128)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(657, 432)
        Me.Label133.AutoSize = True
        Me.Label133.BackColor = System.Drawing.Color.Transparent
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(452, 267)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(44, 13)
        Me.Label133.TabIndex = 23
        Me.Label133.Text = "Minutes"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkMemoOnJournal.BackColor = System.Drawing.Color.Transparent
        Me.chkMemoOnJournal.Location = New System.Drawing.Point(363, 145)
        Me.chkMemoOnJournal.Name = "chkMemoOnJournal"
        Me.chkMemoOnJournal.Size = New System.Drawing.Size(279, 22)
        Me.chkMemoOnJournal.TabIndex = 14
        Me.chkMemoOnJournal.Text = "Add Time and Expense Memos to Journal"
        Me.chkMemoOnJournal.UseVisualStyleBackColor = False
        Me.chkMemoOnInvoice.BackColor = System.Drawing.Color.Transparent
        Me.chkMemoOnInvoice.Checked = True
        Me.chkMemoOnInvoice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMemoOnInvoice.Location = New System.Drawing.Point(33, 145)
        Me.chkMemoOnInvoice.Name = "chkMemoOnInvoice"
        Me.chkMemoOnInvoice.Size = New System.Drawing.Size(295, 22)
        Me.chkMemoOnInvoice.TabIndex = 13
        Me.chkMemoOnInvoice.Text = "Show Time and Expense Memos on Invoices"
        Me.chkMemoOnInvoice.UseVisualStyleBackColor = False
        Me.Label129.AutoSize = True
        Me.Label129.BackColor = System.Drawing.Color.Transparent
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(452, 406)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(31, 13)
        Me.Label129.TabIndex = 36
        Me.Label129.Text = "Days"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtELDateLimitFro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELDateLimitFro.Location = New System.Drawing.Point(395, 402)
        Me.txtELDateLimitFro.Name = "txtELDateLimitFro"
        Me.txtELDateLimitFro.Size = New System.Drawing.Size(51, 20)
        Me.txtELDateLimitFro.TabIndex = 35
        Me.txtELDateLimitFro.Text = "365"
        Me.txtELDateLimitFro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label130.AutoSize = True
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(30, 406)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(330, 13)
        Me.Label130.TabIndex = 34
        Me.Label130.Text = "Expense Entry should not be saved/deleted if date entered falls after"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label131.AutoSize = True
        Me.Label131.BackColor = System.Drawing.Color.Transparent
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(452, 377)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(31, 13)
        Me.Label131.TabIndex = 33
        Me.Label131.Text = "Days"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtELDateLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtELDateLimit.Location = New System.Drawing.Point(395, 373)
        Me.txtELDateLimit.Name = "txtELDateLimit"
        Me.txtELDateLimit.Size = New System.Drawing.Size(51, 20)
        Me.txtELDateLimit.TabIndex = 32
        Me.txtELDateLimit.Text = "365"
        Me.txtELDateLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label132.AutoSize = True
        Me.Label132.BackColor = System.Drawing.Color.Transparent
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(30, 377)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(339, 13)
        Me.Label132.TabIndex = 31
        Me.Label132.Text = "Expense Entry should not be saved/deleted if date entered falls before"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkHNCEI2.BackColor = System.Drawing.Color.Transparent
        Me.chkHNCEI2.Location = New System.Drawing.Point(33, 120)
        Me.chkHNCEI2.Name = "chkHNCEI2"
        Me.chkHNCEI2.Size = New System.Drawing.Size(295, 22)
        Me.chkHNCEI2.TabIndex = 11
        Me.chkHNCEI2.Text = "Hide Non-Billable Expense Entries on Invoice"
        Me.chkHNCEI2.UseVisualStyleBackColor = False
        Me.Label119.AutoSize = True
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(451, 350)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(31, 13)
        Me.Label119.TabIndex = 30
        Me.Label119.Text = "Days"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTEDateLimitFro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTEDateLimitFro.Location = New System.Drawing.Point(395, 346)
        Me.txtTEDateLimitFro.Name = "txtTEDateLimitFro"
        Me.txtTEDateLimitFro.Size = New System.Drawing.Size(51, 20)
        Me.txtTEDateLimitFro.TabIndex = 29
        Me.txtTEDateLimitFro.Text = "365"
        Me.txtTEDateLimitFro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label126.AutoSize = True
        Me.Label126.BackColor = System.Drawing.Color.Transparent
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(30, 350)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(312, 13)
        Me.Label126.TabIndex = 28
        Me.Label126.Text = "Time Entry should not be saved/deleted if date entered falls after"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label125.AutoSize = True
        Me.Label125.BackColor = System.Drawing.Color.Transparent
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(452, 322)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(31, 13)
        Me.Label125.TabIndex = 27
        Me.Label125.Text = "Days"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkAllowZeroTE.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowZeroTE.Checked = True
        Me.chkAllowZeroTE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllowZeroTE.Location = New System.Drawing.Point(33, 70)
        Me.chkAllowZeroTE.Name = "chkAllowZeroTE"
        Me.chkAllowZeroTE.Size = New System.Drawing.Size(256, 22)
        Me.chkAllowZeroTE.TabIndex = 5
        Me.chkAllowZeroTE.Text = "Allow Zero-Hour Time Entry"
        Me.chkAllowZeroTE.UseVisualStyleBackColor = False
        Me.chkHNCEI.BackColor = System.Drawing.Color.Transparent
        Me.chkHNCEI.Location = New System.Drawing.Point(33, 95)
        Me.chkHNCEI.Name = "chkHNCEI"
        Me.chkHNCEI.Size = New System.Drawing.Size(308, 22)
        Me.chkHNCEI.TabIndex = 8
        Me.chkHNCEI.Text = "Hide Non-Billable Time Entries on Invoice"
        Me.chkHNCEI.UseVisualStyleBackColor = False
        Me.chkAllowNegativeTE.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowNegativeTE.Location = New System.Drawing.Point(33, 45)
        Me.chkAllowNegativeTE.Name = "chkAllowNegativeTE"
        Me.chkAllowNegativeTE.Size = New System.Drawing.Size(216, 22)
        Me.chkAllowNegativeTE.TabIndex = 2
        Me.chkAllowNegativeTE.Text = "Allow Negative Time Entry"
        Me.chkAllowNegativeTE.UseVisualStyleBackColor = False
        Me.chkOTRates.BackColor = System.Drawing.Color.Transparent
        Me.chkOTRates.Location = New System.Drawing.Point(363, 120)
        Me.chkOTRates.Name = "chkOTRates"
        Me.chkOTRates.Size = New System.Drawing.Size(229, 22)
        Me.chkOTRates.TabIndex = 12
        Me.chkOTRates.Text = "Use Overtime Rates for Comp Time"
        Me.chkOTRates.UseVisualStyleBackColor = False
        Me.chkOTRates.Visible = False
        Me.chkIgnoreOT.BackColor = System.Drawing.Color.Transparent
        Me.chkIgnoreOT.Location = New System.Drawing.Point(33, 190)
        Me.chkIgnoreOT.Name = "chkIgnoreOT"
        Me.chkIgnoreOT.Size = New System.Drawing.Size(464, 22)
        Me.chkIgnoreOT.TabIndex = 16
        Me.chkIgnoreOT.Text = "Exclude Vacation, Sick, Holiday and Comp Time When Calculating Over Time"
        Me.chkIgnoreOT.UseVisualStyleBackColor = False
        Me.chkEvaluateTEBillStatus.AutoSize = True
        Me.chkEvaluateTEBillStatus.BackColor = System.Drawing.Color.Transparent
        Me.chkEvaluateTEBillStatus.Checked = True
        Me.chkEvaluateTEBillStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEvaluateTEBillStatus.Location = New System.Drawing.Point(33, 170)
        Me.chkEvaluateTEBillStatus.Name = "chkEvaluateTEBillStatus"
        Me.chkEvaluateTEBillStatus.Size = New System.Drawing.Size(338, 17)
        Me.chkEvaluateTEBillStatus.TabIndex = 15
        Me.chkEvaluateTEBillStatus.Text = "Evaluate Time and Expense Billable status based on Billable value"
        Me.chkEvaluateTEBillStatus.UseVisualStyleBackColor = False
        Me.chkApplySSToBHrs.AutoSize = True
        Me.chkApplySSToBHrs.BackColor = System.Drawing.Color.Transparent
        Me.chkApplySSToBHrs.Checked = True
        Me.chkApplySSToBHrs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkApplySSToBHrs.Location = New System.Drawing.Point(33, 292)
        Me.chkApplySSToBHrs.Name = "chkApplySSToBHrs"
        Me.chkApplySSToBHrs.Size = New System.Drawing.Size(231, 17)
        Me.chkApplySSToBHrs.TabIndex = 24
        Me.chkApplySSToBHrs.Text = "Adjust Stop Time when B-Hours is changed"
        Me.chkApplySSToBHrs.UseVisualStyleBackColor = False
        Me.chkbho.AutoSize = True
        Me.chkbho.BackColor = System.Drawing.Color.Transparent
        Me.chkbho.Location = New System.Drawing.Point(454, 235)
        Me.chkbho.Name = "chkbho"
        Me.chkbho.Size = New System.Drawing.Size(129, 17)
        Me.chkbho.TabIndex = 20
        Me.chkbho.Text = "Apply to B-Hours Only"
        Me.chkbho.UseVisualStyleBackColor = False
        Me.cmdSkipTEEval.BackColor = System.Drawing.Color.Transparent
        Me.cmdSkipTEEval.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSkipTEEval.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSkipTEEval.Image = My.Resources.Resources.ApplyNow
        Me.cmdSkipTEEval.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSkipTEEval.Location = New System.Drawing.Point(598, 94)
        Me.cmdSkipTEEval.Name = "cmdSkipTEEval"
        Me.cmdSkipTEEval.Size = New System.Drawing.Size(36, 24)
        Me.cmdSkipTEEval.TabIndex = 10
        Me.cmdSkipTEEval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipSYS.SetToolTip(Me.cmdSkipTEEval, "Click to apply setting to existing data")
        Me.cmdSkipTEEval.UseVisualStyleBackColor = False
        Me.cmdAAEL.BackColor = System.Drawing.Color.Transparent
        Me.cmdAAEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAAEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAAEL.Image = My.Resources.Resources.ApplyNow
        Me.cmdAAEL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAAEL.Location = New System.Drawing.Point(598, 69)
        Me.cmdAAEL.Name = "cmdAAEL"
        Me.cmdAAEL.Size = New System.Drawing.Size(36, 24)
        Me.cmdAAEL.TabIndex = 7
        Me.cmdAAEL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipSYS.SetToolTip(Me.cmdAAEL, "Click to apply setting to existing data")
        Me.cmdAAEL.UseVisualStyleBackColor = False
        Me.cmdAATE.BackColor = System.Drawing.Color.Transparent
        Me.cmdAATE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAATE.Image = My.Resources.Resources.ApplyNow
        Me.cmdAATE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAATE.Location = New System.Drawing.Point(598, 44)
        Me.cmdAATE.Name = "cmdAATE"
        Me.cmdAATE.Size = New System.Drawing.Size(36, 24)
        Me.cmdAATE.TabIndex = 4
        Me.cmdAATE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipSYS.SetToolTip(Me.cmdAATE, "Click to apply setting to existing data")
        Me.cmdAATE.UseVisualStyleBackColor = False
        Me.txtTEDateLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTEDateLimit.Location = New System.Drawing.Point(395, 318)
        Me.txtTEDateLimit.Name = "txtTEDateLimit"
        Me.txtTEDateLimit.Size = New System.Drawing.Size(51, 20)
        Me.txtTEDateLimit.TabIndex = 26
        Me.txtTEDateLimit.Text = "365"
        Me.txtTEDateLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSSTimeIncr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSSTimeIncr.Location = New System.Drawing.Point(395, 263)
        Me.txtSSTimeIncr.Name = "txtSSTimeIncr"
        Me.txtSSTimeIncr.Size = New System.Drawing.Size(51, 20)
        Me.txtSSTimeIncr.TabIndex = 22
        Me.txtSSTimeIncr.Text = "15"
        Me.txtSSTimeIncr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(30, 267)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(237, 13)
        Me.Label48.TabIndex = 21
        Me.Label48.Text = "Smallest Time Increment for Start and Stop Time:"
        Me.txtTETime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTETime.Location = New System.Drawing.Point(395, 233)
        Me.txtTETime.Name = "txtTETime"
        Me.txtTETime.Size = New System.Drawing.Size(51, 20)
        Me.txtTETime.TabIndex = 19
        Me.txtTETime.Text = "0:15"
        Me.txtTETime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chkAutoPost.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoPost.Location = New System.Drawing.Point(363, 45)
        Me.chkAutoPost.Name = "chkAutoPost"
        Me.chkAutoPost.Size = New System.Drawing.Size(229, 22)
        Me.chkAutoPost.TabIndex = 3
        Me.chkAutoPost.Text = "Approve Time Entries Automatically"
        Me.chkAutoPost.UseVisualStyleBackColor = False
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label72.Location = New System.Drawing.Point(164, 28)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(440, 2)
        Me.Label72.TabIndex = 1
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(2, 17)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(162, 19)
        Me.Label73.TabIndex = 0
        Me.Label73.Text = "Time and Expense Settings:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChkSkipTeEval.BackColor = System.Drawing.Color.Transparent
        Me.ChkSkipTeEval.Location = New System.Drawing.Point(363, 95)
        Me.ChkSkipTeEval.Name = "ChkSkipTeEval"
        Me.ChkSkipTeEval.Size = New System.Drawing.Size(229, 22)
        Me.ChkSkipTeEval.TabIndex = 9
        Me.ChkSkipTeEval.Text = "Skip Time and Expense Evaluation"
        Me.ChkSkipTeEval.UseVisualStyleBackColor = False
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(30, 237)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(307, 13)
        Me.Label74.TabIndex = 17
        Me.Label74.Text = "Smallest time increment for Time Entry(s) (e.g. 0:15 mins = 0.25):"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkAutoPostEL.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoPostEL.Location = New System.Drawing.Point(363, 70)
        Me.chkAutoPostEL.Name = "chkAutoPostEL"
        Me.chkAutoPostEL.Size = New System.Drawing.Size(229, 22)
        Me.chkAutoPostEL.TabIndex = 6
        Me.chkAutoPostEL.Text = "Approve Expenses Automatically"
        Me.chkAutoPostEL.UseVisualStyleBackColor = False
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(30, 322)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(321, 13)
        Me.Label49.TabIndex = 25
        Me.Label49.Text = "Time Entry should not be saved/deleted if date entered falls before"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label128.AutoSize = True
        Me.Label128.BackColor = System.Drawing.Color.Transparent
        Me.Label128.Location = New System.Drawing.Point(401, 218)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(44, 13)
        Me.Label128.TabIndex = 18
        Me.Label128.Text = "HH:MM"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipSYS.SetToolTip(Me.Label128, "Hour : Minute")
        Me.UltraTabPageControl10.Controls.Add(Me.Label44)
        Me.UltraTabPageControl10.Controls.Add(Me.cmbDefaultACCOMP)
        Me.UltraTabPageControl10.Controls.Add(Me.cmbDefaultACHOL)
        Me.UltraTabPageControl10.Controls.Add(Me.cmbDefaultACSICK)
        Me.UltraTabPageControl10.Controls.Add(Me.cmbDefaultACVAC)
        Me.UltraTabPageControl10.Controls.Add(Me.Label124)
        Me.UltraTabPageControl10.Controls.Add(Me.Label123)
        Me.UltraTabPageControl10.Controls.Add(Me.Label122)
        Me.UltraTabPageControl10.Controls.Add(Me.Label121)
        Me.UltraTabPageControl10.Controls.Add(Me.Label120)
        Me.UltraTabPageControl10.Controls.Add(Me.lblCustomizable)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(657, 432)
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(91, 68)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(498, 84)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = resources.GetString("Label44.Text")
        Me.cmbDefaultACCOMP.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbDefaultACCOMP.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDefaultACCOMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultACCOMP.Location = New System.Drawing.Point(185, 259)
        Me.cmbDefaultACCOMP.Name = "cmbDefaultACCOMP"
        Me.cmbDefaultACCOMP.Size = New System.Drawing.Size(334, 20)
        Me.cmbDefaultACCOMP.TabIndex = 10
        Me.cmbDefaultACHOL.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbDefaultACHOL.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDefaultACHOL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultACHOL.Location = New System.Drawing.Point(185, 229)
        Me.cmbDefaultACHOL.Name = "cmbDefaultACHOL"
        Me.cmbDefaultACHOL.Size = New System.Drawing.Size(334, 20)
        Me.cmbDefaultACHOL.TabIndex = 8
        Me.cmbDefaultACSICK.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbDefaultACSICK.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDefaultACSICK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultACSICK.Location = New System.Drawing.Point(185, 197)
        Me.cmbDefaultACSICK.Name = "cmbDefaultACSICK"
        Me.cmbDefaultACSICK.Size = New System.Drawing.Size(334, 20)
        Me.cmbDefaultACSICK.TabIndex = 6
        Me.cmbDefaultACVAC.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbDefaultACVAC.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDefaultACVAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefaultACVAC.Location = New System.Drawing.Point(185, 165)
        Me.cmbDefaultACVAC.Name = "cmbDefaultACVAC"
        Me.cmbDefaultACVAC.Size = New System.Drawing.Size(334, 20)
        Me.cmbDefaultACVAC.TabIndex = 4
        Me.Label124.BackColor = System.Drawing.Color.Transparent
        Me.Label124.Location = New System.Drawing.Point(91, 259)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(88, 22)
        Me.Label124.TabIndex = 9
        Me.Label124.Text = "Comp Time :"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Location = New System.Drawing.Point(91, 227)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(88, 22)
        Me.Label123.TabIndex = 7
        Me.Label123.Text = "Holiday Time :"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Location = New System.Drawing.Point(91, 195)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(88, 22)
        Me.Label122.TabIndex = 5
        Me.Label122.Text = "Sick Time :"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label121.BackColor = System.Drawing.Color.Transparent
        Me.Label121.Location = New System.Drawing.Point(91, 163)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(88, 22)
        Me.Label121.TabIndex = 3
        Me.Label121.Text = "Vacation Time :"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label120.Location = New System.Drawing.Point(185, 43)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(450, 2)
        Me.Label120.TabIndex = 1
        Me.lblCustomizable.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomizable.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblCustomizable.Location = New System.Drawing.Point(7, 33)
        Me.lblCustomizable.Name = "lblCustomizable"
        Me.lblCustomizable.Size = New System.Drawing.Size(189, 16)
        Me.lblCustomizable.TabIndex = 0
        Me.lblCustomizable.Text = "Customizable Activity Codes :"
        Me.lblCustomizable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UltraTabPageControl4.Controls.Add(Me.txtDICostPlus)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSRetainer)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIFix)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIHr)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIHNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIMrk)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIOH)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIPr)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIRe)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIRNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIMan)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDIJoint)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSHr)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSOH)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSHNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSRNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSPr)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSRe)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSMrk)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSMan)
        Me.UltraTabPageControl4.Controls.Add(Me.txtDSFix)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdCostPlus)
        Me.UltraTabPageControl4.Controls.Add(Me.Label70)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSRetainer)
        Me.UltraTabPageControl4.Controls.Add(Me.Label118)
        Me.UltraTabPageControl4.Controls.Add(Me.Label19)
        Me.UltraTabPageControl4.Controls.Add(Me.Label16)
        Me.UltraTabPageControl4.Controls.Add(Me.Label14)
        Me.UltraTabPageControl4.Controls.Add(Me.Label17)
        Me.UltraTabPageControl4.Controls.Add(Me.Label15)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIHr)
        Me.UltraTabPageControl4.Controls.Add(Me.Label18)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIHNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.Label20)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIMrk)
        Me.UltraTabPageControl4.Controls.Add(Me.Label21)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIOH)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIPr)
        Me.UltraTabPageControl4.Controls.Add(Me.Label23)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIRe)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIRNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIMan)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdJoint)
        Me.UltraTabPageControl4.Controls.Add(Me.Label22)
        Me.UltraTabPageControl4.Controls.Add(Me.Label24)
        Me.UltraTabPageControl4.Controls.Add(Me.Label25)
        Me.UltraTabPageControl4.Controls.Add(Me.Label26)
        Me.UltraTabPageControl4.Controls.Add(Me.Label27)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSRNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSHNTE)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSMan)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSFix)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSPr)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSOH)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSRe)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSMrk)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDSHr)
        Me.UltraTabPageControl4.Controls.Add(Me.Label28)
        Me.UltraTabPageControl4.Controls.Add(Me.Label29)
        Me.UltraTabPageControl4.Controls.Add(Me.Label30)
        Me.UltraTabPageControl4.Controls.Add(Me.Label31)
        Me.UltraTabPageControl4.Controls.Add(Me.Label32)
        Me.UltraTabPageControl4.Controls.Add(Me.Label33)
        Me.UltraTabPageControl4.Controls.Add(Me.Label34)
        Me.UltraTabPageControl4.Controls.Add(Me.Label35)
        Me.UltraTabPageControl4.Controls.Add(Me.Label36)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDIFix)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(657, 432)
        Me.txtDICostPlus.Location = New System.Drawing.Point(67, 369)
        Me.txtDICostPlus.Name = "txtDICostPlus"
        Me.txtDICostPlus.Size = New System.Drawing.Size(234, 20)
        Me.txtDICostPlus.TabIndex = 10
        Me.txtDSRetainer.Location = New System.Drawing.Point(67, 400)
        Me.txtDSRetainer.Name = "txtDSRetainer"
        Me.txtDSRetainer.Size = New System.Drawing.Size(234, 20)
        Me.txtDSRetainer.TabIndex = 11
        Me.txtDIFix.Location = New System.Drawing.Point(67, 50)
        Me.txtDIFix.Name = "txtDIFix"
        Me.txtDIFix.Size = New System.Drawing.Size(234, 20)
        Me.txtDIFix.TabIndex = 0
        Me.txtDIHr.Location = New System.Drawing.Point(67, 82)
        Me.txtDIHr.Name = "txtDIHr"
        Me.txtDIHr.Size = New System.Drawing.Size(234, 20)
        Me.txtDIHr.TabIndex = 1
        Me.txtDIHNTE.Location = New System.Drawing.Point(67, 114)
        Me.txtDIHNTE.Name = "txtDIHNTE"
        Me.txtDIHNTE.Size = New System.Drawing.Size(234, 20)
        Me.txtDIHNTE.TabIndex = 2
        Me.txtDIMrk.Location = New System.Drawing.Point(67, 146)
        Me.txtDIMrk.Name = "txtDIMrk"
        Me.txtDIMrk.Size = New System.Drawing.Size(234, 20)
        Me.txtDIMrk.TabIndex = 3
        Me.txtDIOH.Location = New System.Drawing.Point(67, 178)
        Me.txtDIOH.Name = "txtDIOH"
        Me.txtDIOH.Size = New System.Drawing.Size(234, 20)
        Me.txtDIOH.TabIndex = 4
        Me.txtDIPr.Location = New System.Drawing.Point(67, 210)
        Me.txtDIPr.Name = "txtDIPr"
        Me.txtDIPr.Size = New System.Drawing.Size(234, 20)
        Me.txtDIPr.TabIndex = 5
        Me.txtDIRe.Location = New System.Drawing.Point(67, 242)
        Me.txtDIRe.Name = "txtDIRe"
        Me.txtDIRe.Size = New System.Drawing.Size(234, 20)
        Me.txtDIRe.TabIndex = 6
        Me.txtDIRNTE.Location = New System.Drawing.Point(67, 274)
        Me.txtDIRNTE.Name = "txtDIRNTE"
        Me.txtDIRNTE.Size = New System.Drawing.Size(234, 20)
        Me.txtDIRNTE.TabIndex = 7
        Me.txtDIMan.Location = New System.Drawing.Point(67, 306)
        Me.txtDIMan.Name = "txtDIMan"
        Me.txtDIMan.Size = New System.Drawing.Size(234, 20)
        Me.txtDIMan.TabIndex = 8
        Me.txtDIJoint.Location = New System.Drawing.Point(67, 338)
        Me.txtDIJoint.Name = "txtDIJoint"
        Me.txtDIJoint.Size = New System.Drawing.Size(234, 20)
        Me.txtDIJoint.TabIndex = 9
        Me.txtDSHr.Location = New System.Drawing.Point(427, 82)
        Me.txtDSHr.Name = "txtDSHr"
        Me.txtDSHr.Size = New System.Drawing.Size(177, 20)
        Me.txtDSHr.TabIndex = 13
        Me.txtDSOH.Location = New System.Drawing.Point(427, 178)
        Me.txtDSOH.Name = "txtDSOH"
        Me.txtDSOH.Size = New System.Drawing.Size(177, 20)
        Me.txtDSOH.TabIndex = 16
        Me.txtDSHNTE.Location = New System.Drawing.Point(427, 114)
        Me.txtDSHNTE.Name = "txtDSHNTE"
        Me.txtDSHNTE.Size = New System.Drawing.Size(177, 20)
        Me.txtDSHNTE.TabIndex = 14
        Me.txtDSRNTE.Location = New System.Drawing.Point(427, 274)
        Me.txtDSRNTE.Name = "txtDSRNTE"
        Me.txtDSRNTE.Size = New System.Drawing.Size(177, 20)
        Me.txtDSRNTE.TabIndex = 19
        Me.txtDSPr.Location = New System.Drawing.Point(427, 210)
        Me.txtDSPr.Name = "txtDSPr"
        Me.txtDSPr.Size = New System.Drawing.Size(177, 20)
        Me.txtDSPr.TabIndex = 17
        Me.txtDSRe.Location = New System.Drawing.Point(427, 242)
        Me.txtDSRe.Name = "txtDSRe"
        Me.txtDSRe.Size = New System.Drawing.Size(177, 20)
        Me.txtDSRe.TabIndex = 18
        Me.txtDSMrk.Location = New System.Drawing.Point(427, 146)
        Me.txtDSMrk.Name = "txtDSMrk"
        Me.txtDSMrk.Size = New System.Drawing.Size(177, 20)
        Me.txtDSMrk.TabIndex = 15
        Me.txtDSMan.Location = New System.Drawing.Point(427, 306)
        Me.txtDSMan.Name = "txtDSMan"
        Me.txtDSMan.Size = New System.Drawing.Size(177, 20)
        Me.txtDSMan.TabIndex = 20
        Me.txtDSFix.Location = New System.Drawing.Point(427, 53)
        Me.txtDSFix.Name = "txtDSFix"
        Me.txtDSFix.Size = New System.Drawing.Size(177, 20)
        Me.txtDSFix.TabIndex = 12
        Me.cmdCostPlus.BackColor = System.Drawing.Color.Transparent
        Me.cmdCostPlus.FlatAppearance.BorderSize = 0
        Me.cmdCostPlus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCostPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCostPlus.Image = My.Resources.Resources.Browse16x16
        Me.cmdCostPlus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCostPlus.Location = New System.Drawing.Point(302, 369)
        Me.cmdCostPlus.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdCostPlus.Name = "cmdCostPlus"
        Me.cmdCostPlus.Size = New System.Drawing.Size(24, 20)
        Me.cmdCostPlus.TabIndex = 31
        Me.ToolTipSYS.SetToolTip(Me.cmdCostPlus, "Browse the Invoice Template List")
        Me.cmdCostPlus.UseVisualStyleBackColor = False
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(3, 371)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(65, 16)
        Me.Label70.TabIndex = 64
        Me.Label70.Text = "Cost-Plus:"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDSRetainer.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSRetainer.FlatAppearance.BorderSize = 0
        Me.cmdDSRetainer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSRetainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSRetainer.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSRetainer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSRetainer.Location = New System.Drawing.Point(302, 400)
        Me.cmdDSRetainer.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSRetainer.Name = "cmdDSRetainer"
        Me.cmdDSRetainer.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSRetainer.TabIndex = 32
        Me.ToolTipSYS.SetToolTip(Me.cmdDSRetainer, "Browse the Invoice Template List")
        Me.cmdDSRetainer.UseVisualStyleBackColor = False
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Location = New System.Drawing.Point(-1, 402)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(63, 16)
        Me.Label118.TabIndex = 61
        Me.Label118.Text = "Retainer:"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(3, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 16)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Fixed:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Location = New System.Drawing.Point(140, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(190, 2)
        Me.Label16.TabIndex = 1
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label14.Location = New System.Drawing.Point(6, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(138, 18)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Default Invoice Templates:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(493, 33)
        Me.Label17.Name = "Label17"
    End Sub
End Class
