Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Label17.Size = New System.Drawing.Size(140, 2)
        Me.Label17.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label15.Location = New System.Drawing.Point(339, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 18)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Default Statement Templates:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDIHr
        '
        Me.cmdDIHr.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIHr.FlatAppearance.BorderSize = 0
        Me.cmdDIHr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIHr.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIHr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIHr.Location = New System.Drawing.Point(302, 82)
        Me.cmdDIHr.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIHr.Name = "cmdDIHr"
        Me.cmdDIHr.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIHr.TabIndex = 22
        Me.ToolTipSYS.SetToolTip(Me.cmdDIHr, "Browse the Invoice Template List")
        Me.cmdDIHr.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(3, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 16)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Hourly:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDIHNTE
        '
        Me.cmdDIHNTE.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIHNTE.FlatAppearance.BorderSize = 0
        Me.cmdDIHNTE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIHNTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIHNTE.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIHNTE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIHNTE.Location = New System.Drawing.Point(302, 114)
        Me.cmdDIHNTE.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIHNTE.Name = "cmdDIHNTE"
        Me.cmdDIHNTE.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIHNTE.TabIndex = 23
        Me.ToolTipSYS.SetToolTip(Me.cmdDIHNTE, "Browse the Invoice Template List")
        Me.cmdDIHNTE.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(3, 116)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 16)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "HNTE:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDIMrk
        '
        Me.cmdDIMrk.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIMrk.FlatAppearance.BorderSize = 0
        Me.cmdDIMrk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIMrk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIMrk.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIMrk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIMrk.Location = New System.Drawing.Point(302, 146)
        Me.cmdDIMrk.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIMrk.Name = "cmdDIMrk"
        Me.cmdDIMrk.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIMrk.TabIndex = 24
        Me.ToolTipSYS.SetToolTip(Me.cmdDIMrk, "Browse the Invoice Template List")
        Me.cmdDIMrk.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(3, 148)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 16)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Marketing:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDIOH
        '
        Me.cmdDIOH.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIOH.FlatAppearance.BorderSize = 0
        Me.cmdDIOH.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIOH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIOH.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIOH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIOH.Location = New System.Drawing.Point(302, 178)
        Me.cmdDIOH.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIOH.Name = "cmdDIOH"
        Me.cmdDIOH.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIOH.TabIndex = 25
        Me.ToolTipSYS.SetToolTip(Me.cmdDIOH, "Browse the Invoice Template List")
        Me.cmdDIOH.UseVisualStyleBackColor = False
        '
        'cmdDIPr
        '
        Me.cmdDIPr.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIPr.FlatAppearance.BorderSize = 0
        Me.cmdDIPr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIPr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIPr.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIPr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIPr.Location = New System.Drawing.Point(302, 210)
        Me.cmdDIPr.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIPr.Name = "cmdDIPr"
        Me.cmdDIPr.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIPr.TabIndex = 26
        Me.ToolTipSYS.SetToolTip(Me.cmdDIPr, "Browse the Invoice Template List")
        Me.cmdDIPr.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(3, 212)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 16)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "Percent:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDIRe
        '
        Me.cmdDIRe.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIRe.FlatAppearance.BorderSize = 0
        Me.cmdDIRe.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIRe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIRe.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIRe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIRe.Location = New System.Drawing.Point(302, 242)
        Me.cmdDIRe.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIRe.Name = "cmdDIRe"
        Me.cmdDIRe.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIRe.TabIndex = 27
        Me.ToolTipSYS.SetToolTip(Me.cmdDIRe, "Browse the Invoice Template List")
        Me.cmdDIRe.UseVisualStyleBackColor = False
        '
        'cmdDIRNTE
        '
        Me.cmdDIRNTE.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIRNTE.FlatAppearance.BorderSize = 0
        Me.cmdDIRNTE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIRNTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIRNTE.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIRNTE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIRNTE.Location = New System.Drawing.Point(302, 274)
        Me.cmdDIRNTE.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIRNTE.Name = "cmdDIRNTE"
        Me.cmdDIRNTE.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIRNTE.TabIndex = 28
        Me.ToolTipSYS.SetToolTip(Me.cmdDIRNTE, "Browse the Invoice Template List")
        Me.cmdDIRNTE.UseVisualStyleBackColor = False
        '
        'cmdDIMan
        '
        Me.cmdDIMan.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIMan.FlatAppearance.BorderSize = 0
        Me.cmdDIMan.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIMan.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIMan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIMan.Location = New System.Drawing.Point(302, 306)
        Me.cmdDIMan.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIMan.Name = "cmdDIMan"
        Me.cmdDIMan.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIMan.TabIndex = 29
        Me.ToolTipSYS.SetToolTip(Me.cmdDIMan, "Browse the Invoice Template List")
        Me.cmdDIMan.UseVisualStyleBackColor = False
        '
        'cmdJoint
        '
        Me.cmdJoint.BackColor = System.Drawing.Color.Transparent
        Me.cmdJoint.FlatAppearance.BorderSize = 0
        Me.cmdJoint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdJoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJoint.Image = My.Resources.Resources.Browse16x16
        Me.cmdJoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdJoint.Location = New System.Drawing.Point(302, 338)
        Me.cmdJoint.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdJoint.Name = "cmdJoint"
        Me.cmdJoint.Size = New System.Drawing.Size(24, 20)
        Me.cmdJoint.TabIndex = 30
        Me.ToolTipSYS.SetToolTip(Me.cmdJoint, "Browse the Invoice Template List")
        Me.cmdJoint.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(3, 180)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 16)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "Overhead:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(3, 244)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 16)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "Recurring:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(3, 276)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 16)
        Me.Label25.TabIndex = 46
        Me.Label25.Text = "RNTE:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(3, 308)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 16)
        Me.Label26.TabIndex = 52
        Me.Label26.Text = "Manual:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(3, 341)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 16)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "Joint:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDSRNTE
        '
        Me.cmdDSRNTE.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSRNTE.FlatAppearance.BorderSize = 0
        Me.cmdDSRNTE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSRNTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSRNTE.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSRNTE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSRNTE.Location = New System.Drawing.Point(605, 274)
        Me.cmdDSRNTE.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSRNTE.Name = "cmdDSRNTE"
        Me.cmdDSRNTE.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSRNTE.TabIndex = 40
        Me.ToolTipSYS.SetToolTip(Me.cmdDSRNTE, "Browse the Statement Template List")
        Me.cmdDSRNTE.UseVisualStyleBackColor = False
        '
        'cmdDSHNTE
        '
        Me.cmdDSHNTE.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSHNTE.FlatAppearance.BorderSize = 0
        Me.cmdDSHNTE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSHNTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSHNTE.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSHNTE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSHNTE.Location = New System.Drawing.Point(605, 114)
        Me.cmdDSHNTE.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSHNTE.Name = "cmdDSHNTE"
        Me.cmdDSHNTE.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSHNTE.TabIndex = 35
        Me.ToolTipSYS.SetToolTip(Me.cmdDSHNTE, "Browse the Statement Template List")
        Me.cmdDSHNTE.UseVisualStyleBackColor = False
        '
        'cmdDSMan
        '
        Me.cmdDSMan.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSMan.FlatAppearance.BorderSize = 0
        Me.cmdDSMan.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSMan.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSMan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSMan.Location = New System.Drawing.Point(605, 306)
        Me.cmdDSMan.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSMan.Name = "cmdDSMan"
        Me.cmdDSMan.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSMan.TabIndex = 41
        Me.ToolTipSYS.SetToolTip(Me.cmdDSMan, "Browse the Statement Template List")
        Me.cmdDSMan.UseVisualStyleBackColor = False
        '
        'cmdDSFix
        '
        Me.cmdDSFix.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSFix.FlatAppearance.BorderSize = 0
        Me.cmdDSFix.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSFix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSFix.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSFix.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSFix.Location = New System.Drawing.Point(605, 53)
        Me.cmdDSFix.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSFix.Name = "cmdDSFix"
        Me.cmdDSFix.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSFix.TabIndex = 33
        Me.ToolTipSYS.SetToolTip(Me.cmdDSFix, "Browse the Statement Template List")
        Me.cmdDSFix.UseVisualStyleBackColor = False
        '
        'cmdDSPr
        '
        Me.cmdDSPr.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSPr.FlatAppearance.BorderSize = 0
        Me.cmdDSPr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSPr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSPr.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSPr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSPr.Location = New System.Drawing.Point(605, 210)
        Me.cmdDSPr.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSPr.Name = "cmdDSPr"
        Me.cmdDSPr.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSPr.TabIndex = 38
        Me.ToolTipSYS.SetToolTip(Me.cmdDSPr, "Browse the Statement Template List")
        Me.cmdDSPr.UseVisualStyleBackColor = False
        '
        'cmdDSOH
        '
        Me.cmdDSOH.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSOH.FlatAppearance.BorderSize = 0
        Me.cmdDSOH.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSOH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSOH.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSOH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSOH.Location = New System.Drawing.Point(605, 178)
        Me.cmdDSOH.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSOH.Name = "cmdDSOH"
        Me.cmdDSOH.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSOH.TabIndex = 37
        Me.ToolTipSYS.SetToolTip(Me.cmdDSOH, "Browse the Statement Template List")
        Me.cmdDSOH.UseVisualStyleBackColor = False
        '
        'cmdDSRe
        '
        Me.cmdDSRe.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSRe.FlatAppearance.BorderSize = 0
        Me.cmdDSRe.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSRe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSRe.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSRe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSRe.Location = New System.Drawing.Point(605, 242)
        Me.cmdDSRe.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSRe.Name = "cmdDSRe"
        Me.cmdDSRe.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSRe.TabIndex = 39
        Me.ToolTipSYS.SetToolTip(Me.cmdDSRe, "Browse the Statement Template List")
        Me.cmdDSRe.UseVisualStyleBackColor = False
        '
        'cmdDSMrk
        '
        Me.cmdDSMrk.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSMrk.FlatAppearance.BorderSize = 0
        Me.cmdDSMrk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSMrk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSMrk.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSMrk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSMrk.Location = New System.Drawing.Point(605, 146)
        Me.cmdDSMrk.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSMrk.Name = "cmdDSMrk"
        Me.cmdDSMrk.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSMrk.TabIndex = 36
        Me.ToolTipSYS.SetToolTip(Me.cmdDSMrk, "Browse the Statement Template List")
        Me.cmdDSMrk.UseVisualStyleBackColor = False
        '
        'cmdDSHr
        '
        Me.cmdDSHr.BackColor = System.Drawing.Color.Transparent
        Me.cmdDSHr.FlatAppearance.BorderSize = 0
        Me.cmdDSHr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDSHr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDSHr.Image = My.Resources.Resources.Browse16x16
        Me.cmdDSHr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDSHr.Location = New System.Drawing.Point(605, 82)
        Me.cmdDSHr.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDSHr.Name = "cmdDSHr"
        Me.cmdDSHr.Size = New System.Drawing.Size(24, 20)
        Me.cmdDSHr.TabIndex = 34
        Me.ToolTipSYS.SetToolTip(Me.cmdDSHr, "Browse the Statement Template List")
        Me.cmdDSHr.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(365, 276)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 16)
        Me.Label28.TabIndex = 49
        Me.Label28.Text = "RNTE:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(365, 116)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 16)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "HNTE:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(365, 308)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 16)
        Me.Label30.TabIndex = 55
        Me.Label30.Text = "Manual:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(365, 148)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(58, 16)
        Me.Label31.TabIndex = 25
        Me.Label31.Text = "Marketing:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(365, 212)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(58, 16)
        Me.Label32.TabIndex = 37
        Me.Label32.Text = "Percent:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(365, 244)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(58, 16)
        Me.Label33.TabIndex = 43
        Me.Label33.Text = "Recurring:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(365, 180)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(58, 16)
        Me.Label34.TabIndex = 31
        Me.Label34.Text = "Overhead:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(365, 55)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 16)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "Fixed:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(365, 84)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(58, 16)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "Hourly:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDIFix
        '
        Me.cmdDIFix.BackColor = System.Drawing.Color.Transparent
        Me.cmdDIFix.FlatAppearance.BorderSize = 0
        Me.cmdDIFix.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDIFix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDIFix.Image = My.Resources.Resources.Browse16x16
        Me.cmdDIFix.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDIFix.Location = New System.Drawing.Point(302, 50)
        Me.cmdDIFix.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdDIFix.Name = "cmdDIFix"
        Me.cmdDIFix.Size = New System.Drawing.Size(24, 20)
        Me.cmdDIFix.TabIndex = 21
        Me.ToolTipSYS.SetToolTip(Me.cmdDIFix, "Browse the Invoice Template List")
        Me.cmdDIFix.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.Label116)
        Me.UltraTabPageControl9.Controls.Add(Me.Label117)
        Me.UltraTabPageControl9.Controls.Add(Me.Panel4)
        Me.UltraTabPageControl9.Controls.Add(Me.Label114)
        Me.UltraTabPageControl9.Controls.Add(Me.Label115)
        Me.UltraTabPageControl9.Controls.Add(Me.Panel3)
        Me.UltraTabPageControl9.Controls.Add(Me.Label92)
        Me.UltraTabPageControl9.Controls.Add(Me.Label112)
        Me.UltraTabPageControl9.Controls.Add(Me.Panel1)
        Me.UltraTabPageControl9.Controls.Add(Me.Label52)
        Me.UltraTabPageControl9.Controls.Add(Me.Label53)
        Me.UltraTabPageControl9.Controls.Add(Me.Panel2)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(657, 432)
        '
        'Label116
        '
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label116.Location = New System.Drawing.Point(467, 210)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(142, 2)
        Me.Label116.TabIndex = 41
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label117.Location = New System.Drawing.Point(353, 202)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(122, 16)
        Me.Label117.TabIndex = 5
        Me.Label117.Text = "MYOB Sync Reminder:"
        Me.ToolTipSYS.SetToolTip(Me.Label117, "Office Accounting Sync Reminder")
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.optMYOBStartup)
        Me.Panel4.Controls.Add(Me.cmbMYOBWeeklyOn)
        Me.Panel4.Controls.Add(Me.cmbMYOBDayOn)
        Me.Panel4.Controls.Add(Me.optMYOBExit)
        Me.Panel4.Controls.Add(Me.optMYOBDaily)
        Me.Panel4.Controls.Add(Me.optMYOBNever)
        Me.Panel4.Controls.Add(Me.optMYOBWeekly)
        Me.Panel4.Controls.Add(Me.optMYOBMonthly)
        Me.Panel4.Location = New System.Drawing.Point(371, 224)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(249, 147)
        Me.Panel4.TabIndex = 4
        '
        'optMYOBStartup
        '
        Me.optMYOBStartup.Location = New System.Drawing.Point(21, 79)
        Me.optMYOBStartup.Name = "optMYOBStartup"
        Me.optMYOBStartup.Size = New System.Drawing.Size(78, 16)
        Me.optMYOBStartup.TabIndex = 5
        Me.optMYOBStartup.Text = "On Startup"
        '
        'cmbMYOBWeeklyOn
        '
        Me.cmbMYOBWeeklyOn.Items.AddRange(New Object() {"SUNDAY", "MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY"})
        Me.cmbMYOBWeeklyOn.Location = New System.Drawing.Point(127, 6)
        Me.cmbMYOBWeeklyOn.Name = "cmbMYOBWeeklyOn"
        Me.cmbMYOBWeeklyOn.Size = New System.Drawing.Size(94, 21)
        Me.cmbMYOBWeeklyOn.TabIndex = 1
        Me.cmbMYOBWeeklyOn.Text = "SUNDAY"
        '
        'cmbMYOBDayOn
        '
        Me.cmbMYOBDayOn.Location = New System.Drawing.Point(127, 28)
        Me.cmbMYOBDayOn.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.cmbMYOBDayOn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.cmbMYOBDayOn.Name = "cmbMYOBDayOn"
        Me.cmbMYOBDayOn.Size = New System.Drawing.Size(44, 20)
        Me.cmbMYOBDayOn.TabIndex = 3
        Me.cmbMYOBDayOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cmbMYOBDayOn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optMYOBExit
        '
        Me.optMYOBExit.Location = New System.Drawing.Point(21, 55)
        Me.optMYOBExit.Name = "optMYOBExit"
        Me.optMYOBExit.Size = New System.Drawing.Size(59, 16)
        Me.optMYOBExit.TabIndex = 4
        Me.optMYOBExit.Text = "On Exit"
        '
        'optMYOBDaily
        '
        Me.optMYOBDaily.Location = New System.Drawing.Point(21, 103)
        Me.optMYOBDaily.Name = "optMYOBDaily"
        Me.optMYOBDaily.Size = New System.Drawing.Size(51, 16)
        Me.optMYOBDaily.TabIndex = 6
        Me.optMYOBDaily.Text = "Daily"
        '
        'optMYOBNever
        '
        Me.optMYOBNever.Location = New System.Drawing.Point(21, 127)
        Me.optMYOBNever.Name = "optMYOBNever"
        Me.optMYOBNever.Size = New System.Drawing.Size(59, 16)
        Me.optMYOBNever.TabIndex = 7
        Me.optMYOBNever.Text = "Never"
        '
        'optMYOBWeekly
        '
        Me.optMYOBWeekly.Checked = True
        Me.optMYOBWeekly.Location = New System.Drawing.Point(21, 7)
        Me.optMYOBWeekly.Name = "optMYOBWeekly"
        Me.optMYOBWeekly.Size = New System.Drawing.Size(98, 16)
        Me.optMYOBWeekly.TabIndex = 0
        Me.optMYOBWeekly.TabStop = True
        Me.optMYOBWeekly.Text = "Weekly On:"
        '
        'optMYOBMonthly
        '
        Me.optMYOBMonthly.Location = New System.Drawing.Point(21, 31)
        Me.optMYOBMonthly.Name = "optMYOBMonthly"
        Me.optMYOBMonthly.Size = New System.Drawing.Size(106, 16)
        Me.optMYOBMonthly.TabIndex = 2
        Me.optMYOBMonthly.Text = "Monthly On Day:"
        '
        'Label114
        '
        Me.Label114.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label114.Location = New System.Drawing.Point(142, 212)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(127, 2)
        Me.Label114.TabIndex = 38
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label115.Location = New System.Drawing.Point(9, 202)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(142, 16)
        Me.Label115.TabIndex = 4
        Me.Label115.Text = "Peachtree Sync Reminder:"
        Me.ToolTipSYS.SetToolTip(Me.Label115, "Office Accounting Sync Reminder")
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.optPTStartup)
        Me.Panel3.Controls.Add(Me.cmbPTWeeklyOn)
        Me.Panel3.Controls.Add(Me.cmbPTDayOn)
        Me.Panel3.Controls.Add(Me.optPTExit)
        Me.Panel3.Controls.Add(Me.optPTDaily)
        Me.Panel3.Controls.Add(Me.optPTNever)
        Me.Panel3.Controls.Add(Me.optPTWeekly)
        Me.Panel3.Controls.Add(Me.optPTMonthly)
        Me.Panel3.Location = New System.Drawing.Point(27, 224)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(249, 147)
        Me.Panel3.TabIndex = 3
        '
        'optPTStartup
        '
        Me.optPTStartup.Location = New System.Drawing.Point(21, 79)
        Me.optPTStartup.Name = "optPTStartup"
        Me.optPTStartup.Size = New System.Drawing.Size(78, 16)
        Me.optPTStartup.TabIndex = 5
        Me.optPTStartup.Text = "On Startup"
        '
        'cmbPTWeeklyOn
        '
        Me.cmbPTWeeklyOn.Items.AddRange(New Object() {"SUNDAY", "MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY"})
        Me.cmbPTWeeklyOn.Location = New System.Drawing.Point(126, 6)
        Me.cmbPTWeeklyOn.Name = "cmbPTWeeklyOn"
        Me.cmbPTWeeklyOn.Size = New System.Drawing.Size(94, 21)
        Me.cmbPTWeeklyOn.TabIndex = 1
        Me.cmbPTWeeklyOn.Text = "SUNDAY"
        '
        'cmbPTDayOn
        '
        Me.cmbPTDayOn.Location = New System.Drawing.Point(126, 29)
        Me.cmbPTDayOn.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.cmbPTDayOn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.cmbPTDayOn.Name = "cmbPTDayOn"
        Me.cmbPTDayOn.Size = New System.Drawing.Size(44, 20)
        Me.cmbPTDayOn.TabIndex = 3
        Me.cmbPTDayOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cmbPTDayOn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optPTExit
        '
        Me.optPTExit.Location = New System.Drawing.Point(21, 55)
        Me.optPTExit.Name = "optPTExit"
        Me.optPTExit.Size = New System.Drawing.Size(59, 16)
        Me.optPTExit.TabIndex = 4
        Me.optPTExit.Text = "On Exit"
        '
        'optPTDaily
        '
        Me.optPTDaily.Location = New System.Drawing.Point(21, 103)
        Me.optPTDaily.Name = "optPTDaily"
        Me.optPTDaily.Size = New System.Drawing.Size(51, 16)
        Me.optPTDaily.TabIndex = 6
        Me.optPTDaily.Text = "Daily"
        '
        'optPTNever
        '
        Me.optPTNever.Location = New System.Drawing.Point(21, 127)
        Me.optPTNever.Name = "optPTNever"
        Me.optPTNever.Size = New System.Drawing.Size(59, 16)
        Me.optPTNever.TabIndex = 7
        Me.optPTNever.Text = "Never"
        '
        'optPTWeekly
        '
        Me.optPTWeekly.Checked = True
        Me.optPTWeekly.Location = New System.Drawing.Point(21, 7)
        Me.optPTWeekly.Name = "optPTWeekly"
        Me.optPTWeekly.Size = New System.Drawing.Size(98, 16)
        Me.optPTWeekly.TabIndex = 0
        Me.optPTWeekly.TabStop = True
        Me.optPTWeekly.Text = "Weekly On:"
        '
        'optPTMonthly
        '
        Me.optPTMonthly.Location = New System.Drawing.Point(21, 31)
        Me.optPTMonthly.Name = "optPTMonthly"
        Me.optPTMonthly.Size = New System.Drawing.Size(106, 16)
        Me.optPTMonthly.TabIndex = 2
        Me.optPTMonthly.Text = "Monthly On Day:"
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label92.Location = New System.Drawing.Point(459, 28)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(150, 2)
        Me.Label92.TabIndex = 3
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.Color.Transparent
        Me.Label112.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label112.Location = New System.Drawing.Point(353, 20)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(114, 16)
        Me.Label112.TabIndex = 2
        Me.Label112.Text = "OA Sync Reminder:"
        Me.ToolTipSYS.SetToolTip(Me.Label112, "Office Accounting Sync Reminder")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.optSBAStartup)
        Me.Panel1.Controls.Add(Me.cmbSBAWeeklyOn)
        Me.Panel1.Controls.Add(Me.cmbSBADayOn)
        Me.Panel1.Controls.Add(Me.optSBAExit)
        Me.Panel1.Controls.Add(Me.optSBADaily)
        Me.Panel1.Controls.Add(Me.optSBANever)
        Me.Panel1.Controls.Add(Me.optSBAWeekly)
        Me.Panel1.Controls.Add(Me.optSBAMonthly)
        Me.Panel1.Location = New System.Drawing.Point(371, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(249, 147)
        Me.Panel1.TabIndex = 2
        '
        'optSBAStartup
        '
        Me.optSBAStartup.Location = New System.Drawing.Point(21, 72)
        Me.optSBAStartup.Name = "optSBAStartup"
        Me.optSBAStartup.Size = New System.Drawing.Size(78, 18)
        Me.optSBAStartup.TabIndex = 5
        Me.optSBAStartup.Text = "On Startup"
        '
        'cmbSBAWeeklyOn
        '
        Me.cmbSBAWeeklyOn.Items.AddRange(New Object() {"SUNDAY", "MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY"})
        Me.cmbSBAWeeklyOn.Location = New System.Drawing.Point(127, 6)
        Me.cmbSBAWeeklyOn.Name = "cmbSBAWeeklyOn"
        Me.cmbSBAWeeklyOn.Size = New System.Drawing.Size(94, 21)
        Me.cmbSBAWeeklyOn.TabIndex = 1
        Me.cmbSBAWeeklyOn.Text = "SUNDAY"
        '
        'cmbSBADayOn
        '
        Me.cmbSBADayOn.Location = New System.Drawing.Point(127, 28)
        Me.cmbSBADayOn.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.cmbSBADayOn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.cmbSBADayOn.Name = "cmbSBADayOn"
        Me.cmbSBADayOn.Size = New System.Drawing.Size(44, 20)
        Me.cmbSBADayOn.TabIndex = 3
        Me.cmbSBADayOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cmbSBADayOn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optSBAExit
        '
        Me.optSBAExit.Location = New System.Drawing.Point(21, 52)
        Me.optSBAExit.Name = "optSBAExit"
        Me.optSBAExit.Size = New System.Drawing.Size(59, 16)
        Me.optSBAExit.TabIndex = 4
        Me.optSBAExit.Text = "On Exit"
        '
        'optSBADaily
        '
        Me.optSBADaily.Location = New System.Drawing.Point(21, 94)
        Me.optSBADaily.Name = "optSBADaily"
        Me.optSBADaily.Size = New System.Drawing.Size(51, 16)
        Me.optSBADaily.TabIndex = 6
        Me.optSBADaily.Text = "Daily"
        '
        'optSBANever
        '
        Me.optSBANever.Location = New System.Drawing.Point(21, 116)
        Me.optSBANever.Name = "optSBANever"
        Me.optSBANever.Size = New System.Drawing.Size(59, 16)
        Me.optSBANever.TabIndex = 7
        Me.optSBANever.Text = "Never"
        '
        'optSBAWeekly
        '
        Me.optSBAWeekly.Checked = True
        Me.optSBAWeekly.Location = New System.Drawing.Point(21, 8)
        Me.optSBAWeekly.Name = "optSBAWeekly"
        Me.optSBAWeekly.Size = New System.Drawing.Size(98, 16)
        Me.optSBAWeekly.TabIndex = 0
        Me.optSBAWeekly.TabStop = True
        Me.optSBAWeekly.Text = "Weekly On:"
        '
        'optSBAMonthly
        '
        Me.optSBAMonthly.Location = New System.Drawing.Point(21, 29)
        Me.optSBAMonthly.Name = "optSBAMonthly"
        Me.optSBAMonthly.Size = New System.Drawing.Size(106, 16)
        Me.optSBAMonthly.TabIndex = 2
        Me.optSBAMonthly.Text = "Monthly On Day:"
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label52.Location = New System.Drawing.Point(149, 28)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 2)
        Me.Label52.TabIndex = 1
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label53.Location = New System.Drawing.Point(9, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(148, 16)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "QuickBooks Sync Reminder:"
        Me.ToolTipSYS.SetToolTip(Me.Label53, "QuickBooks Sync Reminder")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.optQBStartup)
        Me.Panel2.Controls.Add(Me.cmbQBWeeklyOn)
        Me.Panel2.Controls.Add(Me.cmbQBDayOn)
        Me.Panel2.Controls.Add(Me.optQBExit)
        Me.Panel2.Controls.Add(Me.optQBDaily)
        Me.Panel2.Controls.Add(Me.optQBNever)
        Me.Panel2.Controls.Add(Me.optQBWeekly)
        Me.Panel2.Controls.Add(Me.optQBMonthly)
        Me.Panel2.Location = New System.Drawing.Point(27, 42)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(249, 147)
        Me.Panel2.TabIndex = 1
        '
        'optQBStartup
        '
        Me.optQBStartup.Location = New System.Drawing.Point(21, 73)
        Me.optQBStartup.Name = "optQBStartup"
        Me.optQBStartup.Size = New System.Drawing.Size(80, 16)
        Me.optQBStartup.TabIndex = 5
        Me.optQBStartup.Text = "On Startup"
        '
        'cmbQBWeeklyOn
        '
        Me.cmbQBWeeklyOn.Items.AddRange(New Object() {"SUNDAY", "MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY"})
        Me.cmbQBWeeklyOn.Location = New System.Drawing.Point(125, 6)
        Me.cmbQBWeeklyOn.Name = "cmbQBWeeklyOn"
        Me.cmbQBWeeklyOn.Size = New System.Drawing.Size(94, 21)
        Me.cmbQBWeeklyOn.TabIndex = 1
        Me.cmbQBWeeklyOn.Text = "SUNDAY"
        '
        'cmbQBDayOn
        '
        Me.cmbQBDayOn.Location = New System.Drawing.Point(125, 28)
        Me.cmbQBDayOn.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.cmbQBDayOn.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.cmbQBDayOn.Name = "cmbQBDayOn"
        Me.cmbQBDayOn.Size = New System.Drawing.Size(44, 20)
        Me.cmbQBDayOn.TabIndex = 3
        Me.cmbQBDayOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cmbQBDayOn.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optQBExit
        '
        Me.optQBExit.Location = New System.Drawing.Point(21, 51)
        Me.optQBExit.Name = "optQBExit"
        Me.optQBExit.Size = New System.Drawing.Size(61, 17)
        Me.optQBExit.TabIndex = 4
        Me.optQBExit.Text = "On Exit"
        Me.optQBExit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'optQBDaily
        '
        Me.optQBDaily.Location = New System.Drawing.Point(21, 94)
        Me.optQBDaily.Name = "optQBDaily"
        Me.optQBDaily.Size = New System.Drawing.Size(53, 17)
        Me.optQBDaily.TabIndex = 6
        Me.optQBDaily.Text = "Daily"
        Me.optQBDaily.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'optQBNever
        '
        Me.optQBNever.Location = New System.Drawing.Point(21, 116)
        Me.optQBNever.Name = "optQBNever"
        Me.optQBNever.Size = New System.Drawing.Size(57, 17)
        Me.optQBNever.TabIndex = 7
        Me.optQBNever.Text = "Never"
        Me.optQBNever.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'optQBWeekly
        '
        Me.optQBWeekly.Checked = True
        Me.optQBWeekly.Location = New System.Drawing.Point(21, 7)
        Me.optQBWeekly.Name = "optQBWeekly"
        Me.optQBWeekly.Size = New System.Drawing.Size(98, 17)
        Me.optQBWeekly.TabIndex = 0
        Me.optQBWeekly.TabStop = True
        Me.optQBWeekly.Text = "Weekly On:"
        Me.optQBWeekly.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'optQBMonthly
        '
        Me.optQBMonthly.Location = New System.Drawing.Point(21, 29)
        Me.optQBMonthly.Name = "optQBMonthly"
        Me.optQBMonthly.Size = New System.Drawing.Size(106, 17)
        Me.optQBMonthly.TabIndex = 2
        Me.optQBMonthly.Text = "Monthly On Day:"
        Me.optQBMonthly.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.Label160)
        Me.UltraTabPageControl6.Controls.Add(Me.txtStandardHrsPerDay)
        Me.UltraTabPageControl6.Controls.Add(Me.Label159)
        Me.UltraTabPageControl6.Controls.Add(Me.txtStandardHrsPerWeek)
        Me.UltraTabPageControl6.Controls.Add(Me.Label158)
        Me.UltraTabPageControl6.Controls.Add(Me.Label157)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdFilter)
        Me.UltraTabPageControl6.Controls.Add(Me.Label84)
        Me.UltraTabPageControl6.Controls.Add(Me.Label85)
        Me.UltraTabPageControl6.Controls.Add(Me.Label86)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdDecimal)
        Me.UltraTabPageControl6.Controls.Add(Me.Label83)
        Me.UltraTabPageControl6.Controls.Add(Me.Label82)
        Me.UltraTabPageControl6.Controls.Add(Me.Label81)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdGo)
        Me.UltraTabPageControl6.Controls.Add(Me.txtIR)
        Me.UltraTabPageControl6.Controls.Add(Me.Label56)
        Me.UltraTabPageControl6.Controls.Add(Me.Label57)
        Me.UltraTabPageControl6.Controls.Add(Me.Label61)
    End Sub

End Class
