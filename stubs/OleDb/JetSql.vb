' Part of the OleDb stand-in: rewrites the Jet and T-SQL the code sends into SQLite, and the SQL functions SQLite lacks.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>Dates are stored as text "yyyy-MM-dd HH:mm:ss", GUIDs as upper-case text without braces, Yes/No as -1/0;
    ''' text columns compare without regard to case, as in Jet and SQL Server.</summary>
    Friend NotInheritable Class JetSql

        Private Class Token
            Public Kind As String
            Public Text As String
            Public Sub New(ByVal kind As String, ByVal text As String)
                Me.Kind = kind
                Me.Text = text
            End Sub
        End Class

        Private Shared ReadOnly Lexer As New Regex(
            "(?<s>\s+|--[^\n]*)|(?<str>'(?:[^']|'')*')|(?<dstr>""(?:[^""]|"""")*"")|(?<id>\[[^\]]*\]|[A-Za-z_][\w$]*)|" &
            "(?<date>#[^#\n]{1,40}#)|(?<guid>\{guid\s*\{[^}]*\}\s*\}|\{[0-9A-F]{8}-[0-9A-F-]{27}\})|(?<num>\d+\.?\d*(?:[eE][-+]?\d+)?|\.\d+)|(?<param>\?)|" &
            "(?<op><=|>=|<>|!=|\|\||.)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Shared ReadOnly GuidText As New Regex("^\{?([0-9A-F]{8}-[0-9A-F]{4}-[0-9A-F]{4}-[0-9A-F]{4}-[0-9A-F]{12})\}?$", RegexOptions.IgnoreCase)
        Private Shared ReadOnly IsoDate As New Regex("^\d{4}-\d{1,2}-\d{1,2}(?:[ T]\d{1,2}:\d{2}(?::\d{2}(?:\.\d+)?)?)?$")
        Private Shared ReadOnly StoredDate As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")
        Private Shared ReadOnly UsDate As New Regex("^\d{1,2}/\d{1,2}/\d{4}(?: \d{1,2}:\d{2}(?::\d{2})?)?$")
        ''' <summary>
        ''' COUNTER and AUTOINCREMENT become a plain INTEGER column, which SQLite numbers by itself
        ''' only when it is the table's INTEGER PRIMARY KEY; Jet numbers such a column in any case.
        ''' </summary>
        Private Shared ReadOnly TypeMap As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"SHORT", "SMALLINT"}, {"LONG", "INT"}, {"SINGLE", "FLOAT"}, {"UNIQUEIDENTIFIER", "GUID"}, {"COUNTER", "INTEGER"},
            {"AUTOINCREMENT", "INTEGER"}, {"YESNO", "BIT"}, {"DATE", "DATETIME"}, {"SMALLDATETIME", "DATETIME"}, {"CURRENCY", "MONEY"},
            {"BYTE", "TINYINT"}}
        Private Shared ReadOnly TextTypes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "VARCHAR", "NVARCHAR", "CHAR", "NCHAR", "TEXT", "NTEXT", "MEMO", "LONGTEXT", "GUID", "UNIQUEIDENTIFIER"}
        Private Shared ReadOnly Comparisons As New HashSet(Of String) From {"=", "<", ">", "<=", ">=", "<>", "!="}

        Private Sub New()
        End Sub

        Friend Shared Function Canonical(ByVal d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        Friend Shared Function IsStoredDate(ByVal s As String) As Boolean
            Return StoredDate.IsMatch(s)
        End Function

        ''' <summary>A GUID in any of its written forms becomes the stored form; an ISO date becomes the stored date text.</summary>
        Private Shared Function NormalizeText(ByVal s As String) As String
            Dim m As Match = GuidText.Match(s)
            If m.Success Then Return m.Groups(1).Value.ToUpperInvariant()
            ' Any text shaped like a year-month-day value is rewritten, even one meant for a text
            ' column, and gains a 00:00:00 time when it has none, whereas Jet and SQL Server keep
            ' such text as written.
            If IsoDate.IsMatch(s) Then Return Canonical(Date.Parse(s, CultureInfo.InvariantCulture))
            Return s
        End Function

        ''' <summary>A parameter value as SQLite stores it.</summary>
        Friend Shared Function StoredValue(ByVal v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Date Then Return Canonical(CDate(v))
            If TypeOf v Is Guid Then Return v.ToString().ToUpperInvariant()
            If TypeOf v Is Boolean Then Return If(CBool(v), -1, 0)
            If TypeOf v Is String Then Return NormalizeText(CStr(v))
            Return v
        End Function

        Private Shared Function Quote(ByVal s As String) As String
            Return "'" & s.Replace("'", "''") & "'"
        End Function

        ''' <summary>The SQLite text of a Jet (conn.IsJet) or T-SQL statement list.</summary>
        Friend Shared Function Translate(ByVal sql As String, ByVal conn As OleDbConnection) As String
            Dim t As New List(Of Token)
            For Each m As Match In Lexer.Matches(sql)
                For Each kind As String In New String() {"s", "str", "dstr", "id", "date", "guid", "num", "param", "op"}
                    If m.Groups(kind).Success Then
                        t.Add(New Token(kind, m.Value))
                        Exit For
                    End If
                Next
            Next
            Dim sig As New List(Of Integer)
            For i As Integer = 0 To t.Count - 1
                If t(i).Kind <> "s" Then sig.Add(i)
            Next
            Dim paramNo As Integer = 0
            Dim start As Integer = 0
            For k As Integer = 0 To sig.Count
                If k = sig.Count OrElse t(sig(k)).Text = ";" Then
                    Statement(t, sig.GetRange(start, k - start), conn, paramNo)
                    start = k + 1
                End If
            Next
            Dim sb As New StringBuilder()
            For Each tok As Token In t
                sb.Append(tok.Text)
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Rewrites one statement; s holds the indexes of its tokens that are not white space.</summary>
        Private Shared Sub Statement(ByVal t As List(Of Token), ByVal s As List(Of Integer), ByVal conn As OleDbConnection, ByRef paramNo As Integer)
            Dim W As Func(Of Integer, String) = Function(k) If(k >= 0 AndAlso k < s.Count, t(s(k)).Text.ToUpperInvariant(), "")
            Dim isDdl As Boolean = (W(0) = "CREATE" OrElse W(0) = "ALTER") AndAlso W(1) = "TABLE"
            Dim dates As HashSet(Of String) = Nothing
            Dim IsDateColumn As Func(Of Integer, Boolean) =
                Function(k)
                    If k < 0 OrElse t(s(k)).Kind <> "id" Then Return False
                    If dates Is Nothing Then dates = conn.DateColumns()
                    Return dates.Contains(t(s(k)).Text.Trim("["c, "]"c))
                End Function
            ' Jet INSERT: the value of a date column given as a decimal (OLE) date.
            Dim insertDates As New HashSet(Of Integer)
            If conn.IsJet AndAlso W(0) = "INSERT" AndAlso W(3) = "(" Then
                Dim cols As New List(Of Integer)
                Dim k As Integer = 4
                While k < s.Count AndAlso W(k) <> ")"
                    If W(k) <> "," Then cols.Add(k)
                    k += 1
                End While
                If W(k + 1) = "VALUES" AndAlso W(k + 2) = "(" Then
                    Dim n As Integer = 0
                    Dim depth As Integer = 0
                    For v As Integer = k + 3 To s.Count - 1
                        If W(v) = "(" Then depth += 1
                        If W(v) = ")" Then depth -= 1
                        If W(v) = "," AndAlso depth = 0 Then n += 1
                        If t(s(v)).Kind = "num" AndAlso (W(v - 1) = "(" OrElse W(v - 1) = ",") AndAlso (W(v + 1) = "," OrElse W(v + 1) = ")") _
                            AndAlso n < cols.Count AndAlso IsDateColumn(cols(n)) Then insertDates.Add(v)
                    Next
                End If
            End If
            ' A value compared with a date column, or given for one in a Jet INSERT.
            Dim DatePlace As Func(Of Integer, Boolean) =
                Function(k) insertDates.Contains(k) OrElse
                    (Comparisons.Contains(W(k - 1)) OrElse W(k - 1) = "BETWEEN") AndAlso IsDateColumn(k - 2) OrElse
                    W(k - 1) = "AND" AndAlso W(k - 3) = "BETWEEN" AndAlso IsDateColumn(k - 4)
            For k As Integer = 0 To s.Count - 1
                Dim tok As Token = t(s(k))
                Select Case tok.Kind
                    Case "dstr"
                        If conn.IsJet Then tok.Text = Quote(NormalizeText(tok.Text.Substring(1, tok.Text.Length - 2).Replace("""""", """")))
                    Case "str"
                        ' A US date text is rewritten only when a date column stands just left of
                        ' the comparison or BETWEEN; with the column on the right it stays as
                        ' MM/dd/yyyy text, while SQL Server converts it either way.
                        Dim text As String = tok.Text.Substring(1, tok.Text.Length - 2).Replace("''", "'")
                        ' T-SQL: a US date text (MM/dd/yyyy) compared with a date column.
                        If Not conn.IsJet AndAlso UsDate.IsMatch(text) AndAlso DatePlace(k) Then text = Canonical(Date.Parse(text, CultureInfo.InvariantCulture))
                        tok.Text = Quote(NormalizeText(text))
                    Case "date"
                        tok.Text = Quote(Canonical(Date.Parse(tok.Text.Trim("#"c), CultureInfo.InvariantCulture)))
                    Case "guid"
                        tok.Text = Quote(NormalizeText(Regex.Match(tok.Text, "\{[^{}]*\}").Value))
                    Case "param"
                        tok.Text = "@p" & paramNo
                        paramNo += 1
                    Case "op"
                        ' Jet's & reads Null as an empty string, while SQLite's || gives Null when
                        ' either side is Null.
                        If tok.Text = "&" AndAlso conn.IsJet Then tok.Text = "||"
                    Case "num"
                        If conn.IsJet AndAlso DatePlace(k) Then tok.Text = Quote(Canonical(Date.FromOADate(Double.Parse(tok.Text, CultureInfo.InvariantCulture))))
                    Case "id"
                        Dim word As String = W(k)
                        If (word = "TRUE" OrElse word = "FALSE") AndAlso W(k - 1) <> "." AndAlso W(k + 1) <> "(" Then
                            tok.Text = If(word = "TRUE", "-1", "0")
                        ElseIf W(k + 1) = "(" AndAlso (word = "ISNULL" OrElse word = "RIGHT") Then
                            tok.Text = "BQ_" & word
                        ElseIf W(k + 1) = "(" AndAlso word = "CONVERT" Then
                            ' CONVERT(type, x): the type becomes a text argument.
                            tok.Text = "BQ_CONVERT"
                            Dim e As Integer = k + 2
                            Dim depth As Integer = 0
                            Dim typeName As New StringBuilder()
                            While e < s.Count AndAlso Not (depth = 0 AndAlso W(e) = ",")
                                If W(e) = "(" Then depth += 1
                                If W(e) = ")" Then depth -= 1
                                typeName.Append(t(s(e)).Text)
                                t(s(e)).Text = ""
                                e += 1
                            End While
                            t(s(k + 2)).Text = Quote(typeName.ToString())
                        ElseIf word = "TOP" AndAlso (W(k - 1) = "SELECT" OrElse W(k - 1) = "DISTINCT") AndAlso t(s(k + 1)).Kind = "num" Then
                            ' SELECT TOP n ...: LIMIT n at the end of that SELECT.
                            Dim limit As String = " LIMIT " & t(s(k + 1)).Text & " "
                            ' Only a TOP followed by a literal number is moved; a parenthesized
                            ' count is left in place, and with TOP n PERCENT the PERCENT word
                            ' stays, neither of which SQLite accepts, while Jet and SQL Server do.
                            tok.Text = ""
                            t(s(k + 1)).Text = ""
                            Dim depth As Integer = 0
                            Dim e As Integer = k + 2
                            While e < s.Count AndAlso Not (depth = 0 AndAlso W(e) = ")")
                                If W(e) = "(" Then depth += 1
                                If W(e) = ")" Then depth -= 1
                                e += 1
                            End While
                            If e < s.Count Then
                                t(s(e)).Text = limit & t(s(e)).Text
                            Else
                                t(s(s.Count - 1)).Text &= limit
                            End If
                        ElseIf isDdl AndAlso k >= 2 AndAlso t(s(k - 1)).Kind = "id" AndAlso (W(k - 2) = "(" OrElse W(k - 2) = "," OrElse W(k - 2) = "ADD") Then
                            ' A column definition "name type": Jet types, case-insensitive text.
                            If TypeMap.ContainsKey(word) Then tok.Text = TypeMap(word)
                            If TextTypes.Contains(word) Then
                                Dim e As Integer = k
                                If W(k + 1) = "(" Then
                                    e = k + 1
                                    While e < s.Count - 1 AndAlso W(e) <> ")"
                                        e += 1
                                    End While
                                End If
                                ' SQLite's NOCASE folds only ASCII letters, so accented letters
                                ' still compare by case here, unlike in Jet and in SQL Server's
                                ' case-insensitive collations.
                                t(s(e)).Text &= " COLLATE NOCASE"
                            End If
                        ElseIf isDdl AndAlso word = "UNIQUE" AndAlso W(0) = "ALTER" Then
                            ' UNIQUE is dropped from a column added by ALTER TABLE, so duplicates
                            ' in that column are accepted here, unlike in Jet or SQL Server.
                            tok.Text = ""
                        End If
                End Select
            Next
        End Sub

        ' The functions of Jet and T-SQL that the code calls and SQLite lacks (IIF is built in).

        ''' <summary>Jet ISNULL(x): -1 when x is Null; T-SQL ISNULL(x, y): y when x is Null.</summary>
        <SqliteFunction(Name:="BQ_ISNULL", Arguments:=-1, FuncType:=FunctionType.Scalar)>
        Friend Class IsNullFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                If args.Length = 1 Then Return If(TypeOf args(0) Is DBNull, -1, 0)
                Return If(TypeOf args(0) Is DBNull, args(1), args(0))
            End Function
        End Class

        ''' <summary>Jet Switch(cond1, value1, ...): the value of the first true condition, else Null.</summary>
        <SqliteFunction(Name:="SWITCH", Arguments:=-1, FuncType:=FunctionType.Scalar)>
        Friend Class SwitchFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                For i As Integer = 0 To args.Length - 2 Step 2
                    If Not TypeOf args(i) Is DBNull AndAlso Convert.ToDouble(args(i), CultureInfo.InvariantCulture) <> 0 Then Return args(i + 1)
                Next
                Return DBNull.Value
            End Function
        End Class

        <SqliteFunction(Name:="BQ_RIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class RightFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                If TypeOf args(0) Is DBNull Then Return DBNull.Value
                Dim s As String = Convert.ToString(args(0), CultureInfo.InvariantCulture)
                Dim n As Integer = Math.Min(s.Length, Convert.ToInt32(args(1)))
                Return s.Substring(s.Length - n)
            End Function
        End Class

        <SqliteFunction(Name:="NEWID", Arguments:=0, FuncType:=FunctionType.Scalar)>
        Friend Class NewIdFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                Return Guid.NewGuid().ToString().ToUpperInvariant()
            End Function
        End Class

        ''' <summary>T-SQL CONVERT(VARCHAR(n), x): x as text (GUIDs are already text here).</summary>
        <SqliteFunction(Name:="BQ_CONVERT", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class ConvertFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                ' The n of VARCHAR(n) is ignored, so no text is cut short, whereas SQL Server
                ' truncates the result to n characters.
                If TypeOf args(1) Is DBNull OrElse Not CStr(args(0)).ToUpperInvariant().Contains("CHAR") Then Return args(1)
                Return Convert.ToString(args(1), CultureInfo.InvariantCulture)
            End Function
        End Class

        ''' <summary>x LIKE pattern as Jet and SQL Server read it: % and _ are wildcards and [...] matches one character of
        ''' a set, so [_] is an underscore itself; letter case is ignored.</summary>
        <SqliteFunction(Name:="LIKE", Arguments:=2, FuncType:=FunctionType.Scalar)>
        Friend Class LikeFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args As Object()) As Object
                If TypeOf args(0) Is DBNull OrElse TypeOf args(1) Is DBNull Then Return DBNull.Value
                Dim pattern As String = Regex.Replace(CStr(args(0)), "\[[^\]]+\]|.", Function(m) If(m.Value = "%", ".*", If(m.Value = "_", ".", If(m.Length > 1, m.Value.Replace("\", "\\"), Regex.Escape(m.Value)))), RegexOptions.Singleline)
                Return If(Regex.IsMatch(CStr(args(1)), "^" & pattern & "$", RegexOptions.IgnoreCase Or RegexOptions.Singleline), 1, 0)
            End Function
        End Class
    End Class

End Namespace
