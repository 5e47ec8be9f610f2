Imports System.IO
Imports Microsoft.Win32
Imports Xunit
Imports BillQuick2009

''' <summary>
''' The start-up path of mdlMain.main: the saved database, its connection and the log-in.
''' </summary>
Public Class StartupTests
    Implements IDisposable

    Private Const ConnectionKey As String = "SOFTWARE\BRINOMEX\BQ100"
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqstart" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Read when the instance is built, before any test writes the key. CreateSubKey opens the key,
    ''' or creates it if missing.
    ''' </summary>
    Private ReadOnly savedSource As Object = Registry.CurrentUser.CreateSubKey(ConnectionKey).GetValue("DataSource")
    Private ReadOnly savedProvider As Object = Registry.CurrentUser.CreateSubKey(ConnectionKey).GetValue("DataProvider")

    Public Sub New()
        Directory.CreateDirectory(dir)
        AppPath = AppDomain.CurrentDomain.BaseDirectory
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The connection is closed before the folder and its database file are deleted.
        gp_cnGlobal(False)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ConnectionKey)
            If savedSource Is Nothing Then key.DeleteValue("DataSource", False) Else key.SetValue("DataSource", savedSource)
            If savedProvider Is Nothing Then key.DeleteValue("DataProvider", False) Else key.SetValue("DataProvider", savedProvider)
        End Using
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Creates a database from the schema and records it in the registry the same way start-up
    ''' reads it. Returns the file's path.
    ''' </summary>
    Private Function NewDatabase() As String
        Dim file As String = Path.Combine(dir, "new.mdb")
        gp_CreateDatabase(file)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ConnectionKey)
            key.SetValue("DataProvider", "JET")
            key.SetValue("DataSource", file)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub NewDatabaseFromSchema_ConnectsThroughSavedSettings()
        NewDatabase()
        Dim connect As String = "", password As String = "", message As String = "", regKey As String = ""
        ' A return of 0 means a connection string was built from the saved settings. regKey comes
        ' back as the subkey under the same parent as ConnectionKey.
        Assert.Equal(0, GetDBConnectString("", dir, connect, password, message, regKey))
        Assert.Equal(0S, gf_AfterConnection60(Nothing, password, connect))
        Assert.Equal("JET", gf_GetfromReg("software\BRINOMEX\" & regKey, "DataProvider"))
        ' A database created from the schema carries version "10.00" in Miscellaneous.
        Assert.Equal("10.00", gf_ExecuteQueryScalar("SELECT VersionNum FROM Miscellaneous", Nothing))
    End Sub

    <Fact>
    Public Sub NoSavedDatabase_AsksForOne()
        Registry.CurrentUser.CreateSubKey(ConnectionKey).DeleteValue("DataSource", False)
        ' With no saved DataSource, the call returns 5002 instead of 0.
        Assert.Equal(5002, GetDBConnectString("", dir, "", "", "", ""))
    End Sub

    <Fact>
    Public Sub FileThatIsNotADatabase_IsRefused()
        Dim file As String = Path.Combine(dir, "notes.mdb")
        ' A file with the .mdb extension but plain-text content.
        System.IO.File.WriteAllText(file, "these are not database pages")
        ' The connection is refused with 4, the same code a wrong password gives.
        Assert.Equal(4S, gf_AfterConnection60(Nothing, "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file))
    End Sub

    <Fact>
    Public Sub SecurityOn_WrongPasswordIsRefused()
        Dim connect As String = "", password As String = "", message As String = "", regKey As String = ""
        NewDatabase()
        GetDBConnectString("", dir, connect, password, message, regKey)
        gf_AfterConnection60(Nothing, password, connect)
        ' isSecurityOn reads SECURITYON from BQSTable. With no row, it reports False.
        Assert.False(isSecurityOn())
        gf_ExecuteQuery("INSERT INTO BQSTable (ParamName, ParamValue) VALUES ('SECURITYON', 'TRUE')", Nothing)
        ' BQUser -1 marks the employee as a program user whose EmpPassword is checked at log-in.
        gf_ExecuteQuery("INSERT INTO Employee (EmployeeID, BQUser, EmpPassword) VALUES ('ADMIN', -1, 'secret')", Nothing)
        Assert.True(isSecurityOn())
        Using fLogin As New frmLogin
            Assert.False(fLogin.fp_CheckLogin("ADMIN", "wrong"))
            Assert.True(fLogin.fp_CheckLogin("ADMIN", "secret"))
        End Using
    End Sub

End Class
