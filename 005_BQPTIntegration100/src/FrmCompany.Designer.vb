Partial Class frmCompany
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstCompanies As System.Windows.Forms.ListView
    Public WithEvents DriveList As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents DirList As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCompany))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstCompanies = New System.Windows.Forms.ListView
        Me.DriveList = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.DirList = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lstCompanies)
        Me.Panel1.Controls.Add(Me.DriveList)
        Me.Panel1.Controls.Add(Me.DirList)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 224)
        Me.Panel1.TabIndex = 7
        '
        'cmdCancel
        '
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Location = New System.Drawing.Point(396, 202)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(58, 20)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOk.Location = New System.Drawing.Point(456, 202)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(58, 20)
        Me.cmdOk.TabIndex = 13
        Me.cmdOk.Text = "&OK"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(2, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Directories:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Drives:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(140, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Companies:"
        '
        'lstCompanies
        '
        Me.lstCompanies.Location = New System.Drawing.Point(138, 20)
        Me.lstCompanies.MultiSelect = False
        Me.lstCompanies.Name = "lstCompanies"
        Me.lstCompanies.Size = New System.Drawing.Size(374, 180)
        Me.lstCompanies.TabIndex = 9
        Me.lstCompanies.View = System.Windows.Forms.View.List
        '
        'DriveList
        '
        Me.DriveList.BackColor = System.Drawing.SystemColors.Window
        Me.DriveList.Cursor = System.Windows.Forms.Cursors.Default
        Me.DriveList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DriveList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DriveList.Location = New System.Drawing.Point(2, 198)
        Me.DriveList.Name = "DriveList"
        Me.DriveList.Size = New System.Drawing.Size(134, 21)
        Me.DriveList.TabIndex = 8
        '
        'DirList
        '
        Me.DirList.IntegralHeight = False
        Me.DirList.Location = New System.Drawing.Point(2, 18)
        Me.DirList.Name = "DirList"
        Me.DirList.Size = New System.Drawing.Size(134, 158)
        Me.DirList.TabIndex = 7
        '
        'frmCompany
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(518, 226)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(526, 260)
        Me.MinimumSize = New System.Drawing.Size(526, 260)
        Me.Name = "frmCompany"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Open Peachtree Company"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
