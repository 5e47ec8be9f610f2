Partial Class frmOpenApp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblOpenFile As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkDefault As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ttTip As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpenApp))
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblOpenFile = New System.Windows.Forms.LinkLabel()
        Me.cmdOpen = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.chkDefault = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ttTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(56, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(336, 40)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "BillQuick Invoices has been exported sucessfully to LEDES Format. Export file is " & _
            "saved at"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOpenFile
        '
        Me.lblOpenFile.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenFile.Location = New System.Drawing.Point(48, 48)
        Me.lblOpenFile.Name = "lblOpenFile"
        Me.lblOpenFile.Size = New System.Drawing.Size(360, 72)
        Me.lblOpenFile.TabIndex = 1
        Me.lblOpenFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(96, 121)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(88, 24)
        Me.cmdOpen.TabIndex = 2
        Me.cmdOpen.Text = "&Open "
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(248, 121)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        '
        'chkDefault
        '
        Me.chkDefault.BackColor = System.Drawing.Color.Transparent
        Me.chkDefault.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkDefault.Checked = True
        Me.chkDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDefault.Location = New System.Drawing.Point(32, 153)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(400, 20)
        Me.chkDefault.TabIndex = 4
        Me.chkDefault.Text = "Open File using "
        Me.ttTip.SetToolTip(Me.chkDefault, "Uncheck to open the file in different application")
        '
        'frmOpenApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(440, 182)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.lblOpenFile)
        Me.Controls.Add(Me.lblMessage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(448, 216)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(448, 216)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(448, 216)
        Me.Name = "frmOpenApp"
        Me.Text = "Exported Successfully"
        Me.ResumeLayout(False)

    End Sub
End Class
