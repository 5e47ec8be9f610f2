Option Strict Off
Option Explicit On
Imports System.Data.OleDb

''' <summary>
''' The log-in window: a user ID and password checked against the employees who are program users
''' (Employee.BQUser). LoginSucess tells the caller whether the user got in.
''' </summary>
Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False unless cmdOK_Click finds a match. The window closes either way, so the caller
    ''' reads this after the window closes.
    ''' </summary>
    Public LoginSucess As Boolean = False

    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Only the user ID is trimmed. The password is compared exactly as typed, spaces included.
        LoginSucess = fp_CheckLogin(txtUserID.Text.Trim, txtPassword.Text)
        If LoginSucess Then
            ' The trimmed ID becomes the session user, which other screens compare, for example
            ' against SUPERVISOR in frmMain.
            gs_UserID = txtUserID.Text.Trim
            gf_UserLog(gs_UserID, "LOGON")
        Else
            MessageBox.Show("The user ID or password is not correct.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' A failed attempt also closes the window, so each showing allows one try.
        Me.Close()
    End Sub

    ''' <summary>
    ''' True when the user is a program user whose password is the one given.
    ''' </summary>
    Friend Function fp_CheckLogin(ByVal UserID As String, ByVal Password As String) As Boolean
        ' BQUser = -1 is the Jet/Access value of a true yes/no field. The ? placeholders are bound
        ' by position, EmployeeID first, then EmpPassword.
        Using cmd As New OleDbCommand("SELECT COUNT(*) FROM Employee WHERE EmployeeID = ? AND EmpPassword = ? AND BQUser = -1", cnGlobal)
            cmd.Parameters.AddWithValue("EmployeeID", UserID)
            cmd.Parameters.AddWithValue("EmpPassword", Password)
            ' COUNT(*) always returns one number, so no match gives 0 and the function returns
            ' False.
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        LoginSucess = False
        Me.Close()
    End Sub

    Private Sub InitializeComponent()
        Dim lblUserID As New System.Windows.Forms.Label
        Dim lblPassword As New System.Windows.Forms.Label
        Me.txtUserID = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        lblUserID.Location = New System.Drawing.Point(12, 18)
        lblUserID.Size = New System.Drawing.Size(80, 20)
        lblUserID.Text = "User ID:"
        lblPassword.Location = New System.Drawing.Point(12, 48)
        lblPassword.Size = New System.Drawing.Size(80, 20)
        lblPassword.Text = "Password:"
        Me.txtUserID.Location = New System.Drawing.Point(96, 15)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(180, 20)
        Me.txtPassword.Location = New System.Drawing.Point(96, 45)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = "*"c
        Me.txtPassword.Size = New System.Drawing.Size(180, 20)
        Me.cmdOK.Location = New System.Drawing.Point(120, 80)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Text = "&OK"
        Me.cmdCancel.Location = New System.Drawing.Point(201, 80)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Text = "&Cancel"
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(290, 115)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {lblUserID, lblPassword, Me.txtUserID, Me.txtPassword, Me.cmdOK, Me.cmdCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = My.Resources.ApplicationName & " Login"
        Me.ResumeLayout(False)
    End Sub

End Class
