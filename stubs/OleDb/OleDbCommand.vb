' Stand-in for System.Data.OleDb.OleDbCommand: rewrites the Jet / T-SQL text for SQLite (JetSql) and runs it through Mono.Data.Sqlite.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        Private _text As String = ""
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Public Shadows Property Connection As OleDbConnection
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
            Set(ByVal value As DbConnection)
                Connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>
        ''' Does nothing here; the real OleDbCommand asks the provider to cancel a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing here, while the real Prepare has the provider prepare the command and needs
        ''' an open connection.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Private Shared ReadOnly CreateDatabase As New Regex("^\s*CREATE\s+DATABASE\s+\[?([^\];\s]+)\]?\s*;?\s*$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly Security As New Regex("^\s*(IF\s+NOT\s+EXISTS\s*\(.*\)\s*)?(CREATE\s+ROLE|GRANT)\b", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Shared ReadOnly ServerProperty As New Regex("SERVERPROPERTY\s*\(\s*'Edition'\s*\)", RegexOptions.IgnoreCase)
        Private Shared ReadOnly AlterPassword As New Regex("^\s*ALTER\s+DATABASE\s+PASSWORD\s+(\[[^\]]*\]|\S+)\s+(\[[^\]]*\]|\S+)\s*;?\s*$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly AlterColumn As New Regex("^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+ALTER\s+COLUMN\s+\[?(\w+)\]?\s+[^;]+;?\s*$", RegexOptions.IgnoreCase)

        ''' <summary>The SQLite command for this text and these parameters. CREATE DATABASE (server connection) makes a
        ''' catalog file; ALTER COLUMN keeps the column (SQLite types are not enforced), failing if it is missing;
        ''' ALTER DATABASE PASSWORD new old (? for a parameter, NULL for none) sets a Jet file's password when old is its password.
        ''' Roles and rights (CREATE ROLE, GRANT) are accepted and not kept.</summary>
        Private Function Build() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection.")
            End If
            Dim sql As String = _text
            Dim m As Match = CreateDatabase.Match(sql)
            If m.Success AndAlso Connection.ServerFolder IsNot Nothing Then
                If Connection.CatalogFile(m.Groups(1).Value) IsNot Nothing Then Throw New OleDbException("Database '" & m.Groups(1).Value & "' already exists.")
                SqliteConnection.CreateFile(Path.Combine(Connection.ServerFolder, m.Groups(1).Value & ".db"))
                sql = "SELECT NULL WHERE 0"
            End If
            If Security.IsMatch(sql) AndAlso Connection.ServerFolder IsNot Nothing Then sql = "SELECT NULL WHERE 0"
            sql = ServerProperty.Replace(sql, "'" & Connection.Edition & "'")
            m = AlterPassword.Match(sql)
            If m.Success AndAlso Connection.IsJet Then
                Dim pwd(1) As String
                Dim p As Integer = 0
                For g As Integer = 1 To 2
                    pwd(g - 1) = m.Groups(g).Value.Trim("["c, "]"c)
                    If pwd(g - 1) = "?" Then
                        pwd(g - 1) = Convert.ToString(_parameters(p).Value)
                        p += 1
                    ElseIf pwd(g - 1).ToUpperInvariant() = "NULL" Then
                        pwd(g - 1) = ""
                    End If
                Next
                If Connection.JetPassword() <> pwd(1) Then Throw New OleDbException("Not a valid password.")
                Dim cmdPwd As New SqliteCommand("CREATE TABLE IF NOT EXISTS MSysPassword (Pwd TEXT); DELETE FROM MSysPassword; INSERT INTO MSysPassword VALUES (@p)", Connection.Sqlite)
                cmdPwd.Parameters.AddWithValue("@p", pwd(0))
                Return cmdPwd
            End If
            m = AlterColumn.Match(sql)
            If m.Success Then sql = "SELECT [" & m.Groups(2).Value & "] FROM [" & m.Groups(1).Value & "] WHERE 0"
            Dim cmd As New SqliteCommand(JetSql.Translate(sql, Connection), Connection.Sqlite)
            Dim positional As Boolean = sql.Contains("?")
            For i As Integer = 0 To _parameters.Count - 1
                Dim p As OleDbParameter = DirectCast(_parameters(i), OleDbParameter)
                ' Without a ? in the text, each parameter is bound by its name; the real OleDb
                ' provider ignores names for text commands and binds only by position to ? marks.
                cmd.Parameters.AddWithValue(If(positional, "@p" & i, "@" & p.ParameterName.TrimStart("@"c)), p.StoredValue())
            Next
            Return cmd
        End Function

        ''' <summary>Runs the SQLite command, raising its failures as OleDbException.</summary>
        Private Function Run(Of T)(ByVal action As Func(Of SqliteCommand, T)) As T
            Try
                Dim result As T = action(Build())
                If Regex.IsMatch(_text, "^\s*(CREATE|ALTER|DROP)\b", RegexOptions.IgnoreCase) Then Connection.SchemaChanged()
                Return result
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message.Replace("SQLite error", "").Trim(), ex)
            End Try
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return DirectCast(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return Run(Function(c) New OleDbDataReader(c.ExecuteReader(behavior)))
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Run(Function(c) c.ExecuteNonQuery())
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                Return If(r.Read(), r.GetValue(0), Nothing)
            End Using
        End Function
    End Class

End Namespace
