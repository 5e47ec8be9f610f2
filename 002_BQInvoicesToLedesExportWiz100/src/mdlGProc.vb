Option Strict Off
Option Explicit On
Imports System.Data.OleDb

''' <summary>
''' The wizard's registry and query helpers.
''' </summary>
Module mdlGProc

    ''' <summary>
    ''' Where the wizard keeps its options, under HKEY_CURRENT_USER.
    ''' </summary>
    Public Const REGKEY As String = "SOFTWARE\BRINOMEX\BQ100\BQLEDES"

    ''' <summary>
    ''' The value of ValueName under HKCU\SubKey, or Nothing when it is missing.
    ''' </summary>
    Public Function gf_GetfromReg(ByVal SubKey As String, ByVal ValueName As String) As String
        Using rkRoot As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKey)
            If rkRoot Is Nothing Then Return Nothing
            Return rkRoot.GetValue(ValueName)
        End Using
    End Function

    ''' <summary>
    ''' The rows a query returns, on a connection of its own to the database.
    ''' </summary>
    Public Function gf_genericQueryExecute(ByVal pString As String, ByVal BQConnString As String) As DataTable
        Dim dt As New DataTable
        Using cn As New OleDbConnection(BQConnString), da As New OleDbDataAdapter(pString, cn)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' The first value a query returns (DBNull for a null), on a connection of its own.
    ''' </summary>
    Public Function gf_genericScalarExecute(ByVal pString As String, ByVal BQConnString As String) As Object
        Using cn As New OleDbConnection(BQConnString), cmd As New OleDbCommand(pString, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module
