Public Class frmProgess
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only the Cancel button changes this, setting it to 1; this class never resets it.
    ''' </summary>
    Public CancelStatus As Short = 0
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        CancelStatus = 1
    End Sub
End Class
