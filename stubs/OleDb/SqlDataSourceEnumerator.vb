' Part of the OleDb stand-in: System.Data.Sql.SqlDataSourceEnumerator (Mono's is not implemented) lists the stand-in's SQL servers.
Imports System.IO

Namespace Global.System.Data.Sql

    ''' <summary>The servers are the folders of the SQL data root (see OleDbConnection); a folder SERVER$INSTANCE is a named instance.</summary>
    Public NotInheritable Class SqlDataSourceEnumerator

        Public Shared ReadOnly Instance As New SqlDataSourceEnumerator()

        Private Sub New()
        End Sub

        Public Function GetDataSources() As DataTable
            Dim dt As New DataTable()
            For Each c As String In New String() {"ServerName", "InstanceName", "IsClustered", "Version"}
                dt.Columns.Add(c)
            Next
            Dim root As String = OleDb.OleDbConnection.SqlDataRoot()
            If Directory.Exists(root) Then
                For Each d As String In Directory.GetDirectories(root)
                    Dim parts As String() = Path.GetFileName(d).Split("$"c)
                    dt.Rows.Add(parts(0), If(parts.Length > 1, CObj(parts(1)), DBNull.Value), "No", "9.00.1399")
                Next
            End If
            Return dt
        End Function
    End Class

End Namespace
