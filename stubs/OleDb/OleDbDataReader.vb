' Stand-in for System.Data.OleDb.OleDbDataReader over a Mono.Data.Sqlite reader; a computed date (MAX(date), ...) reads as a Date.
Imports System.Collections
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _r As SqliteDataReader
        ' The first row is read ahead, so that GetFieldType can see whether a computed column holds dates.
        Private _onRow As Boolean
        Private _ahead As Boolean

        Friend Sub New(ByVal reader As SqliteDataReader)
            _r = reader
            ReadAhead()
        End Sub

        Private Sub ReadAhead()
            _onRow = _r.FieldCount > 0 AndAlso _r.Read()
            _ahead = True
        End Sub

        Private Function IsComputedDate(ByVal ordinal As Integer, ByVal v As Object) As Boolean
            Return TypeOf v Is String AndAlso _r.GetDataTypeName(ordinal) = "" AndAlso JetSql.IsStoredDate(CStr(v))
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim v As Object = _r.GetValue(ordinal)
            If IsComputedDate(ordinal, v) Then Return Date.Parse(CStr(v), Globalization.CultureInfo.InvariantCulture)
            Return v
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            If _onRow AndAlso IsComputedDate(ordinal, _r.GetValue(ordinal)) Then Return GetType(Date)
            Return _r.GetFieldType(ordinal)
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
            If _ahead Then
                _ahead = False
            Else
                _onRow = _r.Read()
            End If
            Return _onRow
        End Function

        Public Overrides Function NextResult() As Boolean
            If Not _r.NextResult() Then Return False
            ReadAhead()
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
                Return _r.HasRows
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

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return _r.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return _r.GetSchemaTable()
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return _r.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return _r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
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

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
