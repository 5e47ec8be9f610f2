Option Strict Off
Option Explicit On

''' <summary>
''' The window shown while the program starts; lblProgress tells the current step.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start-up steps write their current step here, e.g. "Opening database..." and "Loading
    ''' settings...".
    ''' </summary>
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label

    Public Sub New()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        ' Layout is suspended while the labels are sized and placed, and resumed at the end of the
        ' constructor.
        Me.SuspendLayout()
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(12, 40)
        Me.lblTitle.Size = New System.Drawing.Size(396, 40)
        ' The title shows the application name from the resources.
        Me.lblTitle.Text = My.Resources.ApplicationName
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgress.Location = New System.Drawing.Point(12, 130)
        Me.lblProgress.Size = New System.Drawing.Size(396, 20)
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ClientSize = New System.Drawing.Size(420, 170)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        ' With no control box, the user cannot close the window from its title bar; only code
        ' closes it.
        Me.ControlBox = False
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ' False resumes layout without forcing an immediate layout pass.
        Me.ResumeLayout(False)
    End Sub

End Class
