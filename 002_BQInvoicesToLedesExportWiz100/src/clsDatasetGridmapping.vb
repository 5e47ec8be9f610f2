' Maps a client's own activity and expense codes to LEDES codes, using a DataSet filled from
' LedesActCodeMapping.xml in the application's startup folder. The constructor reads that file if
' it exists and adds whichever of the two mapping tables is missing. It then keys each table on
' its ID column plus ClientID. CustomActivityCode and CustomExpenseCode look up rows by client and
' ID. When no client is given or no row matches, they fall back to the ID itself.
Imports System.Data.OleDb

Public Class clsDatasetGridmapping
    Inherits DataSet

    Private myConn As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Holds the startup folder until DoesFileExist appends the file name, after which it holds the
    ''' full XML path.
    ''' </summary>
    Private strPath As String = System.Windows.Forms.Application.StartupPath

    Public WriteOnly Property SetConn() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            myConn = Value
        End Set
    End Property
    Public Property SetPath() As String
        Get
            Return strPath
        End Get
        Set(ByVal Value As String)
            ' The assigned value is not used; setting the property always points the path at
            ' LedesActCodeMapping.xml in the startup folder.
            strPath = System.Windows.Forms.Application.StartupPath & "\LedesActCodeMapping.xml"
        End Set
    End Property

    Public Sub New()
        If DoesFileExist() = True Then
            ReadXml(strPath)

            If Tables.Contains("Table1") = False Then
                Tables.Add(CreateTable)
            End If
            If Tables.Contains("Table2") = False Then
                Tables.Add(CreateTableExpense)
            End If
        Else
            ' Both tables are added without names, so the DataSet names them Table1 and Table2 in
            ' the order added, which are the names the lookups select from.
            Tables.Add(CreateTable)
            Tables.Add(CreateTableExpense)
        End If
        setPK()
        setPKExpense()

    End Sub
    Private Function DoesFileExist() As Boolean

        ' This changes the field itself, so a second call would append the file name again.
        strPath = strPath & "\LedesActCodeMapping.xml"
        If System.IO.File.Exists(strPath) = True Then
            Return True
        Else
            Return False
        End If

    End Function


#Region "ActivityID"
    Private Function CreateTable() As DataTable
        Dim memGrid As New DataTable
        With memGrid
            .Columns.Add("ClientID", Type.GetType("System.String"))
            .Columns.Add("LEDESActID", Type.GetType("System.String"))
            .Columns.Add("ActivityID", Type.GetType("System.String"))

            Return memGrid
        End With

    End Function
    Private Sub setPK()
        Try
            Dim pk(1) As DataColumn
            ' Keys are set by position, so the activity table must be at index 0. A missing column
            ' or duplicate rows raise an error that the empty Catch swallows, and the table is
            ' left without a key.
            pk(0) = Tables(0).Columns("ActivityID")
            pk(1) = Tables(0).Columns("ClientID")
            Tables(0).PrimaryKey = pk
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns empty for a DBNull or blank activity ID. Returns the ID itself when the client is
    ''' DBNull or blank, or when no mapping row matches. Otherwise it returns the row's LEDESActID,
    ''' or empty if that is DBNull.
    ''' </summary>
    Public Function CustomActivityCode(ByVal sActivityID As Object, ByVal sClientID As Object) As String
        Dim CustomActCode As String = Convert.ToString(sActivityID)


        If sActivityID Is DBNull.Value = False Then
            If sActivityID.ToString.Trim = String.Empty Then Return String.Empty
        Else
            Return String.Empty
        End If
        If sClientID Is DBNull.Value = False Then
            If sClientID.ToString.Trim = String.Empty Then Return CustomActCode
        Else
            Return CustomActCode
        End If
        ' Single quotes are doubled so IDs stay inside the filter literals. For example, client
        ' C'7 and activity A1 give ClientID='C''7' AND ActivityID='A1'.
        Dim strExpression As String = "ClientID='" & sClientID.ToString.Replace("'", "''") & "' AND ActivityID='" & sActivityID.ToString.Replace("'", "''") & "'"
        Dim ar() As DataRow = Tables("Table1").Select(strExpression)
        If ar.Length > 0 Then
            ' Only the first matching row is read.
            CustomActCode = IIf(ar(0).Item("LEDESActID") Is DBNull.Value, "", ar(0)("LEDESActID"))
        End If

        Return CustomActCode
    End Function
#End Region

#Region "ExpenseID"
    Private Function CreateTableExpense() As DataTable
        Dim memGrid As New DataTable
        With memGrid
            .Columns.Add("ClientID", Type.GetType("System.String"))
            .Columns.Add("LEDESActID", Type.GetType("System.String"))
            .Columns.Add("ExpenseID", Type.GetType("System.String"))

            Return memGrid
        End With

    End Function
    Private Sub setPKExpense()
        Try
            Dim pk(1) As DataColumn
            ' The same positional rule applies here: the expense table must be at index 1.
            pk(0) = Tables(1).Columns("ExpenseID")
            pk(1) = Tables(1).Columns("ClientID")
            Tables(1).PrimaryKey = pk
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Works like CustomActivityCode, but searches Table2 and matches on ExpenseID.
    ''' </summary>
    Public Function CustomExpenseCode(ByVal sExpenseID As Object, ByVal sClientID As Object) As String
        Dim CustomActCode As String = Convert.ToString(sExpenseID)


        If sExpenseID Is DBNull.Value = False Then
            If sExpenseID.ToString.Trim = String.Empty Then Return String.Empty
        Else
            Return String.Empty
        End If
        If sClientID Is DBNull.Value = False Then
            If sClientID.ToString.Trim = String.Empty Then Return CustomActCode
        Else
            Return CustomActCode
        End If
        Dim strExpression As String = "ClientID='" & sClientID.ToString.Replace("'", "''") & "' AND ExpenseID='" & sExpenseID.ToString.Replace("'", "''") & "'"
        Dim ar() As DataRow = Tables("Table2").Select(strExpression)
        If ar.Length > 0 Then
            CustomActCode = IIf(ar(0).Item("LEDESActID") Is DBNull.Value, "", ar(0)("LEDESActID"))
        End If

        Return CustomActCode
    End Function
#End Region

End Class
