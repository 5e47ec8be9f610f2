Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions

Namespace MakeConnections

    ''' <summary>
    ''' The sync settings' database helpers: settings in BQSTable(ParamName, ParamValue), ParamName
    ''' being Section &amp; Key, queries on the given connection (opened when closed), and the CSV
    ''' lists the accounting program exports.
    ''' </summary>
    Public Class clsDatabaseLibrary

        ''' <summary>
        ''' The setting Section &amp; Key, DefaultValue when it is not stored.
        ''' </summary>
        Public Shared Function gf_GetSettings(ByVal SectionName As String, ByVal KeyName As String, ByVal BQConn As OleDbConnection, ByVal DefaultValue As String) As String
            fp_Open(BQConn)
            Using cmd As New OleDbCommand("SELECT ParamValue FROM BQSTable WHERE ParamName = ?", BQConn)
                cmd.Parameters.AddWithValue("ParamName", SectionName & KeyName)
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing OrElse IsDBNull(v) Then Return DefaultValue
                Return CStr(v)
            End Using
        End Function

        ''' <summary>
        ''' Stores Value, as text, as the setting Section &amp; Key.
        ''' </summary>
        Public Shared Sub gf_WriteSettings(ByVal SectionName As String, ByVal KeyName As String, ByVal Value As Object, ByVal BQConn As OleDbConnection)
            fp_Open(BQConn)
            Using cmd As New OleDbCommand("UPDATE BQSTable SET ParamValue = ? WHERE ParamName = ?", BQConn)
                cmd.Parameters.AddWithValue("ParamValue", Value & "")
                cmd.Parameters.AddWithValue("ParamName", SectionName & KeyName)
                If cmd.ExecuteNonQuery() = 0 Then
                    cmd.CommandText = "INSERT INTO BQSTable (ParamValue, ParamName) VALUES (?, ?)"
                    cmd.ExecuteNonQuery()
                End If
            End Using
        End Sub

        ''' <summary>
        ''' One page (PageNumber from 1, PageSize rows) of what the query returns; the query may run
        ''' for TimeOut seconds. A connection this opens stays open when KeepOpen is set.
        ''' </summary>
        Public Shared Function gf_GetDataTable(ByVal BQConn As OleDbConnection, ByVal SQL As String, ByVal PageNumber As Integer, ByVal PageSize As Integer, ByVal TimeOut As Integer, ByVal KeepOpen As Boolean) As DataTable
            Dim dt As New DataTable
            Dim bWasClosed As Boolean = BQConn.State = ConnectionState.Closed
            fp_Open(BQConn)
            Using da As New OleDbDataAdapter(SQL, BQConn)
                da.SelectCommand.CommandTimeout = TimeOut
                da.Fill((PageNumber - 1) * PageSize, PageSize, dt)
            End Using
            If bWasClosed AndAlso Not KeepOpen Then BQConn.Close()
            Return dt
        End Function

        ''' <summary>
        ''' The first value the query returns, "" for no row or a null.
        ''' </summary>
        Public Shared Function gf_ExecuteQueryScalar(ByVal pString As String, ByVal BQConn As OleDbConnection) As String
            If pString.Trim = "" Then Return ""
            fp_Open(BQConn)
            Using pItemCommand As New OleDbCommand(pString, BQConn)
                Return pItemCommand.ExecuteScalar() & ""
            End Using
        End Function

        ''' <summary>
        ''' The CSV file that "SELECT * FROM &lt;file&gt;" names in FolderPath, as a table: the header
        ''' row names the columns. A column schema.ini marks as Text is text; otherwise a column
        ''' whose values are all whole numbers is Integer, as the text driver guesses it.
        ''' </summary>
        Public Shared Function gf_GetDataSetFromCVSFile(ByVal FolderPath As String, ByVal SQL As String) As DataSet
            Dim sFile As String = Regex.Match(SQL, "FROM\s+\[?([^\];]+?)\]?\s*;?\s*$", RegexOptions.IgnoreCase).Groups(1).Value
            Dim rows As List(Of String()) = fp_ReadCsv(Path.Combine(FolderPath, sFile))
            Dim textColumns As List(Of String) = fp_SchemaTextColumns(FolderPath, sFile)
            Dim ds As New DataSet
            Dim dt As DataTable = ds.Tables.Add(Path.GetFileNameWithoutExtension(sFile))
            For c As Integer = 0 To rows(0).Length - 1
                Dim bWhole As Boolean = rows.Count > 1 AndAlso Not textColumns.Contains(rows(0)(c)) AndAlso
                    rows.Skip(1).All(Function(r) c < r.Length AndAlso (r(c) = "" OrElse Integer.TryParse(r(c), 0)))
                dt.Columns.Add(rows(0)(c), If(bWhole, GetType(Integer), GetType(String)))
            Next
            For Each r As String() In rows.Skip(1)
                dt.Rows.Add(r.Take(dt.Columns.Count).Select(Function(v) If(v = "", CObj(DBNull.Value), v)).ToArray())
            Next
            Return ds
        End Function

        ''' <summary>
        ''' Writes schema.ini in the program folder for &lt;TableName&gt;.csv there: a header row and
        ''' every column of that header as Text.
        ''' </summary>
        Public Shared Sub writeSchema(ByVal TableName As String)
            Dim sFile As String = TableName & ".csv"
            Dim header As String() = fp_ReadCsv(Path.Combine(Application.StartupPath, sFile))(0)
            Dim lines As New List(Of String) From {"[" & sFile & "]", "ColNameHeader=True", "Format=CSVDelimited"}
            For i As Integer = 0 To header.Length - 1
                lines.Add("Col" & (i + 1) & "=""" & header(i) & """ Text")
            Next
            File.WriteAllLines(Path.Combine(Application.StartupPath, "schema.ini"), lines)
        End Sub

        Private Shared Sub fp_Open(ByVal BQConn As OleDbConnection)
            If BQConn.State = ConnectionState.Closed Then BQConn.Open()
        End Sub

        Private Shared Function fp_ReadCsv(ByVal FileName As String) As List(Of String())
            Dim rows As New List(Of String())
            Using parser As New FileIO.TextFieldParser(FileName)
                parser.SetDelimiters(",")
                parser.HasFieldsEnclosedInQuotes = True
                While Not parser.EndOfData
                    rows.Add(parser.ReadFields())
                End While
            End Using
            Return rows
        End Function

        ''' <summary>
        ''' The columns schema.ini in FolderPath marks as Text in the file's section.
        ''' </summary>
        Private Shared Function fp_SchemaTextColumns(ByVal FolderPath As String, ByVal FileName As String) As List(Of String)
            Dim columns As New List(Of String)
            Dim sSchema As String = Path.Combine(FolderPath, "schema.ini")
            If Not File.Exists(sSchema) Then Return columns
            Dim bInSection As Boolean
            For Each sLine As String In File.ReadAllLines(sSchema)
                If sLine.StartsWith("[") Then bInSection = String.Equals(sLine.Trim("["c, "]"c, " "c), FileName, StringComparison.OrdinalIgnoreCase)
                Dim m As Match = Regex.Match(sLine, "^Col\d+\s*=\s*""?(.+?)""?\s+Text\s*$", RegexOptions.IgnoreCase)
                If bInSection AndAlso m.Success Then columns.Add(m.Groups(1).Value)
            Next
            Return columns
        End Function

    End Class

End Namespace
