Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports BQPTIntegration100.BQSyncSettings

Namespace MakeConnections

    ''' <summary>
    ''' Opens and closes the two connections of the sync settings: the database (cnGlobal, on the
    ''' host's connection string) and the accounting program's application object (PTApplication).
    ''' </summary>
    Public Class clsConnection

        Private Const PTProgId As String = "PeachwServer.Application"
        Private Const MsgTitle As String = "BillQuick <--> Peachtree Integration"

        ''' <summary>
        ''' With Open set, opens cnGlobal on clsSyncSettings.gs_ConnectString; otherwise closes it.
        ''' False when the database cannot be opened.
        ''' </summary>
        Public Function OpenBQConnection(ByVal Open As Boolean) As Boolean
            If Not Open Then
                CloseBQConnection()
                Return True
            End If
            Try
                If cnGlobal Is Nothing OrElse cnGlobal.ConnectionString <> clsSyncSettings.gs_ConnectString Then
                    cnGlobal = New OleDbConnection(clsSyncSettings.gs_ConnectString)
                End If
                If cnGlobal.State = ConnectionState.Closed Then cnGlobal.Open()
                Return True
            Catch ex As Exception
                MessageBox.Show("The BillQuick database could not be opened: " & ex.Message, MsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Starts the accounting program (PTApplication). False when it is not installed.
        ''' </summary>
        Public Function OpenPTConnection() As Boolean
            Try
                PTApplication = fp_CreateObject(PTProgId)
                Return True
            Catch ex As Exception
                MessageBox.Show("Peachtree Accounting could not be started: " & ex.Message, MsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End Try
        End Function

        Public Sub CloseBQConnection()
            If Not cnGlobal Is Nothing Then cnGlobal.Close()
        End Sub

        Public Sub ClosePTConnection()
            PTApplication = Nothing
        End Sub

        ''' <summary>
        ''' CreateObject of the ProgId: a class marked with it in an assembly this part references,
        ''' else the registered COM class.
        ''' </summary>
        Private Function fp_CreateObject(ByVal ProgId As String) As Object
            For Each an As AssemblyName In Assembly.GetExecutingAssembly().GetReferencedAssemblies()
                For Each t As Type In Assembly.Load(an).GetExportedTypes()
                    Dim a As ProgIdAttribute = Attribute.GetCustomAttribute(t, GetType(ProgIdAttribute))
                    If Not a Is Nothing AndAlso String.Equals(a.Value, ProgId, StringComparison.OrdinalIgnoreCase) Then Return Activator.CreateInstance(t)
                Next
            Next
            Return CreateObject(ProgId)
        End Function

    End Class

End Namespace
