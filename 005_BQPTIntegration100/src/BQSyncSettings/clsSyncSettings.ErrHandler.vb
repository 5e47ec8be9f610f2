' Formats an error number, message and procedure name into a dialog for the user, then hands the
' same details to a separate send-message form for remote reporting. A lost disk or network
' connection gets a short reconnect notice instead. The caller can suppress the dialog. In both of
' those cases nothing is sent.
Option Strict Off
Option Explicit On
Imports PeachtreeAccounting
Imports System
Namespace BQSyncSettings
Partial Public Class clsSyncSettings
    Inherits System.Windows.Forms.Form

    Public Sub gp_ErrHandler(ByRef ErrorNumToHandle As Integer, _
                            ByRef ErrorToHandle As String, _
                            ByRef ProcedureName As String, _
                            Optional ByVal NoMessage As Boolean = False)

        ' Errors raised while showing or sending the report are skipped, so a failure here does
        ' not propagate back into the caller.
        On Error Resume Next
        Dim strErrorMsg As String
        Dim strMessageToDispaly As String = "BillQuick has detected an error in the application. Please contact BillQuick" & vbNewLine
        strMessageToDispaly = strMessageToDispaly + "technical support for assistance. You can do so by sending an email" & vbNewLine
        strMessageToDispaly = strMessageToDispaly + "to ""support@helpdesk.example"" or by calling 555-0100. The error details are:" & vbNewLine & vbNewLine

        strErrorMsg = "Procedure Name = " & ProcedureName & vbNewLine
        strErrorMsg = strErrorMsg & "Error Number = " & ErrorNumToHandle & vbNewLine & vbNewLine
        strErrorMsg = strErrorMsg & "Error Message: " & ErrorToHandle & vbNewLine & vbNewLine

        strMessageToDispaly = strMessageToDispaly & strErrorMsg & "Thank You." & vbNewLine

        ' The choice is made on exact message text, not on ErrorNumToHandle, so only an identical
        ' string takes this branch.
        If ErrorToHandle = "Disk or network error." Then
            MessageBox.Show("The connection to the server is lost. Application will attempt to reconnect.", "Network Error", MessageBoxButtons.OK)
        Else
            If NoMessage = False Then
                MsgBox(strMessageToDispaly, MsgBoxStyle.Exclamation, "Warning")
                ' This is the only path into the sending step, so a report goes out only after the
                ' user has seen the dialog.
                GoTo PROC_Mail_Errors
            End If
        End If
CleanUp:
        Exit Sub

PROC_Mail_Errors:
        Application.DoEvents()
        Dim objSendMessage As New BQInstrument100.frmSendMessage
        objSendMessage.SetBRINOMEXServerAddress = "http://errorreports.example/ExceptionData/SendBQExceptionData.asp"
        objSendMessage.SendErrorsToBRINOMEX(ErrorNumToHandle, ErrorToHandle, ProcedureName, "BQQB100Net", Nothing)
        objSendMessage = Nothing

        GoTo CleanUp

    End Sub

End Class
End Namespace
