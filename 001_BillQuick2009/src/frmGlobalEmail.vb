Option Strict Off
Option Explicit On

Imports CrystalDecisions.Shared

''' <summary>
''' Sends the report by e-mail: it is exported in g_MailFormat (PDF, EXCEL or WORD) to the report
''' engine's mail destination, with the addressees (';' between them), subject and message given
''' here.
''' </summary>
Public Class frmGlobalEmail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the export format in cmdSend_Click. "PDF" and "EXCEL" are matched exactly; any other
    ''' value, empty included, exports as Word.
    ''' </summary>
    Public g_MailFormat As String
    ''' <summary>
    ''' Must be set before Send. Each send overwrites its export destination, format and mail
    ''' options.
    ''' </summary>
    Public g_ReportObject As CrystalDecisions.CrystalReports.Engine.ReportDocument

    Friend lblTo As New Label With {.Text = "To:", .AutoSize = True, .Location = New Point(12, 15)}
    Friend txtTo As New TextBox With {.Location = New Point(80, 12), .Size = New Size(400, 20)}
    Friend lblCC As New Label With {.Text = "Cc:", .AutoSize = True, .Location = New Point(12, 41)}
    Friend txtCC As New TextBox With {.Location = New Point(80, 38), .Size = New Size(400, 20)}
    Friend lblSubject As New Label With {.Text = "Subject:", .AutoSize = True, .Location = New Point(12, 67)}
    Friend utxtSubject As New Infragistics.Win.UltraWinEditors.UltraTextEditor With {.Location = New Point(80, 64), .Size = New Size(400, 20)}
    Friend lblAttachment As New Label With {.AutoSize = True, .Location = New Point(80, 92)}
    Friend txtMessage As New TextBox With {.Location = New Point(12, 114), .Size = New Size(468, 150), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
    Friend WithEvents cmdSend As New Button With {.Text = "Send", .Location = New Point(324, 274), .Size = New Size(75, 25)}
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .Location = New Point(405, 274), .Size = New Size(75, 25)}

    ''' <summary>
    ''' FileName is used only for the attachment label's text. What is sent is the export of
    ''' g_ReportObject.
    ''' </summary>
    Public Sub New(ByVal FileName As String)
        MyBase.New()
        lblAttachment.Text = "Attachment: " & FileName
        Me.Name = "frmGlobalEmail"
        Me.ClientSize = New Size(494, 310)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Controls.AddRange(New Control() {lblTo, txtTo, lblCC, txtCC, lblSubject, utxtSubject, lblAttachment, txtMessage, cmdSend, cmdCancel})
        Me.CancelButton = cmdCancel
    End Sub

    Private Sub cmdSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSend.Click
        If Trim(txtTo.Text) = "" Then
            MessageBox.Show("Please enter the e-mail address to send the report to.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        For Each sAddress As String In (txtTo.Text & ";" & txtCC.Text).Split(";"c)
            If Trim(sAddress) <> "" AndAlso Not gf_IsEmailAddressCorrect(Trim(sAddress)) Then Exit Sub
        Next
        Try
            Me.Cursor = Cursors.WaitCursor
            With g_ReportObject.ExportOptions
                .ExportDestinationType = ExportDestinationType.MicrosoftMail
                Select Case g_MailFormat
                    Case "PDF"
                        .ExportFormatType = ExportFormatType.PortableDocFormat
                    Case "EXCEL"
                        .ExportFormatType = ExportFormatType.Excel
                    Case Else
                        .ExportFormatType = ExportFormatType.WordForWindows
                End Select
                ' The lists go to the mail destination exactly as typed, ';' separators and spaces
                ' included. Only the check above trims them.
                .DestinationOptions = New MicrosoftMailDestinationOptions With {.MailToList = txtTo.Text, .MailCCList = txtCC.Text, _
                                                                                .MailSubject = utxtSubject.Text, .MailMessage = txtMessage.Text}
            End With
            ' Any failure here, including in the mail destination, is caught below and passed to
            ' gp_ExceptionHandler.
            g_ReportObject.Export()
            ' The window closes only after a successful export. On failure it stays open with its
            ' fields filled, so the user can send again.
            Me.Close()
        Catch ex As Exception
            gp_ExceptionHandler(ex, False, True)
        Finally
            ' The cursor is reset in Finally, so it returns to normal on success and on error
            ' alike.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
