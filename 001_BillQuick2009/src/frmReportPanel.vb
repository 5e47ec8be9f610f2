Option Strict Off
Option Explicit On

''' <summary>
''' The name dialog of a new memorized report (New, Save with no name, Save As). It adds the row,
''' named, to the "Qry" table of dataSource through dataAdapter; the calling Reports screen then
''' writes its filters into that row.
''' </summary>
Public Class frmReportPanel
    Inherits System.Windows.Forms.Form

    Public dataSource As DataSet
    Public dataAdapter As OleDb.OleDbDataAdapter
    Public callingForm As String
    ''' <summary>
    ''' "New", "Save" or "SaveAs"; it gives the dialog its caption.
    ''' </summary>
    Public newStatus As String
    ''' <summary>
    ''' Shown when the name is taken by another memorized report.
    ''' </summary>
    Public errMessage As String
    Public dialogTop As Integer
    Public dialogLeft As Integer

    Friend WithEvents lblName As New Label With {.Text = "Name:", .AutoSize = True, .Location = New Point(12, 17)}
    Friend WithEvents txtName As New TextBox With {.Location = New Point(60, 14), .Size = New Size(250, 20), .MaxLength = 50}
    Friend WithEvents cmdOK As New Button With {.Text = "OK", .Location = New Point(154, 48), .Size = New Size(75, 25)}
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .Location = New Point(235, 48), .Size = New Size(75, 25), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New Size(324, 84)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.Manual
        Me.Controls.AddRange(New Control() {lblName, txtName, cmdOK, cmdCancel})
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    Private Sub frmReportPanel_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Select Case newStatus
            Case "SaveAs"
                Me.Text = "Save Memorized Report As"
            Case "Save"
                Me.Text = "Save Memorized Report"
            Case Else
                Me.Text = "New Memorized Report"
        End Select
        Me.Location = New Point(dialogLeft, dialogTop)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Dim sName As String = Trim(txtName.Text)
        Dim dtQuery As DataTable = dataSource.Tables("Qry")
        Dim drQuery As DataRow

        If sName = "" Then
            MessageBox.Show("Please enter a name for the memorized report.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If dtQuery.Select("QueryName='" & gf_CleanString(sName) & "'").Length > 0 Then
            MessageBox.Show(errMessage & ": a memorized report named '" & sName & "' already exists.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            drQuery = dtQuery.NewRow
            drQuery("QueryID") = Guid.NewGuid
            drQuery("QueryName") = sName
            drQuery("LastUpdated") = Now
            dtQuery.Rows.Add(drQuery)
            dataAdapter.Update(dtQuery)
            If callingForm = "frmReports" Then frmReports.DefInstance.fp_SaveNewQuery(sName)
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            gp_ExceptionHandler(ex, False, True)
        End Try
    End Sub

End Class
