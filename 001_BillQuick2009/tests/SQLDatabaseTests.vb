Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Xunit
Imports BillQuick2009

''' <summary>
''' The SQL database dialog (frmSSDB): create, open and upsize on a SQL Server of the OleDb stand-in, and the errors it
''' handles.
''' </summary>
Public Class SQLDatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' Settings in both keys are saved and cleared in the constructor, then restored in Dispose.
    ''' </summary>
    Private ReadOnly keys As String() = {"SOFTWARE\BRINOMEX\BQ100", "SOFTWARE\BRINOMEX\BQ100\frmSSDB"}
    ''' <summary>
    ''' Holds each key's original value names and values until Dispose writes them back.
    ''' </summary>
    Private ReadOnly saved As New Dictionary(Of String, Dictionary(Of String, Object))
    ''' <summary>
    ''' The number of boxes the closer handled during the latest Run. It is reset at the start of
    ''' each Run.
    ''' </summary>
    Private boxes As Integer
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqsql" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        For Each k As String In keys
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(k)
                ' CreateSubKey opens the key, or creates it when absent. Its values are copied out
                ' first, then deleted, so every test starts with empty settings.
                saved(k) = key.GetValueNames().ToDictionary(Function(n) n, Function(n) key.GetValue(n))
                For Each n As String In saved(k).Keys
                    key.DeleteValue(n)
                Next
            End Using
        Next
        Directory.CreateDirectory(dir)
        ' BQ_SQLDATA is pointed at the test folder, where Catalogs expects a folder per server
        ' holding .db files.
        Environment.SetEnvironmentVariable("BQ_SQLDATA", dir)
        AppPath = AppDomain.CurrentDomain.BaseDirectory
        ' The product flavor starts as "ENT". The refusal test switches it to "PRO" to check that
        ' only an Express server is then accepted.
        gs_ProdFlavor = "ENT"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The connection is closed before the folder holding the data is deleted.
        gp_cnGlobal(False)
        gs_ProdFlavor = ""
        gs_ConnectString = ""
        For Each k As String In keys
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(k)
                For Each n As String In key.GetValueNames()
                    ' Values added during the test are removed first, then the originals are
                    ' written back.
                    If Not saved(k).ContainsKey(n) Then key.DeleteValue(n)
                Next
                For Each v As KeyValuePair(Of String, Object) In saved(k)
                    key.SetValue(v.Key, v.Value)
                Next
            End Using
        Next
        Environment.SetEnvironmentVariable("BQ_SQLDATA", Nothing)
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Opens the SQL database dialog as the main menu does; fills it in and presses OK, answers Yes to each question
    ''' and closes each other message box it shows (counted in boxes) and presses Cancel when it stays open. Returns
    ''' what gf_OpenSQLDatabase returns.
    ''' </summary>
    Private Function Run(ByVal server As String, ByVal database As String, Optional ByVal fromOpen As Boolean = False, Optional ByVal upsize As Boolean = False) As Boolean
        ' Set after the first press. If the dialog is still open on a later tick, the OK was
        ' refused, so Cancel is pressed instead.
        Dim pressed As Boolean
        boxes = 0
        ' Using disposes both timers when Run returns.
        Using closer As New Timer With {.Interval = 100}, user As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        ' Every modal form other than the dialog is counted. It
                                        ' gets Yes if it has that button and is closed otherwise.
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal AndAlso Not TypeOf o Is frmSSDB).ToList()
                                            boxes += 1
                                            Dim yes As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                            If yes Is Nothing Then box.Close() Else yes.PerformClick()
                                        Next
                                    End Sub
            ' A timer does not tick again while its handler runs, so the message boxes need a timer of their own.
            AddHandler user.Tick, Sub()
                                      ' Nothing is done until the dialog has appeared.
                                      Dim dlg As frmSSDB = Application.OpenForms.OfType(Of frmSSDB)().FirstOrDefault()
                                      If dlg Is Nothing Then Exit Sub
                                      ' The fields are filled only before the first press, so
                                      ' Cancel leaves whatever the dialog shows.
                                      If Not pressed Then
                                          dlg.cmbServerName.Text = server
                                          dlg.txtUserID.Text = "sa"
                                          dlg.txtPassword.Text = "pw"
                                          dlg.cmbDatabaseName.Text = database
                                      End If
                                      Dim key As String = If(pressed, "kCancel", "kOK")
                                      pressed = True
                                      ' The private toolbar handler is invoked by reflection with
                                      ' the args a click on that tool would carry.
                                      GetType(frmSSDB).GetMethod("TB_ToolClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dlg, _
                                          New Object() {dlg.TB, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(dlg.TB.Tools(key), Nothing)})
                                  End Sub
            closer.Start()
            user.Start()
            ' The call blocks while the dialog is modal; the two timers drive it meanwhile.
            Return gf_OpenSQLDatabase("SQL", fromOpen, upsize)
        End Using
    End Function

    Private Function Catalogs(ByVal server As String) As String()
        Dim folder As String = Path.Combine(dir, server)
        ' A server with no folder yet has no catalogs, so an empty array is returned.
        If Not Directory.Exists(folder) Then Return New String() {}
        Return Directory.GetFiles(folder, "*.db").Select(Function(p) Path.GetFileNameWithoutExtension(p)).ToArray()
    End Function

    <Fact>
    Public Sub NewDatabase_OpensAtTheNextStart()
        Assert.True(Run("OFFICE", "Firm"))
        ' Closing the connection and then reading the saved connection back stands for the
        ' program's next start.
        gp_cnGlobal(False)
        Dim connect As String = "", password As String = "", message As String = "", regKey As String = ""
        ' The saved connection string is read back, and 0 is expected.
        Assert.Equal(0, GetDBConnectString("", dir, connect, password, message, regKey))
        Assert.Equal("SQL", gf_GetfromReg("software\BRINOMEX\" & regKey, "DataProvider"))
        Assert.Equal("pw", password)
        ' The Short 0 is expected when the connection opens.
        Assert.Equal(0S, gf_AfterConnection60(Nothing, password, connect))
        Assert.Equal("Firm", cnGlobal.Database)
        ' The new database is expected to carry "10.00" in Miscellaneous.
        Assert.Equal("10.00", gf_ExecuteQueryScalar("SELECT VersionNum FROM Miscellaneous", Nothing))
    End Sub

    <Fact>
    Public Sub OpenExisting_IsSavedAndOpened()
        Run("OFFICE", "Firm")
        Run("OFFICE", "Other")
        ' Server and catalog are typed in another case. The open is expected to succeed with no
        ' box and to keep the catalog name as typed.
        Assert.True(Run("office", "FIRM", fromOpen:=True))
        Assert.Equal(0, boxes)
        Assert.Equal("FIRM", cnGlobal.Database)
        Assert.Equal("FIRM", gf_GetfromReg("SOFTWARE\BRINOMEX\BQ100", "InitialCatalog"))
    End Sub

    <Fact>
    Public Sub Upsize_CopiesTheRowsOfTheDatabaseFile()
        Dim file As String = Path.Combine(dir, "firm.mdb")
        gp_CreateDatabase(file)
        gs_ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file
        gp_cnGlobal(True)
        ' One client row is inserted in the file, to check that upsizing copies its rows.
        gf_ExecuteQuery("INSERT INTO Client (ClientID, ClientCompany, LastUpdated) VALUES ('ACME', 'Acme Works', #11/02/2026#)", Nothing)
        Assert.True(Run("OFFICE", "FirmUp", upsize:=True))
        Assert.Equal("FirmUp", cnGlobal.Database)
        ' On the server the date is compared as text in year-month-day form.
        Assert.Equal("Acme Works", gf_ExecuteQueryScalar("SELECT ClientCompany FROM Client WHERE LastUpdated = '2026-11-02'", Nothing))
        Assert.Equal("1", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Miscellaneous", Nothing))
    End Sub

    <Fact>
    Public Sub NoServerOrNoName_IsRefused()
        Assert.False(Run("", "Firm"))
        ' An empty server is refused before any server folder is created.
        Assert.Empty(Directory.GetDirectories(dir))
        Assert.False(Run("OFFICE", "", upsize:=True))
        ' boxes is reset in each Run, so this 1 counts only the upsize attempt with no name.
        Assert.Equal(1, boxes)
        Assert.Empty(Catalogs("OFFICE"))
        ' An edition without full SQL Server takes an Express server only.
        gs_ProdFlavor = "PRO"
        Assert.False(Run("OFFICE", "Firm"))
        ' Under "PRO", a plain server is refused and an instance ending in \SQLEXPRESS is
        ' accepted.
        Assert.True(Run("OFFICE\SQLEXPRESS", "Firm"))
    End Sub

    <Fact>
    Public Sub ExistingCatalog_IsKept()
        Run("OFFICE", "Firm")
        gf_ExecuteQuery("INSERT INTO Company (CoName) VALUES ('Kept')", Nothing)
        ' A name that differs only in case counts as the existing catalog, and creating it is
        ' refused.
        Assert.False(Run("OFFICE", "firm"))
        Assert.False(Run("OFFICE", "Firm", upsize:=True))
        ' This count covers only the upsize attempt, which shows one box.
        Assert.Equal(1, boxes)
        Assert.Equal("Kept", gf_ExecuteQueryScalar("SELECT CoName FROM Company", Nothing))
    End Sub

    <Fact>
    Public Sub DatabaseRefusedByTheConversion_LeavesTheOpenOneForTheNextStart()
        Run("OFFICE", "Old")
        ' Old is given an older version number, so opening it triggers the update question.
        gf_ExecuteQuery("UPDATE Miscellaneous SET VersionNum = '9.00'", Nothing)
        Run("OFFICE", "Firm")
        ' Yes to the update: the dialog saves Old's connection, then fails to convert (here the converter is not found
        ' beside the test host; for the user the converter answers Failed) and says the database is not valid.
        Assert.False(Run("OFFICE", "Old", fromOpen:=True))
        ' Two boxes are expected: the update question, answered Yes, and the message that follows.
        Assert.Equal(2, boxes)
        gp_cnGlobal(False)
        Dim connect As String = "", password As String = "", message As String = "", regKey As String = ""
        Assert.Equal(0, GetDBConnectString("", dir, connect, password, message, regKey))
        Assert.Equal(0S, gf_AfterConnection60(Nothing, password, connect))
        ' The saved connection is expected to open Firm again.
        Assert.Equal("Firm", cnGlobal.Database)
    End Sub

    <Fact>
    Public Sub CatalogOfAnotherProgram_IsNotOffered()
        Run("OFFICE", "Firm")
        ' Connecting to the server directly creates a catalog that lacks the program's tables.
        gs_ConnectString = "Provider=SQLOLEDB;Data Source=OFFICE;User ID=sa;Password=pw"
        gp_cnGlobal(True)
        gf_ExecuteQuery("CREATE DATABASE Notes", Nothing)
        Using f As New frmSSDB With {.Type = "SQL", .fromOpen = True}
            f.Show()
            f.cmbServerName.Text = "OFFICE"
            ' The private list-filling method is invoked by reflection after the server name is
            ' set.
            GetType(frmSSDB).GetMethod("fp_populateDBNames", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
            ' Only Firm is expected in the list. Notes is left out.
            Assert.Equal({"Firm"}, CType(f.cmbDatabaseName.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        End Using
        ' Typing Notes anyway is refused with one box.
        Assert.False(Run("OFFICE", "Notes", fromOpen:=True))
        Assert.Equal(1, boxes)
    End Sub

End Class
