' Stand-in for System.Data.OleDb.OleDbConnection (Jet .mdb files and SQLOLEDB catalogs), kept in SQLite files through Mono.Data.Sqlite.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>A Jet data source is a SQLite file at its path, which must exist as for Jet. A SQL Server catalog is the file
    ''' &lt;catalog&gt;.db in the folder &lt;BQ_SQLDATA&gt;/&lt;SERVER&gt; (BQ_SQLDATA defaults to ~/.local/share/BQ100/SQLServer);
    ''' without a catalog the connection reaches the server only. A Jet file opens only with its database password
    ''' (Jet OLEDB:Database Password; ALTER DATABASE PASSWORD sets it); SQL Server logins are not checked, and the server
    ''' keeps no roles or rights. An instance named ...EXPRESS (SERVER\SQLEXPRESS) is an Express edition server.</summary>
    Public Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _state As ConnectionState = ConnectionState.Closed
        Private _dateColumns As HashSet(Of String)
        Friend Sqlite As SqliteConnection
        Friend IsJet As Boolean
        Friend ServerFolder As String
        Friend Catalog As String

        Shared Sub New()
            For Each t As Type In New Type() {GetType(JetSql.IsNullFunction), GetType(JetSql.SwitchFunction), GetType(JetSql.RightFunction), GetType(JetSql.NewIdFunction), GetType(JetSql.ConvertFunction), GetType(JetSql.LikeFunction)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return If(Catalog, "")
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Part("Data Source")
            End Get
        End Property

        ''' <summary>Jet 4.0 answers "04.00.0000"; a SQL Server connection answers as SQL Server 2005.</summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' The value is fixed whatever the file or server, while the real property asks the
                ' provider for its version and throws while the connection is closed.
                Return If(IsJet, "04.00.0000", "09.00.1399")
            End Get
        End Property

        ''' <summary>What SERVERPROPERTY('Edition') answers.</summary>
        Friend ReadOnly Property Edition As String
            Get
                Return If(DataSource.ToUpperInvariant().EndsWith("EXPRESS"), "Express Edition", "Standard Edition")
            End Get
        End Property

        ''' <summary>Value of one key of the connection string ("" when absent).</summary>
        Private Function Part(ByVal key As String) As String
            ' It splits on every semicolon, so a quoted value holding ';' is cut short, unlike the
            ' real connection-string parser, which honours quotes.
            For Each piece As String In _connectionString.Split(";"c)
                Dim i As Integer = piece.IndexOf("="c)
                If i > 0 AndAlso String.Equals(piece.Substring(0, i).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return piece.Substring(i + 1).Trim().Trim(""""c, "'"c)
                End If
            Next
            Return ""
        End Function

        Friend Shared Function SqlDataRoot() As String
            Dim root As String = Environment.GetEnvironmentVariable("BQ_SQLDATA")
            If String.IsNullOrEmpty(root) Then
                root = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BQ100", "SQLServer")
            End If
            Return root
        End Function

        ''' <summary>File of a catalog of this connection's server (matched without regard to case), Nothing if none.</summary>
        Friend Function CatalogFile(ByVal name As String) As String
            For Each f As String In Directory.GetFiles(ServerFolder, "*.db")
                If String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Nothing
        End Function

        Public Overrides Sub Open()
            If _state = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim provider As String = Part("Provider").ToUpperInvariant()
            Dim source As String = Part("Data Source")
            Dim file As String
            IsJet = provider.Contains("JET") OrElse provider.Contains("ACE")
            If IsJet Then
                file = source.Replace("\"c, Path.DirectorySeparatorChar)
                If Not IO.File.Exists(file) Then Throw New OleDbException("Could not find file '" & source & "'.")
            ElseIf provider.StartsWith("SQLOLEDB") OrElse provider.StartsWith("SQLNCLI") Then
                If source = "" Then Throw New OleDbException("[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied.")
                ServerFolder = Path.Combine(SqlDataRoot(), source.ToUpperInvariant().Replace("\"c, "$"c).Replace("/"c, "$"c))
                Directory.CreateDirectory(ServerFolder)
                Catalog = Part("Initial Catalog")
                If Catalog = "" OrElse Catalog.ToUpperInvariant() = "MASTER" Then
                    Catalog = ""
                    file = ":memory:"
                Else
                    file = CatalogFile(Catalog)
                    If file Is Nothing Then Throw New OleDbException("Cannot open database """ & Catalog & """ requested by the login. The login failed.")
                End If
            Else
                Throw New OleDbException("The '" & Part("Provider") & "' provider is not registered on the local machine.")
            End If
            Try
                Sqlite = New SqliteConnection("Data Source=" & file)
                Sqlite.Open()
                If IsJet AndAlso JetPassword() <> Part("Jet OLEDB:Database Password") Then Throw New OleDbException("Not a valid password.")
            Catch ex As Exception
                Close()
                Throw New OleDbException(ex.Message, ex)
            End Try
            _dateColumns = Nothing
            _state = ConnectionState.Open
        End Sub

        ''' <summary>The database password of the Jet file ("" for none), kept in its table MSysPassword.</summary>
        Friend Function JetPassword() As String
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table' AND name='MSysPassword'", Sqlite)
                If cmd.ExecuteScalar() Is Nothing Then Return ""
                cmd.CommandText = "SELECT Pwd FROM MSysPassword"
                Return Convert.ToString(cmd.ExecuteScalar())
            End Using
        End Function

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
            _state = ConnectionState.Closed
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            ' It always throws here, while the real method switches the open connection to another
            ' database.
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' The isolation level is ignored and the transaction returned is SQLite's own, while
            ' the real method passes the level to the provider and returns an OleDbTransaction.
            Return Sqlite.BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>Names of the columns declared as dates in any table (for Jet decimal dates); reread after DDL.</summary>
        Friend Function DateColumns() As HashSet(Of String)
            If _dateColumns Is Nothing Then
                _dateColumns = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                Dim tables As New List(Of String)
                Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table'", Sqlite), r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        tables.Add(r.GetString(0))
                    End While
                End Using
                For Each t As String In tables
                    Using cmd As New SqliteCommand("PRAGMA table_info([" & t & "])", Sqlite), r As SqliteDataReader = cmd.ExecuteReader()
                        While r.Read()
                            If r.GetString(2).ToUpperInvariant().Contains("DATE") Then _dateColumns.Add(r.GetString(1))
                        End While
                    End Using
                Next
            End If
            Return _dateColumns
        End Function

        Friend Sub SchemaChanged()
            _dateColumns = Nothing
        End Sub

        ''' <summary>Catalogs: every catalog of the server. Tables: restrictions {catalog, schema, table, type}.</summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' Only the Catalogs and Tables schemas are served here, and any other GUID throws. For
            ' Tables the real provider also lists views and system tables and fills more columns.
            ' This stub gives only base tables (not named MSys...), ignores the schema and type
            ' restrictions and fills four columns.
            Dim dt As New DataTable()
            If schema = OleDbSchemaGuid.Catalogs Then
                dt.Columns.Add("CATALOG_NAME")
                dt.Columns.Add("DESCRIPTION")
                If ServerFolder IsNot Nothing Then
                    For Each f As String In Directory.GetFiles(ServerFolder, "*.db")
                        dt.Rows.Add(Path.GetFileNameWithoutExtension(f), DBNull.Value)
                    Next
                End If
            ElseIf schema = OleDbSchemaGuid.Tables Then
                For Each c As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                    dt.Columns.Add(c)
                Next
                Dim cat As String = If(restrictions IsNot Nothing AndAlso restrictions.Length > 0 AndAlso restrictions(0) IsNot Nothing, CStr(restrictions(0)), Catalog)
                Dim table As Object = If(restrictions IsNot Nothing AndAlso restrictions.Length > 2, restrictions(2), Nothing)
                Dim other As SqliteConnection = Nothing
                Dim conn As SqliteConnection = Sqlite
                If Not String.Equals(cat, Catalog, StringComparison.OrdinalIgnoreCase) Then
                    Dim f As String = CatalogFile(cat)
                    If f Is Nothing Then Return dt
                    other = New SqliteConnection("Data Source=" & f)
                    other.Open()
                    conn = other
                End If
                Try
                    Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'MSys%' AND (@t IS NULL OR name = @t COLLATE NOCASE)", conn)
                        cmd.Parameters.AddWithValue("@t", If(table, DBNull.Value))
                        Using r As SqliteDataReader = cmd.ExecuteReader()
                            While r.Read()
                                dt.Rows.Add(cat, DBNull.Value, r.GetString(0), "TABLE")
                            End While
                        End Using
                    End Using
                Finally
                    If other IsNot Nothing Then other.Dispose()
                End Try
            Else
                Throw New ArgumentException("Unsupported schema guid.")
            End If
            Return dt
        End Function
    End Class

    ''' <summary>
    ''' Only two of the real class's many schema GUIDs are defined.
    ''' </summary>
    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Catalogs As New Guid("c8b52211-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    ''' <summary>What the provider raises on a failed open or statement.</summary>
    Public Class OleDbException
        Inherits DbException

        ''' <summary>
        ''' The real OleDbException has no public constructor and carries an Errors collection of
        ''' provider errors, while this one holds only a message and an inner exception.
        ''' </summary>
        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>The keys and values of a connection string; setting one rewrites only that key.</summary>
    Public Class OleDbConnectionStringBuilder
        Inherits DbConnectionStringBuilder

        ''' <summary>
        ''' Only this constructor exists, while the real builder also has a parameterless one and
        ''' typed properties such as Provider and DataSource.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub
    End Class

End Namespace
