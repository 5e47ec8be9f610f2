Imports Microsoft.Win32

''' <summary>
''' Registry and global settings: HKCU\SOFTWARE\BRINOMEX\{AppName}\{Section} in the registry, and
''' the BQSTable(ParamName, ParamValue) table of the open database, ParamName being Section &amp; Key.
''' </summary>
Module GetRegistrySettings

    Private Const RegRoot As String = "SOFTWARE\BRINOMEX"
    Private Const PrefsApp As String = "BQ100"

    ''' <summary>
    ''' The trimmed value of KeyName under HKCU\SOFTWARE\BRINOMEX\AppName\SectionName, or
    ''' DefaultValue when the key is missing.
    ''' </summary>
    Public Function gf_GetRegSetting(ByVal AppName As String, _
                                 ByVal SectionName As String, _
                                 ByVal KeyName As String, _
                                 ByVal DefaultValue As String) As Object
        Dim rkRoot As RegistryKey = Registry.CurrentUser.OpenSubKey(fp_RegPath(AppName, SectionName))
        If rkRoot Is Nothing Then Return DefaultValue
        Try
            Return Trim$(CStr(rkRoot.GetValue(Trim$(KeyName), DefaultValue)))
        Finally
            rkRoot.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes Value, as text, to KeyName under HKCU\SOFTWARE\BRINOMEX\AppName\SectionName.
    ''' </summary>
    Public Sub gf_SaveRegSetting(ByVal AppName As String, ByVal SectionName As String, ByVal KeyName As String, ByVal Value As Object)
        Using rkRoot As RegistryKey = Registry.CurrentUser.CreateSubKey(fp_RegPath(AppName, SectionName))
            rkRoot.SetValue(Trim$(KeyName), CStr(Value))
        End Using
    End Sub

    ''' <summary>
    ''' The program's preferences: settings of the BQ100 application key.
    ''' </summary>
    Public Function gf_GetRegistryPrefs(ByVal SectionName As String, ByVal KeyName As String) As String
        Return CStr(gf_GetRegSetting(PrefsApp, SectionName, KeyName, ""))
    End Function

    Public Sub gp_SetRegistryPrefs(ByVal SectionName As String, ByVal KeyName As String, ByVal Value As Object)
        gf_SaveRegSetting(PrefsApp, SectionName, KeyName, Value)
    End Sub

    ''' <summary>
    ''' The value of ValueName under HKCU\SubKey, or "" when it is missing.
    ''' </summary>
    Public Function gf_GetfromReg(ByVal SubKey As String, ByVal ValueName As String) As String
        Using rkRoot As RegistryKey = Registry.CurrentUser.OpenSubKey(fp_RegKey(SubKey))
            If rkRoot Is Nothing Then Return ""
            Return CStr(rkRoot.GetValue(ValueName, ""))
        End Using
    End Function

    Public Sub gp_WritetoReg(ByRef BufferString As String, ByRef TheKey As String, ByRef TheKeyValue As String)
        Using RegCheck As RegistryKey = Registry.CurrentUser.CreateSubKey(fp_RegKey(BufferString))
            RegCheck.SetValue(TheKey, TheKeyValue)
        End Using
    End Sub

    ''' <summary>
    ''' The global setting Section &amp; Key from BQSTable, "" when it is not set or no database is open yet (the
    ''' SQL database dialog at start-up).
    ''' </summary>
    Public Function gf_GetSettings(ByVal SectionName As String, ByVal KeyName As String, ByVal ValueType As String) As Object
        If cnGlobal Is Nothing OrElse cnGlobal.State <> ConnectionState.Open Then Return ""
        Using cmd As New OleDb.OleDbCommand("SELECT ParamValue FROM BQSTable WHERE ParamName = ?", cnGlobal)
            cmd.Parameters.AddWithValue("ParamName", SectionName & KeyName)
            Return cmd.ExecuteScalar() & ""
        End Using
    End Function

    ''' <summary>
    ''' Stores Value, as text, as the global setting Section &amp; Key in BQSTable.
    ''' </summary>
    Public Sub gf_WriteSettings(ByVal SectionName As String, ByVal KeyName As String, ByVal Value As Object)
        Using cmd As New OleDb.OleDbCommand("UPDATE BQSTable SET ParamValue = ? WHERE ParamName = ?", cnGlobal)
            cmd.Parameters.AddWithValue("ParamValue", Value & "")
            cmd.Parameters.AddWithValue("ParamName", SectionName & KeyName)
            If cmd.ExecuteNonQuery() = 0 Then
                cmd.CommandText = "INSERT INTO BQSTable (ParamValue, ParamName) VALUES (?, ?)"
                cmd.ExecuteNonQuery()
            End If
        End Using
    End Sub

    Private Function fp_RegPath(ByVal AppName As String, ByVal SectionName As String) As String
        fp_RegPath = RegRoot & "\" & AppName
        If Trim$(SectionName) <> "" Then fp_RegPath &= "\" & Trim$(SectionName)
    End Function

    ''' <summary>
    ''' The key as the program keeps it: a key under SOFTWARE\BQE (where the SQL database dialog writes the
    ''' connection) is the same key under SOFTWARE\BRINOMEX, which start-up reads.
    ''' </summary>
    Private Function fp_RegKey(ByVal SubKey As String) As String
        Return Text.RegularExpressions.Regex.Replace(SubKey, "^SOFTWARE\\BQE\\", RegRoot & "\", Text.RegularExpressions.RegexOptions.IgnoreCase).TrimEnd("\"c)
    End Function

End Module
