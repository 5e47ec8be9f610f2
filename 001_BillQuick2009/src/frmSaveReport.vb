Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' Saving a changed report: Save overwrites it, Save As gives it a new report name and file name
''' (with the report's own extension). g_Cancel stays True unless OK is clicked; the report viewer
''' does the saving.
''' </summary>
Public Class frmSaveReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the caller before the form loads, which copies it into txtFileName; its extension is
    ''' the one a Save As file name gets. On OK with Save As it receives the new file name.
    ''' </summary>
    Public g_ReportFileName As String
    ''' <summary>
    ''' Set by the caller before loading. On OK with Save As it receives the trimmed report name
    ''' box; for an invoice that box is disabled, so it returns the loaded name trimmed.
    ''' </summary>
    Public g_ReportName As String
    ''' <summary>
    ''' For an invoice, the report name box stays disabled, and OK neither requires a report name
    ''' nor checks ReportList for a duplicate file name.
    ''' </summary>
    Public b_IsInvoice As Boolean
    ''' <summary>
    ''' Only cmdOK_Click clears this. Closing by Cancel, Esc or the title bar leaves it True.
    ''' </summary>
    Public g_Cancel As Boolean = True

    ''' <summary>
    ''' cmdOK_Click tests only optSaveAs, so any state other than Save As checked, including neither
    ''' option checked, saves over the report.
    ''' </summary>
    Friend WithEvents optSave As New RadioButton With {.Text = "Save (replace the report)", .AutoSize = True, .Location = New Point(12, 12)}
    Friend WithEvents optSaveAs As New RadioButton With {.Text = "Save As", .AutoSize = True, .Location = New Point(12, 36)}
    Friend lblName As New Label With {.Text = "Report Name:", .AutoSize = True, .Location = New Point(30, 67)}
    Friend txtReportName As New TextBox With {.Location = New Point(110, 64), .Size = New Size(260, 20), .MaxLength = 100}
    Friend lblFile As New Label With {.Text = "File Name:", .AutoSize = True, .Location = New Point(30, 95)}
    Friend txtFileName As New TextBox With {.Location = New Point(110, 92), .Size = New Size(260, 20), .MaxLength = 255}
    Friend lblInfo As New Label With {.Text = "This saved Report can be accessed from ''Reports'' under the group ''Custom''", _
                                      .Location = New Point(12, 124), .Size = New Size(358, 32)}
    Friend WithEvents cmdOK As New Button With {.Text = "OK", .Location = New Point(214, 162), .Size = New Size(75, 25)}
    ''' <summary>
    ''' Its DialogResult closes the dialog without any handler running, so g_Cancel stays True.
    ''' </summary>
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .Location = New Point(295, 162), .Size = New Size(75, 25), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        MyBase.New()
        Me.Text = "Save Report"
        Me.ClientSize = New Size(384, 198)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.AddRange(New Control() {optSave, optSaveAs, lblName, txtReportName, lblFile, txtFileName, lblInfo, cmdOK, cmdCancel})
        ' Enter runs cmdOK_Click and Esc runs cmdCancel, so the keyboard follows the same paths as
        ' the buttons.
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' The public fields must be set before Show, because they are read only here.
    ''' </summary>
    Private Sub frmSaveReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        txtReportName.Text = g_ReportName
        txtFileName.Text = g_ReportFileName
        ' Called directly because CheckedChanged does not fire when the state never changes; with
        ' Save As unchecked, both boxes start disabled.
        optSaveAs_CheckedChanged(optSaveAs, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The names are entered for Save As only; an invoice is not listed under a report name.
    ''' </summary>
    Private Sub optSaveAs_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optSaveAs.CheckedChanged
        txtReportName.Enabled = optSaveAs.Checked And Not b_IsInvoice
        txtFileName.Enabled = optSaveAs.Checked
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Dim sFile As String = Trim(txtFileName.Text)
        ' The extension of the report being saved, e.g. ".rpt"; it is "" when the current file
        ' name has none.
        Dim sExtension As String = IO.Path.GetExtension(g_ReportFileName)

        If optSaveAs.Checked Then
            ' With Save As, a file name is always required, and a report name is required only
            ' when this is not an invoice.
            If sFile = "" Or (Trim(txtReportName.Text) = "" And Not b_IsInvoice) Then
                MessageBox.Show("Please enter the name and the file name of the new report.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The comparison ignores case: "Sales" becomes "Sales.rpt", while "sales.RPT" is kept
            ' as typed.
            If Not sFile.EndsWith(sExtension, StringComparison.OrdinalIgnoreCase) Then sFile = sFile & sExtension
            If Not b_IsInvoice Then
                ' The positional ? takes the file name with its extension; a count above 0 keeps
                ' the dialog open for another name.
                Using cmd As New OleDbCommand("SELECT COUNT(*) FROM ReportList WHERE ReportFileName = ?", cnGlobal)
                    cmd.Parameters.AddWithValue("ReportFileName", sFile)
                    If CInt(cmd.ExecuteScalar()) > 0 Then
                        MessageBox.Show("A report with the file name '" & sFile & "' already exists. Please enter another file name.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End Using
            End If
            ' The fields change only after every check passes; a plain Save leaves them as the
            ' caller set them.
            g_ReportFileName = sFile
            g_ReportName = Trim(txtReportName.Text)
        End If
        ' This is the only place the dialog reports success.
        g_Cancel = False
        Me.Close()
    End Sub

End Class
