''' <summary>
''' The progress window of the exports: the bar (pbProg), the count (txtProg) and a Cancel button the
''' exports hide. One shared instance, made again once it has been closed.
''' </summary>
Public Class msgForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents pbProg As System.Windows.Forms.ProgressBar
    Friend WithEvents txtProg As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    Private Shared m_vb6FormDefInstance As msgForm

    Public Shared Property DefInstance() As msgForm
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New msgForm()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As msgForm)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Sub New()
        Me.pbProg = New System.Windows.Forms.ProgressBar With {.Location = New Point(12, 12), .Size = New Size(340, 20)}
        Me.txtProg = New System.Windows.Forms.Label With {.Location = New Point(12, 42), .Size = New Size(250, 20)}
        Me.cmdCancel = New System.Windows.Forms.Button With {.Location = New Point(277, 40), .Size = New Size(75, 23), .Text = "&Cancel"}
        Me.Controls.AddRange(New Control() {Me.pbProg, Me.txtProg, Me.cmdCancel})
        Me.ClientSize = New Size(364, 74)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
