' Stand-in for System.Data.OleDb.OleDbDataReader over a Mono.Data.Sqlite reader. The rows are read ahead, so that a computed
' column (MAX(date), SUM(amount), ...: no declared type) takes its type from its values: a date reads as a Date, and a number
' is real where any row holds a real one (SQLite keeps a whole MONEY amount as an integer).
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _r As SqliteDataReader
        Private ReadOnly _rows As New List(Of Object())
        Private _types As Type()
        Private _computed As Boolean()
        Private _row As Integer

        ''' <summary>
        ''' All rows of the result are read into memory as the reader is built, while the real
        ''' reader fetches a row at each Read.
        ''' </summary>
        Friend Sub New(ByVal reader As SqliteDataReader)
            _r = reader
            ReadAll()
        End Sub

        ''' <summary>Reads the rows of the current result, and the type of each column.</summary>
        Private Sub ReadAll()
            _rows.Clear()
            _row = -1
            Dim n As Integer = _r.FieldCount
            _types = New Type(n - 1) {}
            _computed = New Boolean(n - 1) {}
            Dim onRow As Boolean = n > 0 AndAlso _r.Read()
            For i As Integer = 0 To n - 1
                _computed(i) = _r.GetDataTypeName(i) = ""
                _types(i) = If(onRow AndAlso IsComputedDate(i, _r.GetValue(i)), GetType(Date), _r.GetFieldType(i))
            Next
            While onRow
                Dim values(n - 1) As Object
                _r.GetValues(values)
                _rows.Add(values)
                onRow = _r.Read()
            End While
            For i As Integer = 0 To n - 1
                Dim ordinal As Integer = i
                If _computed(i) AndAlso _types(i) Is GetType(Long) AndAlso _rows.Exists(Function(row) TypeOf row(ordinal) Is Double) Then _types(i) = GetType(Double)
            Next
        End Sub

        Private Function IsComputedDate(ByVal ordinal As Integer, ByVal v As Object) As Boolean
            Return TypeOf v Is String AndAlso _computed(ordinal) AndAlso JetSql.IsStoredDate(CStr(v))
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim v As Object = _rows(_row)(ordinal)
            If IsComputedDate(ordinal, v) Then Return Date.Parse(CStr(v), Globalization.CultureInfo.InvariantCulture)
            Return v
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(_r.GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _row < _rows.Count Then _row += 1
            Return _row < _rows.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            If Not _r.NextResult() Then Return False
            ReadAll()
            Return True
        End Function

        Public Overrides Sub Close()
            _r.Close()
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _r.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _r.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _r.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _r.RecordsAffected
            End Get
        End Property

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return _r.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return _r.GetOrdinal(name)
        End Function

        ''' <summary>
        ''' It gives SQLite's declared column type ("" for a computed column), not the OLE DB type
        ''' names the real reader reports.
        ''' </summary>
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return _r.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return _r.GetSchemaTable()
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        ''' <summary>
        ''' These getters convert whatever value is stored, so a text or integer column reads as any
        ''' type Convert accepts, while the real reader throws InvalidCastException when the column
        ''' is not of the asked type.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return Copy(DirectCast(GetValue(ordinal), Byte()), dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return Copy(GetString(ordinal).ToCharArray(), dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        ''' <summary>
        ''' It parses the value's text, while the real reader gives a Guid only from a GUID column.
        ''' </summary>
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return New Guid(GetValue(ordinal).ToString())
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function

        ''' <summary>What GetBytes and GetChars give: the part asked for copied into the buffer, or with no buffer the length.</summary>
        Private Shared Function Copy(Of T)(ByVal data As T(), ByVal dataOffset As Long, ByVal buffer As T(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            If buffer Is Nothing Then Return data.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
