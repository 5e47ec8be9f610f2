Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports BQPTIntegration100.BQSyncSettings

''' <summary>
''' The host's entry to the accounting-program sync settings, and what the part shares: the database
''' connection and the accounting program's application object.
''' </summary>
Public Module BQPTMain

    Public cnGlobal As OleDbConnection
    Public PTApplication As Object

    ''' <summary>
    ''' Opens the host's database (ConnectString) and the accounting program, and shows the sync
    ''' settings; DBName is shown as the data file and HelpFolder holds the help file.
    ''' </summary>
    Public Sub gp_ShowSyncSettings(ByVal ConnectString As String, ByVal DBName As String, ByVal HelpFolder As String)
        Dim OpenConnection As New MakeConnections.clsConnection
        clsSyncSettings.gs_ConnectString = ConnectString
        clsSyncSettings.gsHelpFilePath = HelpFolder
        If Not OpenConnection.OpenBQConnection(True) Then Exit Sub
        ' Without the program the form opens all the same, and choosing the version connects.
        OpenConnection.OpenPTConnection()
        Using frmSettings As New clsSyncSettings(cnGlobal, PTApplication)
            frmSettings.BQDBName = DBName
            frmSettings.ShowDialog()
        End Using
        OpenConnection.ClosePTConnection()
        OpenConnection.CloseBQConnection()
    End Sub

End Module
