Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' The program's globals and shared helpers: the database connection, queries, error handling,
''' theme, the start-up connect steps and security.
''' </summary>
Module mdlGProc

    Public AppPath As String
    Public gsHelpFilePath As String
    Public gs_SourceTag As String
    Public gs_DBDir As String
    Public gs_InitialCatalog As String
    Public gs_UserID As String
    Public gs_CoName As String
    Public gs_ClosingDate As String
    Public gb_SecurityOn As Boolean
    Public gi_ForceLogin As Boolean
    ''' <summary>
    ''' Edition and product code come from the licence; nothing in this program sets them.
    ''' </summary>
    Public gs_ProdFlavor As String = ""
    Public gs_ProdCode As String = ""
    Public cnGlobal As OleDbConnection
    Public objBQInstrumentGlobal As BQInstrument100.clsInstrument

    ''' <summary>
    ''' Rights per screen and command, 1 = allowed, 0 = denied.
    ''' </summary>
    Public gi_MainSec(), gi_SettingsSec(), gi_ProjectSec(), gi_ReportsSec(), gi_ReportsMenuStandardSec() As Short

    Private Const ConnectionKey As String = "SOFTWARE\BRINOMEX\BQ100"
    

#Region "Database"

    ''' <summary>
    ''' Closes cnGlobal and, when Open is set, opens it again on gs_ConnectString.
    ''' </summary>
    Public Sub gp_cnGlobal(ByVal Open As Boolean)
        If Not cnGlobal Is Nothing Then cnGlobal.Close()
        If Open Then
            cnGlobal = New OleDbConnection(gs_ConnectString)
            cnGlobal.Open()
        End If
    End Sub

    ''' <summary>
    ''' The first value the query returns, "" for no row or a null, a GUID as its text; Nothing means
    ''' cnGlobal.
    ''' </summary>
    Public Function gf_ExecuteQueryScalar(ByVal pString As String, ByVal BQConn As OleDbConnection) As String
        If pString.Trim = "" Then Return ""
        Using pItemCommand As New OleDbCommand(pString, If(BQConn, cnGlobal))
            Dim oValue As Object = pItemCommand.ExecuteScalar()
            Return If(TypeOf oValue Is Guid, oValue.ToString(), oValue & "")
        End Using
    End Function

    ''' <summary>
    ''' Runs a statement and returns the number of rows it changed; Nothing means cnGlobal.
    ''' </summary>
    Public Function gf_ExecuteQuery(ByVal pString As String, ByVal BQConn As OleDbConnection) As Integer
        Using pItemCommand As New OleDbCommand(pString, If(BQConn, cnGlobal))
            Return pItemCommand.ExecuteNonQuery()
        End Using
    End Function

#End Region

#Region "Errors"

    ''' <summary>
    ''' Shows the error and then reports it; with NoMessage set, neither happens.
    ''' </summary>
    Public Sub gp_ErrHandler(ByVal ErrorNumToHandle As Integer, ByVal ErrorToHandle As String, Optional ByVal ProcedureName As String = "", _
                             Optional ByVal NoMessage As Boolean = False, Optional ByVal SendReport As Boolean = True)
        On Error Resume Next
        If NoMessage Then Exit Sub
        MsgBox(My.Resources.ApplicationName & " has detected an error in the application. The error details are:" & vbNewLine & vbNewLine & _
               "Procedure Name = " & ProcedureName & vbNewLine & "Error Number = " & ErrorNumToHandle & vbNewLine & vbNewLine & _
               "Error Message: " & ErrorToHandle, MsgBoxStyle.Exclamation, "Warning")
        If SendReport Then
            Dim objSendMessage As New BQInstrument100.frmSendMessage
            objSendMessage.SendErrorsToBRINOMEX(ErrorNumToHandle, ErrorToHandle, ProcedureName, "BQ100", Nothing)
        End If
    End Sub

    Public Sub gp_ExceptionHandler(ByVal ex As Exception, Optional ByVal NoMessage As Boolean = False, Optional ByVal SendReport As Boolean = True)
        gp_ErrHandler(Err.Number, ex.Message, If(ex.TargetSite Is Nothing, "", ex.TargetSite.Name), NoMessage, SendReport)
    End Sub

#End Region

    ''' <summary>
    ''' Makes the named theme current; the screens read it as they open.
    ''' </summary>
    Public Sub gp_ApplyTheme(ByVal ThemeName As String, ByVal InitialLoad As Boolean)
        gs_CurrentTheme = ThemeName
    End Sub

    ''' <summary>
    ''' The stored secrets' encoding is not part of this program: the text is returned as it is.
    ''' </summary>
    Public Function DoDecrypt(ByVal EncryptedText As String) As String
        Return EncryptedText
    End Function

#Region "Start-up"

    ''' <summary>
    ''' Builds the connection string of the database saved under HKCU\SOFTWARE\BRINOMEX\BQ100 and
    ''' tries it. Returns 0 when it opens, 5002 when no database is saved, otherwise the error code,
    ''' with the error text in ErrorText. RegistryKey gets the key under SOFTWARE\BRINOMEX.
    ''' </summary>
    Public Function GetDBConnectString(ByVal AppName As String, ByVal AppStartPath As String, ByRef ConnectString As String, _
                                       ByRef SAPassword As String, ByRef ErrorText As String, ByRef RegistryKey As String) As Integer
        RegistryKey = "BQ100"
        gs_DBDir = gf_GetfromReg(ConnectionKey, "DataSource")
        SAPassword = DoDecrypt(gf_GetfromReg(ConnectionKey, "SQLsaPwd"))
        If gs_DBDir = "" Then Return 5002
        If gf_GetfromReg(ConnectionKey, "DataProvider") = "SQL" Then
            gs_InitialCatalog = gf_GetfromReg(ConnectionKey, "InitialCatalog")
            ConnectString = fp_SQLConnectString(gs_DBDir, gf_GetfromReg(ConnectionKey, "SQLsaID"), SAPassword, gs_InitialCatalog, _
                                                gf_GetfromReg(ConnectionKey, "UseWinAuth"))
        Else
            gs_DBPwd = gf_GetfromReg(ConnectionKey, "DBPwd")
            ConnectString = fp_JetConnectString(gs_DBDir)
        End If
        Try
            Using cn As New OleDbConnection(ConnectString)
                cn.Open()
            End Using
        Catch ex As OleDbException
            ErrorText = ex.Message
            Return ex.ErrorCode
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Opens cnGlobal on the connection string. Returns 0 for a database of this program, 4 when it
    ''' cannot be opened and 1 when it is not one of this program's databases.
    ''' </summary>
    Public Function gf_AfterConnection60(ByVal fSplash As frmSplash, ByVal SAPassword As String, ByVal ConnectString As String) As Short
        If Not fSplash Is Nothing Then fSplash.lblProgress.Text = "Opening database..."
        gs_ConnectString = ConnectString
        Try
            gp_cnGlobal(True)
        Catch ex As Exception
            Return 4
        End Try
        Try
            If gf_ExecuteQueryScalar("SELECT VersionNum FROM Miscellaneous", cnGlobal) = "" Then Return 1
            gs_CoName = gf_ExecuteQueryScalar("SELECT TOP 1 CoName FROM Company", cnGlobal)
        Catch ex As Exception
            Return 1
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Lets the user open an existing database file or create a new one (or a SQL Server database, in the
    ''' editions that have them), until one opens. The choice is saved for the next start. Returns 0 once a
    ''' database is open, 1 when the user quits.
    ''' </summary>
    Public Function gf_IfNotValidDB(ByVal fSplash As frmSplash) As Integer
        Dim sFile As String
        Dim iChoice As DialogResult
        If Not fSplash Is Nothing Then fSplash.Visible = False
        gs_DBPwd = ""
        Do
            iChoice = MessageBox.Show("Choose the database to work with." & vbCrLf & vbCrLf & _
                                      "Yes: open an existing database" & vbCrLf & "No: create a new database" & vbCrLf & "Cancel: exit", _
                                      My.Resources.ApplicationName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            ' The editions whose SQL database commands gp_SecurityCheck enables may keep it on a SQL Server.
            If iChoice <> DialogResult.Cancel AndAlso (gs_ProdFlavor = "ENT" Or gs_ProdFlavor = "PRO") AndAlso _
               MessageBox.Show("Keep the database on a SQL Server?", My.Resources.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If gf_OpenSQLDatabase(If(gs_ProdFlavor = "ENT", "SQL", "MSDE"), iChoice = DialogResult.Yes, False) Then
                    If Not fSplash Is Nothing Then fSplash.Visible = True
                    Return 0
                End If
                Continue Do
            End If
            Select Case iChoice
                Case DialogResult.Yes
                    sFile = fp_AskFile(New OpenFileDialog)
                Case DialogResult.No
                    sFile = fp_AskFile(New SaveFileDialog)
                    If sFile <> "" Then
                        Try
                            gp_CreateDatabase(sFile)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, My.Resources.ApplicationName)
                            sFile = ""
                        End Try
                    End If
                Case Else
                    Return 1
            End Select
            If sFile <> "" Then
                If gf_AfterConnection60(fSplash, "", fp_JetConnectString(sFile)) = 0 Then Exit Do
                MessageBox.Show(sFile & vbCrLf & "is not a " & My.Resources.ApplicationName & " database.", My.Resources.ApplicationName)
            End If
        Loop
        gs_DBDir = sFile
        gs_DataProvider = "JET"
        gf_SaveRegSetting("BQ100", "", "DataProvider", gs_DataProvider)
        gf_SaveRegSetting("BQ100", "", "DataSource", gs_DBDir)
        gf_SaveRegSetting("BQ100", "", "DBPwd", gs_DBPwd)
        If Not fSplash Is Nothing Then fSplash.Visible = True
        Return 0
    End Function

    ''' <summary>
    ''' Makes a new database file from the schema that ships with the program.
    ''' </summary>
    Public Sub gp_CreateDatabase(ByVal FileName As String)
        File.Create(FileName).Close()
        Using cn As New OleDbConnection(fp_JetConnectString(FileName))
            cn.Open()
            gp_CreateTables(cn)
        End Using
    End Sub

    ''' <summary>
    ''' Runs the schema that ships with the program on an empty database.
    ''' </summary>
    Public Sub gp_CreateTables(ByVal cn As OleDbConnection)
        For Each sStatement As String In Text.RegularExpressions.Regex.Split(File.ReadAllText(Path.Combine(AppPath, "Database", "BillQuick.sql")), ";\s*$", Text.RegularExpressions.RegexOptions.Multiline)
            If sStatement.Trim <> "" Then gf_ExecuteQuery(sStatement, cn)
        Next
    End Sub

    ''' <summary>
    ''' A Jet connection to the file, with the database password when there is one.
    ''' </summary>
    Friend Function fp_JetConnectString(ByVal FileName As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName & If(gs_DBPwd = "", "", ";Jet OLEDB:Database Password=" & gs_DBPwd)
    End Function

    Private Function fp_AskFile(ByVal dlg As FileDialog) As String
        dlg.Filter = "Database files (*.mdb)|*.mdb|All files (*.*)|*.*"
        dlg.DefaultExt = "mdb"
        If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
        Return ""
    End Function

    ''' <summary>
    ''' Whether users must log in: the global setting SECURITY/ON.
    ''' </summary>
    Public Function isSecurityOn() As Boolean
        Return CStr(gf_GetSettings("SECURITY", "ON", "String")).ToUpper = "TRUE"
    End Function

    ''' <summary>
    ''' Records a user's logon or logoff.
    ''' </summary>
    Public Sub gf_UserLog(ByVal UserID As String, ByVal Action As String)
        Using cmd As New OleDbCommand("INSERT INTO UserLog (UserID, Action, LogDate) VALUES (?, ?, ?)", cnGlobal)
            cmd.Parameters.AddWithValue("UserID", UserID)
            cmd.Parameters.AddWithValue("Action", Action)
            cmd.Parameters.AddWithValue("LogDate", Now)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Fills the rights arrays for the logged-in user: every right is granted, as the database keeps
    ''' no rights per user.
    ''' </summary>
    Public Sub gp_fillSecurityArrays()
        gi_MainSec = fp_AllAllowed()
        gi_SettingsSec = fp_AllAllowed()
        gi_ProjectSec = fp_AllAllowed()
        gi_ReportsSec = fp_AllAllowed()
        gi_ReportsMenuStandardSec = fp_AllAllowed()
    End Sub

    Private Function fp_AllAllowed() As Short()
        Dim sec(30) As Short
        For i As Integer = 0 To sec.Length - 1
            sec(i) = 1
        Next
        Return sec
    End Function

    ''' <summary>
    ''' Enables the main menu's menus by the user's rights (gi_MainSec, in menu order); MenuKey
    ''' names one menu, "" means all of them.
    ''' </summary>
    Public Sub gp_ModifyMainMenu(ByVal MenuKey As String)
        With frmMain.DefInstance.MainMenu.Toolbars(1)
            For i As Integer = 0 To .Tools.Count - 1
                If MenuKey = "" OrElse String.Compare(.Tools(i).Key, MenuKey, True) = 0 Then
                    .Tools(i).SharedProps.Enabled = (gi_MainSec(i) = 1)
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' The last start-up step: the report folders are set, and the main window shows the open
    ''' database, the user and the memorized reports.
    ''' </summary>
    Public Sub gp_FinalSettings(ByVal fSplash As frmSplash)
        If Not fSplash Is Nothing Then fSplash.lblProgress.Text = "Loading settings..."
        gp_LoadGlobalSettings()
        If UCase(gs_DataProvider) = "JET" Then gs_directory = Path.GetDirectoryName(gs_DBDir)
        gs_ReportDir = Path.Combine(AppPath, "Reports") & Path.DirectorySeparatorChar
        gs_InvoiceDir = Path.Combine(AppPath, "Invoices") & Path.DirectorySeparatorChar
        gs_SharedFolder = gs_directory
        With frmMain.DefInstance
            .Text = My.Resources.ApplicationName & " - " & If(gs_CoName = "", gs_DBDir, gs_CoName)
            .sbFrmMain.Items(1).Text = gs_UserID
            .sbFrmMain.Items(2).Text = gs_DBDir
            .fp_AddMemorizedReports()
        End With
    End Sub

    ''' <summary>
    ''' Looks for program updates. There is no update server on this machine, so none is found.
    ''' </summary>
    Public Sub gp_GetUpdates(ByVal Silent As Boolean)
        If Not Silent Then MessageBox.Show("No updates are available.", My.Resources.ApplicationName)
    End Sub

    ''' <summary>
    ''' Lists in ReportList every report file under AppPath\Reports\{group} it does not hold yet.
    ''' </summary>
    Public Sub gp_UpdateReportListTable()
        Dim sReports As String = Path.Combine(AppPath, "Reports")
        If Not Directory.Exists(sReports) Then Exit Sub
        For Each sGroup As String In Directory.GetDirectories(sReports)
            ' A report of a folder of its own is added as a saved custom report is: group Custom, not a system report.
            Dim bSystem As Boolean = Array.BinarySearch(frmReports.StandardFolders, Path.GetFileName(sGroup)) >= 0
            For Each sFile As String In Directory.GetFiles(sGroup, "*.rpt")
                Using cmd As New OleDbCommand("SELECT COUNT(*) FROM ReportList WHERE ReportFileName = ?", cnGlobal)
                    cmd.Parameters.AddWithValue("ReportFileName", Path.GetFileName(sFile))
                    If CInt(cmd.ExecuteScalar()) > 0 Then Continue For
                End Using
                Using cmd As New OleDbCommand("INSERT INTO ReportList (ReportID, ReportName, ReportFileName, ReportGroup, IsSystemReport, LastUpdated) VALUES (?, ?, ?, ?, ?, ?)", cnGlobal)
                    cmd.Parameters.AddWithValue("ReportID", "{" & Guid.NewGuid().ToString() & "}")
                    cmd.Parameters.AddWithValue("ReportName", Path.GetFileNameWithoutExtension(sFile))
                    cmd.Parameters.AddWithValue("ReportFileName", Path.GetFileName(sFile))
                    cmd.Parameters.AddWithValue("ReportGroup", If(bSystem, Path.GetFileName(sGroup), "Custom"))
                    cmd.Parameters.AddWithValue("IsSystemReport", bSystem)
                    cmd.Parameters.AddWithValue("LastUpdated", Now)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        Next
    End Sub

#End Region

#Region "Time, expense and labels"

    ''' <summary>
    ''' Whether events are written to the log file (Global Settings, Miscellaneous tab).
    ''' </summary>
    Public gb_LogEvents As Boolean
    ''' <summary>
    ''' The folder of the open Jet database file.
    ''' </summary>
    Public gs_directory As String = ""
    ''' <summary>
    ''' The number of paid users of the licence; nothing in this program sets it.
    ''' </summary>
    Public gvi_NumOfPaidUsers As Integer
    ''' <summary>
    ''' Decimal places of amounts (Global Settings) and the regional decimal separator.
    ''' </summary>
    Public DecimalPlaces As Integer = 2
    Public DecimalSeperator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    ''' <summary>
    ''' The words the screens show for a client and a project; index 0 is the record's own name,
    ''' project labels 14 and 15 the words for its code and phase.
    ''' </summary>
    Public gs_Client_CusLabels() As String = {"Client"}
    Public gs_Project_CusLabels() As String = {"Project", "", "", "", "", "", "", "", "", "", "", "", "", "", "Code", "Phase"}

    ''' <summary>
    ''' The date as US text (MM/dd/yyyy, with HH:mm:ss when WithTime is set), for a #...# Jet
    ''' literal or a quoted SQL Server one.
    ''' </summary>
    Public Function MakeUSDATE(ByVal dDate As Date, ByVal WithTime As Boolean) As String
        Return dDate.ToString(If(WithTime, "MM/dd/yyyy HH:mm:ss", "MM/dd/yyyy"), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The date and time as ISO text (yyyy-MM-ddTHH:mm:ss), for a quoted SQL Server literal.
    ''' </summary>
    Public Function gf_ConvertDateToISOFormat(ByVal dDate As Date) As String
        Return dDate.ToString("yyyy-MM-ddTHH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The date and time as a Jet decimal date (days since 30 Dec 1899), for an unquoted literal.
    ''' </summary>
    Public Function gf_GetDecimalDate(ByVal dDate As Date) As String
        Return dDate.ToOADate().ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The first value the query returns on cnGlobal (Nothing for no row).
    ''' </summary>
    Public Function MySQLExecuteScalar(ByVal strSQL As String) As Object
        Using cmd As New OleDbCommand(strSQL, cnGlobal)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The bill and cost rates of time on an activity: the activity's rates, its overtime rates when
    ''' IsOT is set; a rate not set is 0. RateSource tells where they came from.
    ''' </summary>
    Public Sub gp_GetCorrectRates(ByVal EmployeeID As String, ByVal ActivityID As String, ByVal ProjectID As String, ByVal IsOT As Boolean, _
                                  ByRef BillRate As Decimal, ByRef CostRate As Decimal, ByRef RateSource As String)
        BillRate = 0
        CostRate = 0
        RateSource = ""
        Using cmd As New OleDbCommand(If(IsOT, "SELECT AC_OTBillRate, AC_OTCostRate", "SELECT AC_BillRate, AC_CostRate") & " FROM Activity WHERE ActivityID = ?", cnGlobal)
            cmd.Parameters.AddWithValue("ActivityID", ActivityID)
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                If dr.Read() Then
                    If Not IsDBNull(dr(0)) Then BillRate = CDec(dr(0))
                    If Not IsDBNull(dr(1)) Then CostRate = CDec(dr(1))
                    RateSource = "Activity"
                End If
            End Using
        End Using
    End Sub

#End Region

#Region "SQL Server databases"

    ''' <summary>
    ''' The number of open connections besides cnGlobal.
    ''' </summary>
    Public Num_of_open_Cn As Integer

    ''' <summary>
    ''' The counterpart of DoDecrypt: the text is kept as it is.
    ''' </summary>
    Public Function DoEncrypt(ByVal PlainText As String) As String
        Return PlainText
    End Function

    ''' <summary>
    ''' The kind of SQL Server a connection reaches, by its edition: "EXPRESS", "MSDE" (the desktop engine) or "SQL".
    ''' </summary>
    Public Function gf_GetSQLFlavor(ByVal cn As OleDbConnection) As String
        Dim sEdition As String = gf_ExecuteQueryScalar("SELECT SERVERPROPERTY('Edition')", cn).ToUpper
        If sEdition.Contains("EXPRESS") Then Return "EXPRESS"
        If sEdition.Contains("DESKTOP ENGINE") Then Return "MSDE"
        Return "SQL"
    End Function

    ''' <summary>
    ''' The connection string of a SQL Server catalog ("" for the server alone); WinAuth "1" is Windows authentication.
    ''' </summary>
    Private Function fp_SQLConnectString(ByVal ServerName As String, ByVal UserID As String, ByVal Password As String, _
                                         ByVal Catalog As String, ByVal WinAuth As String) As String
        fp_SQLConnectString = "Provider=SQLOLEDB;Data Source=" & ServerName & ";Initial Catalog=" & Catalog & ";"
        If WinAuth = "1" Then Return fp_SQLConnectString & "Integrated Security = SSPI;"
        Return fp_SQLConnectString & "User ID=" & UserID & ";Password=" & Password & ";"
    End Function

    ''' <summary>
    ''' Creates the catalog DatabaseName on the server, holding the program's tables. Returns 0 when done, 880013
    ''' without a name, 880003 when it exists, otherwise the error number with its text in Msg. The schema is the one
    ''' of a new database file; Version and UseSQLDMO (the management library) change nothing here.
    ''' </summary>
    Public Function gf_CreateSQLDatabase(ByVal AppName As String, ByVal ServerName As String, ByVal UserID As String, ByVal Password As String, _
                                         ByVal DatabaseName As String, ByRef Msg As String, ByVal AppStartPath As String, ByVal WinAuth As String, _
                                         ByVal Version As Integer, ByVal UseSQLDMO As Integer) As Integer
        Return fp_NewSQLDatabase(ServerName, UserID, Password, DatabaseName, WinAuth, Msg, "")
    End Function

    ''' <summary>
    ''' Creates the catalog DatabaseName as gf_CreateSQLDatabase does, then fills its tables with the rows of the
    ''' database of AccessConnectString. Returns the codes of gf_CreateSQLDatabase.
    ''' </summary>
    Public Function gf_upsizeSqlDatabase(ByVal AppName As String, ByVal ServerName As String, ByVal UserID As String, ByVal Password As String, _
                                         ByVal DatabaseName As String, ByVal AccessConnectString As String, ByRef Msg As String, ByVal WinAuth As String) As Long
        Return fp_NewSQLDatabase(ServerName, UserID, Password, DatabaseName, WinAuth, Msg, AccessConnectString)
    End Function

    Private Function fp_NewSQLDatabase(ByVal ServerName As String, ByVal UserID As String, ByVal Password As String, ByVal DatabaseName As String, _
                                       ByVal WinAuth As String, ByRef Msg As String, ByVal SourceConnectString As String) As Integer
        Msg = ""
        If DatabaseName = "" Then
            Msg = "No database name was given."
            Return 880013
        End If
        Try
            Using cn As New OleDbConnection(fp_SQLConnectString(ServerName, UserID, Password, "", WinAuth))
                cn.Open()
                For Each rw As DataRow In cn.GetOleDbSchemaTable(OleDbSchemaGuid.Catalogs, New Object() {Nothing}).Rows
                    If String.Compare(rw("CATALOG_NAME"), DatabaseName, True) = 0 Then
                        Msg = "The database " & DatabaseName & " already exists."
                        Return 880003
                    End If
                Next
                gf_ExecuteQuery("CREATE DATABASE [" & DatabaseName & "]", cn)
            End Using
            Using cn As New OleDbConnection(fp_SQLConnectString(ServerName, UserID, Password, DatabaseName, WinAuth))
                cn.Open()
                gp_CreateTables(cn)
                If SourceConnectString <> "" Then fp_CopyRows(SourceConnectString, cn)
            End Using
        Catch ex As Exception
            Msg = ex.Message
            Return ex.HResult
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Every table of the source database: its rows take the place of those the same table of cnTo holds.
    ''' </summary>
    Private Sub fp_CopyRows(ByVal SourceConnectString As String, ByVal cnTo As OleDbConnection)
        Using cnFrom As New OleDbConnection(SourceConnectString)
            cnFrom.Open()
            For Each rwTable As DataRow In cnFrom.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"}).Rows
                Dim sTable As String = "[" & rwTable("TABLE_NAME") & "]"
                gf_ExecuteQuery("DELETE FROM " & sTable, cnTo)
                Using cmdFrom As New OleDbCommand("SELECT * FROM " & sTable, cnFrom), dr As OleDbDataReader = cmdFrom.ExecuteReader()
                    Dim sColumns(dr.FieldCount - 1), sValues(dr.FieldCount - 1) As String
                    For i As Integer = 0 To dr.FieldCount - 1
                        sColumns(i) = "[" & dr.GetName(i) & "]"
                        sValues(i) = "?"
                    Next
                    Using cmdTo As New OleDbCommand("INSERT INTO " & sTable & " (" & Join(sColumns, ", ") & ") VALUES (" & Join(sValues, ", ") & ")", cnTo)
                        While dr.Read()
                            cmdTo.Parameters.Clear()
                            For i As Integer = 0 To dr.FieldCount - 1
                                cmdTo.Parameters.AddWithValue(dr.GetName(i), dr(i))
                            Next
                            cmdTo.ExecuteNonQuery()
                        End While
                    End Using
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Creates the database role of the program's users when it is missing and lets it use every table, so that
    ''' rights given on the server reach all of the program's data.
    ''' </summary>
    Public Sub gf_CreateSQLAccounts(ByVal cn As OleDbConnection)
        gf_ExecuteQuery("IF NOT EXISTS (SELECT * FROM sys.database_principals WHERE name = 'BQUsers') CREATE ROLE BQUsers", cn)
        For Each rw As DataRow In cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"}).Rows
            gf_ExecuteQuery("GRANT SELECT, INSERT, UPDATE, DELETE ON [" & rw("TABLE_NAME") & "] TO BQUsers", cn)
        Next
    End Sub

    ''' <summary>
    ''' Shows the SQL database dialog to open (FromOpen), create or upsize the open database to (Upsize) a database of
    ''' type DBType ("SQL" or "MSDE"). The database it gives is saved for the next start and cnGlobal opened on it:
    ''' True. Otherwise cnGlobal is opened again on the database in use: False.
    ''' </summary>
    Public Function gf_OpenSQLDatabase(ByVal DBType As String, ByVal FromOpen As Boolean, ByVal Upsize As Boolean) As Boolean
        Dim sOldConnect As String = gs_ConnectString
        Dim sConnect As String = "", sPassword As String = "", sError As String = "", sKey As String = ""
        ' The saved connection, written back when this fails: the dialog may have saved another database's (a
        ' database refused by the conversion), and the next start opens the one that was open.
        Dim sNames As String() = {"DataProvider", "DataSource", "InitialCatalog", "SQLsaID", "SQLsaPwd", "UseWinAuth"}
        Dim sSaved As String() = Array.ConvertAll(sNames, Function(sName) gf_GetfromReg(ConnectionKey, sName))
        If cnGlobal Is Nothing Then cnGlobal = New OleDbConnection
        Using f As New frmSSDB
            f.Type = DBType
            f.fromOpen = FromOpen
            f.upsize = Upsize
            f.ShowDialog()
            If f.success Then
                ' Create and upsize save the database themselves (upsize all but the provider); open hands it back.
                gp_WritetoReg(ConnectionKey, "DataProvider", "SQL")
                If FromOpen Then
                    gp_WritetoReg(ConnectionKey, "DataSource", f.ServerName)
                    gp_WritetoReg(ConnectionKey, "InitialCatalog", f.DataFileNameName)
                    gp_WritetoReg(ConnectionKey, "SQLsaID", f.UserName)
                    gp_WritetoReg(ConnectionKey, "SQLsaPwd", DoEncrypt(f.Passwd))
                    gp_WritetoReg(ConnectionKey, "UseWinAuth", f.chkUseWinAuth.CheckState)
                End If
                If GetDBConnectString("BQ100", AppPath, sConnect, sPassword, sError, sKey) = 0 AndAlso gf_AfterConnection60(Nothing, sPassword, sConnect) = 0 Then
                    gs_DataProvider = "SQL"
                    Return True
                End If
            End If
        End Using
        For i As Integer = 0 To sNames.Length - 1
            gp_WritetoReg(ConnectionKey, sNames(i), sSaved(i))
        Next
        gs_ConnectString = sOldConnect
        If gs_ConnectString <> "" Then gp_cnGlobal(True)
        Return False
    End Function

    ''' <summary>
    ''' Gives a tab control the program's look: Office 2003 tabs over light blue pages (as the setup checklist's copy).
    ''' </summary>
    Public Sub gp_SetTabs(ByVal tc As Infragistics.Win.UltraWinTabControl.UltraTabControl)
        tc.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        For Each tab As Infragistics.Win.UltraWinTabControl.UltraTab In tc.Tabs
            tab.TabPage.BackColor = Color.FromArgb(221, 236, 254)
        Next
    End Sub

#End Region

#Region "Global Settings"

    ''' <summary>
    ''' Reads the Global Settings the program keeps in globals: event logging (the log folder is read
    ''' again on the next entry), decimal places and the default leave activities.
    ''' </summary>
    Public Sub gp_LoadGlobalSettings()
        Dim sDecimals As String = gf_GetSettings("OPTIONS", "DECIMAL", "String")
        gb_LogEvents = (UCase(gf_GetSettings("MISC", "LOGEVENTS", "String")) = "TRUE")
        gs_NetLogPath = ""
        If IsNumeric(sDecimals) Then DecimalPlaces = CInt(sDecimals)
        gs_DefaultGENVAC = fp_SettingOr("DEFAULTACVAC", "GEN:VAC")
        gs_DefaultGENSICK = fp_SettingOr("DEFAULTACSICK", "GEN:SICK")
        gs_DefaultGENHOL = fp_SettingOr("DEFAULTACHOL", "GEN:HOL")
        gs_DefaultGENCOMP = fp_SettingOr("DEFAULTACCOMP", "GEN:COMP")
    End Sub

    Private Function fp_SettingOr(ByVal KeyName As String, ByVal DefaultValue As String) As String
        fp_SettingOr = gf_GetSettings("ACTIVITY", KeyName, "String")
        If fp_SettingOr = "" Then fp_SettingOr = DefaultValue
    End Function

    ''' <summary>
    ''' Gives a grid or combo (sender) the font and colours Global Settings hold for its screen: the
    ''' Grid scheme when GridScheme is set, else the Dropdown scheme; the rows take the colours and the
    ''' control the font, FontSize points when no size is set. BoldHeaders, HeaderColors and
    ''' ActiveRowColors add the program's bold headers, header colour and active-row colour;
    ''' CellPadding pads the cells.
    ''' </summary>
    Public Sub gp_SetColorScheme(ByVal sender As Object, ByVal GridScheme As Boolean, Optional ByVal BoldHeaders As Boolean = False, _
                                 Optional ByVal HeaderColors As Boolean = False, Optional ByVal ActiveRowColors As Boolean = False, _
                                 Optional ByVal FontSize As Integer = 10, Optional ByVal CellPadding As Integer = 0)
        Dim ctl As Control = sender
        Dim sSection As String = If(GridScheme, "GRID", "DROPDOWN")
        Dim sScreen As String = If(ctl.FindForm() Is Nothing, "", ctl.FindForm().Name.ToUpper) & "_"
        Dim sFont As String = gf_GetSettings(sSection, sScreen & "FONTNAME", "String")
        Dim sSize As String = gf_GetSettings(sSection, sScreen & "FONTSIZE", "String")
        Dim sStyle As String = gf_GetSettings(sSection, sScreen & "FONTSTYLE", "String")
        Dim sBack As String = gf_GetSettings(sSection, sScreen & "BACKCOLOR", "String")
        Dim sFore As String = gf_GetSettings(sSection, sScreen & "FORECOLOR", "String")
        ctl.Font = New Font(If(sFont = "", ctl.Font.FontFamily.Name, sFont), If(IsNumeric(sSize), CSng(sSize), FontSize), _
                            If(sStyle = "", FontStyle.Regular, CType([Enum].Parse(GetType(FontStyle), sStyle), FontStyle)))
        With sender.DisplayLayout.Override
            .RowAppearance.BackColor = If(sBack = "", Color.Empty, ColorTranslator.FromHtml(sBack))
            .RowAppearance.ForeColor = If(sFore = "", Color.Empty, ColorTranslator.FromHtml(sFore))
            If BoldHeaders Then .HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            If HeaderColors Then .HeaderAppearance.BackColor = Color.FromArgb(191, 219, 255)
            If ActiveRowColors Then
                .ActiveRowAppearance.BackColor = Color.FromArgb(255, 238, 194)
                .ActiveRowAppearance.ForeColor = Color.Black
            End If
            .CellPadding = CellPadding
        End With
    End Sub

#End Region

#Region "Reports"

    ''' <summary>
    ''' The report folder (each sub-folder a report group) and the invoice template folder, each
    ''' ending in a separator: Reports and Invoices beside the program, set at the start.
    ''' </summary>
    Public gs_ReportDir As String = ""
    Public gs_InvoiceDir As String = ""
    ''' <summary>
    ''' Set once the user chose a printer or copies that are not the default: reports then print on
    ''' the main window's BillQuickPrinter.
    ''' </summary>
    Public gb_UserPrinter As Boolean

    ''' <summary>
    ''' The user actions after which the user's messages are looked at.
    ''' </summary>
    Public Enum MessageActionType
        RUNS_REPORTS
    End Enum

    ''' <summary>
    ''' Thrown while a screen is made when the user may not open it; the opener catches it.
    ''' </summary>
    Public Class CustomException
        Inherits Exception
    End Class

    ''' <summary>
    ''' The filter fields of the reports and the report field each stands for, "{Table.Field}".
    ''' </summary>
    Private ReadOnly fs_ReportFields As String() = { _
        "Activity ID={Activity.ActivityID}", "Activity Billable={Activity.ActivityBillable}", _
        "Activity Group={ActivityGroup.AGID}", "Budget ID={Budget.BudgetID}", "Client ID={Client.ClientID}", _
        "Client Zip Code={Client.ClientZip}", "Client Group={ClientGroup.CGID}", "Employee ID={Employee.EmployeeID}", _
        "Employee Department={Employee.EmpDepartment}", "Employee Title={Employee.EmpTitle}", _
        "Employee Group={EmployeeGroup.EGID}", "Expense ID={Expense.ExpID}", "Expense Group={ExpenseGroup.XGID}", _
        "Exp Log Billable={ExpenseLog.ELBillable}", "Exp Log Billed={ExpenseLog.ELBilled}", _
        "Exp Log Employee ID={ExpenseLog.EmployeeID}", "Exp Log Expense ID={ExpenseLog.ExpID}", _
        "Exp Log Flag 1={ExpenseLog.ELFlag1}", "Exp Log Flag 2={ExpenseLog.ELFlag2}", "Exp Log Flag 3={ExpenseLog.ELFlag3}", _
        "Exp Log Posted={ExpenseLog.ELPosted}", "Exp Log Project ID={ExpenseLog.ProjectID}", _
        "Fee Schedule ID={FeeSchedule.FSID}", "Payment Client ID={Payment.ClientID}", _
        "Payment Retainer={Payment.PayRetainer}", "Project ID={Project.ProjectID}", _
        "Parent Project ID={Project.ParentProjectID}", "Project Budget ID={Project.BudgetID}", _
        "Project Client ID={Project.ClientID}", "Project Contract Type={Project.ProjectConType}", _
        "Project Fee Schedule={Project.FSID}", "Project Manager={Project.EmployeeID}", _
        "Project Status={Project.ProjectStatus}", "Project Group={ProjectGroup.PGID}", _
        "Time Entry Activity ID={TimeEntry.ActivityID}", "Time Entry Bill={TimeEntry.TEBill}", _
        "Time Entry Bill Status={TimeEntry.TEBillStatus}", "Time Entry Employee ID={TimeEntry.EmployeeID}", _
        "Time Entry Extra Work={TimeEntry.TEXtraWork}", "Time Entry Posted={TimeEntry.TEPosted}", _
        "Time Entry Flag 1={TimeEntry.TEFlag1}", "Time Entry Flag 2={TimeEntry.TEFlag2}", _
        "Time Entry Flag 3={TimeEntry.TEFlag3}", "Time Entry OT={TimeEntry.TEOT}", _
        "Time Entry Project ID={TimeEntry.ProjectID}", "Transaction Inv Num={TransactionTable.TransactionInvNum}", _
        "Transaction Project ID={TransactionTable.ProjectID}", "Project ID (PC)={ProjectControl.ProjectID}", _
        "Time Expense Project ID={TimeExpense.ProjectID}", "Time Expense Employee ID={TimeExpense.EmployeeID}", _
        "Employee Date Hired={Employee.EmpDateHired}", "Exp Log Date={ExpenseLog.ELDate}", "Payment Date={Payment.PayDate}", _
        "Project Start Date={Project.ProjectStartDate}", "Time Entry Date={TimeEntry.TEDate}", _
        "Transaction Date={TransactionTable.TransactionDate}", "Invoice Date={TransactionTable.InvoiceDate}", _
        "Time Expense Date={TimeExpense.TEDate}", "Employee Custom1={Employee.EmpOther1}", _
        "Employee Custom2={Employee.EmpOther2}", "Employee Custom3={Employee.EmpOther3}", _
        "Employee Custom4={Employee.EmpOther4}", "Employee Custom5={Employee.EmpOther5}", _
        "Client Custom1={Client.ClientOther1}", "Client Custom2={Client.ClientOther2}", _
        "Client Custom3={Client.ClientOther3}", "Client Custom4={Client.ClientOther4}", _
        "Client Custom5={Client.ClientOther5}", "Project Custom1={Project.ProjectOther1}", _
        "Project Custom2={Project.ProjectOther2}", "Project Custom3={Project.ProjectOther3}", _
        "Project Custom4={Project.ProjectOther4}", "Project Custom5={Project.ProjectOther5}", _
        "Project Custom6={Project.ProjectOther6}", "Project Custom7={Project.ProjectOther7}", _
        "Payment Method={Payment.PayMethod}", "Time Expense Billable={TimeExpense.TEBill}", _
        "Time Expense Bill Status={TimeExpense.TEBillStatus}", "Time Expense Approved={TimeExpense.TEPosted}", _
        "Time Expense Overtime={TimeExpense.TEOT}", "Time Expense is Vendor={TimeExpense.IsSub}", _
        "Time Expense Extra={TimeExpense.TEXtraWork}", "Time Expense Flag 1={TimeExpense.TEFlag1}", _
        "Time Expense Flag 2={TimeExpense.TEFlag2}", "Time Expense Flag 3={TimeExpense.TEFlag3}", _
        "Time Expense Approval Status={TimeExpense.ApprovalStatus}", "Time Expense Memo Exists={TimeExpense.TEMemoExists}", _
        "Time Expense Bill Rate={TimeExpense.TEBillRate}", "Time Expense Cost Rate={TimeExpense.TECostRate}", _
        "Time Expense Reimbursable={ExpenseLog.Reimbursable}", "Expense Paid to Employee={ExpenseLog.ELPaid}", _
        "Expense is Product={ExpenseLog.IsProduct}", "Activity Is Inactive={Activity.IsInActive}", _
        "Expense Billable={Expense.ExpBillable}", "Expense Is Inactive={Expense.IsInActive}", _
        "Time Expense Item={TimeExpense.ActivityID}"}
    ''' <summary>
    ''' Fields holding -1/0 flags or small number codes, and fields holding amounts.
    ''' </summary>
    Private ReadOnly fs_FlagFields As String() = {"Activity Billable", "Activity Is Inactive", "Exp Log Billable", "Exp Log Posted", _
        "Expense Billable", "Expense Is Inactive", "Expense is Product", "Expense Paid to Employee", "Payment Retainer", "Time Entry Bill", _
        "Time Entry Extra Work", "Time Entry OT", "Time Entry Posted", "Time Expense Approval Status", "Time Expense Approved", _
        "Time Expense Billable", "Time Expense Extra", "Time Expense is Vendor", "Time Expense Memo Exists", "Time Expense Overtime", _
        "Time Expense Reimbursable"}
    Private ReadOnly fs_AmountFields As String() = {"Time Expense Bill Rate", "Time Expense Cost Rate"}

    ''' <summary>
    ''' The report field of a filter field, "" for a field the reports are not filtered on.
    ''' FieldKind tells how its values compare: "Boolean" for flags and number codes (whole
    ''' numbers), "Integer" for amounts (numbers), "String" for the rest (quoted text).
    ''' </summary>
    Public Function gf_GetReportFieldName(ByVal FieldName As String, ByRef FieldKind As String) As String
        FieldKind = "String"
        If Array.IndexOf(fs_FlagFields, FieldName) >= 0 Then FieldKind = "Boolean"
        If Array.IndexOf(fs_AmountFields, FieldName) >= 0 Then FieldKind = "Integer"
        For Each sField As String In fs_ReportFields
            If sField.StartsWith(FieldName & "=") Then Return sField.Substring(FieldName.Length + 1)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The first and last day of a date shortcut. "All Dates" runs from 1/1/1900 to today, a week
    ''' starts on the time card's first day of the week, and any other text (Today's Date, Custom)
    ''' gives today.
    ''' </summary>
    Public Sub gp_selStaticDate(ByVal ShortCut As String, ByRef DateFrom As Date, ByRef DateTo As Date)
        Dim dQuarter As Date = New Date(Today.Year, ((Today.Month - 1) \ 3) * 3 + 1, 1)
        Dim dWeek As Date
        DateFrom = Today
        DateTo = Today
        If ShortCut = "This Week to Date" Or ShortCut = "Last Week" Then
            Dim iWeekBegin As Integer = Val(fg_GetDefaultWeekBeginDay() & "")
            If iWeekBegin = 0 Then iWeekBegin = FirstDayOfWeek.Monday
            dWeek = Today.AddDays(-((Weekday(Today) - iWeekBegin + 7) Mod 7))
        End If
        Select Case ShortCut
            Case "All Dates"
                DateFrom = New Date(1900, 1, 1)
            Case "This Year to Date"
                DateFrom = New Date(Today.Year, 1, 1)
            Case "This Quarter to Date"
                DateFrom = dQuarter
            Case "This Month to Date"
                DateFrom = New Date(Today.Year, Today.Month, 1)
            Case "This Week to Date"
                DateFrom = dWeek
            Case "Last Week"
                DateFrom = dWeek.AddDays(-7)
                DateTo = dWeek.AddDays(-1)
            Case "Last Month"
                DateTo = New Date(Today.Year, Today.Month, 1).AddDays(-1)
                DateFrom = New Date(DateTo.Year, DateTo.Month, 1)
            Case "Last Quarter"
                DateFrom = dQuarter.AddMonths(-3)
                DateTo = dQuarter.AddDays(-1)
            Case "Last Year"
                DateFrom = New Date(Today.Year - 1, 1, 1)
                DateTo = New Date(Today.Year - 1, 12, 31)
        End Select
    End Sub

    ''' <summary>
    ''' The rows a query returns; Nothing means cnGlobal.
    ''' </summary>
    Public Function gf_GetDataTable(ByVal pString As String, ByVal BQConn As OleDbConnection) As DataTable
        gf_GetDataTable = New DataTable
        Using da As New OleDbDataAdapter(pString, If(BQConn, cnGlobal))
            da.Fill(gf_GetDataTable)
        End Using
    End Function

    ''' <summary>
    ''' The text made fit for a '...' literal of SQL or of a DataTable filter: quotes are doubled.
    ''' </summary>
    Public Function gf_CleanString(ByVal pString As String) As String
        Return Replace(pString & "", "'", "''")
    End Function

    ''' <summary>
    ''' The text up to its first Chr(0), the end of a fixed-length buffer, trimmed.
    ''' </summary>
    Public Function MyTrim(ByVal pString As String) As String
        pString = pString & ""
        If pString.IndexOf(Chr(0)) >= 0 Then pString = pString.Substring(0, pString.IndexOf(Chr(0)))
        Return pString.Trim
    End Function

    ''' <summary>
    ''' Completes report field names typed in a query box: Ctrl+Space after "{Cli" puts in the first
    ''' report field that starts so, "{Client.ClientID}".
    ''' </summary>
    Public Class clsAutoComplete
        Public Sub cf_traceKey(ByVal pTextBox As TextBoxBase, ByVal e As KeyEventArgs)
            If Not (e.Control And e.KeyCode = Keys.Space) Or pTextBox.SelectionStart = 0 Then Exit Sub
            Dim iStart As Integer = pTextBox.Text.LastIndexOf("{"c, pTextBox.SelectionStart - 1)
            If iStart < 0 Then Exit Sub
            Dim sTyped As String = pTextBox.Text.Substring(iStart, pTextBox.SelectionStart - iStart)
            For Each sField As String In fs_ReportFields
                sField = sField.Substring(sField.IndexOf("=") + 1)
                If sField.StartsWith(sTyped, StringComparison.OrdinalIgnoreCase) Then
                    pTextBox.Select(iStart, sTyped.Length)
                    pTextBox.SelectedText = sField
                    e.SuppressKeyPress = True
                    Exit Sub
                End If
            Next
        End Sub
    End Class

    Public g_objAutoComp As New clsAutoComplete

    ''' <summary>
    ''' Shows the user the messages left for them at that action. The database keeps no messages
    ''' for users, so there is none to show.
    ''' </summary>
    Public Sub gp_CheckForMessages(ByVal UserID As String, ByVal Action As MessageActionType)
    End Sub

    ''' <summary>
    ''' A key on a drop-down: with DropDown set, the Down arrow opens its list.
    ''' </summary>
    Public Sub gp_ddkeyup(ByVal e As KeyEventArgs, ByVal pCombo As Infragistics.Win.UltraWinGrid.UltraCombo, Optional ByVal DropDown As Boolean = False)
        If DropDown And e.KeyCode = Keys.Down And Not e.Alt Then
            pCombo.ToggleDropdown()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The layout all grids share: no group-by box and no row selectors; with SetSelection, one
    ''' row is picked at a time and a header click sorts (callers passing False set their own).
    ''' </summary>
    Public Sub gp_SetGridlayout(ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs, Optional ByVal SetSelection As Boolean = True)
        e.Layout.GroupByBox.Hidden = True
        e.Layout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        If SetSelection Then
            e.Layout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
            e.Layout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        End If
    End Sub

    ''' <summary>
    ''' Gives the first ColumnCount columns of the grid's first band the widths saved for the form
    ''' (BQ100\{form}, {grid}Col{n}).
    ''' </summary>
    Public Sub gp_GetPreferences(ByVal FormName As String, ByVal pGrid As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal ColumnCount As Integer)
        For i As Integer = 0 To Math.Min(ColumnCount, pGrid.DisplayLayout.Bands(0).Columns.Count) - 1
            Dim sWidth As String = gf_GetRegSetting("BQ100", FormName, pGrid.Name & "Col" & i, "")
            If IsNumeric(sWidth) Then pGrid.DisplayLayout.Bands(0).Columns(i).Width = CInt(sWidth)
        Next
    End Sub

    ''' <summary>
    ''' The invoice template of the project (Project.ProjectInvoiceFile), under gs_InvoiceDir.
    ''' </summary>
    Public Function gf_GetInvoiceTemplate(ByVal ProjectID As String, ByVal InvoiceNumber As String) As String
        Using cmd As New OleDbCommand("SELECT ProjectInvoiceFile FROM Project WHERE ProjectID = ?", cnGlobal)
            cmd.Parameters.AddWithValue("ProjectID", ProjectID)
            Return cmd.ExecuteScalar() & ""
        End Using
    End Function

    ''' <summary>
    ''' Runs a report. PrinterName "PV" previews it in the viewer, "PR" prints it (on the user's
    ''' printer and copies when gb_UserPrinter is set), any other name prints it on that printer;
    ''' an ExportFile (.pdf, .xls or .doc) takes the report instead. A ReportName whose file is not
    ''' there is looked for by its file name, in any case, under gs_ReportDir.
    ''' SelFormula replaces the report's selection formula when SelFormulaOverride is set, otherwise
    ''' both must hold; GroupFormula becomes its group selection formula. ParamFields name the
    ''' report parameters ParamValues give values to. Each table of Criteria gives the run-time
    ''' parameter PARAM{ComboOrder} the values of its ticked rows (Sel not 0): column 1 where
    ''' CustomValues is set, otherwise column 0. RecordTotal, ReportTitle and NewWindow are 0, "" and
    ''' False from every caller; a ReportTitle given becomes the viewer's title.
    ''' </summary>
    Public Sub gp_PrintReportNET(ByVal PrinterName As String, ByVal ReportName As String, ByVal SelFormula As String, ByVal RecordTotal As Short, _
                                 ByVal ParamFields() As String, ByVal ParamValues() As String, ByVal ExportFile As String, _
                                 ByVal SelFormulaOverride As Boolean, ByVal ReportTitle As String, ByVal NewWindow As Boolean, _
                                 ByVal Criteria As DataSet, ByVal GroupFormula As String)
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim sFile As String = ReportName.Replace("\"c, Path.DirectorySeparatorChar)
        Dim sReportDir As String = gs_ReportDir.Replace("\"c, Path.DirectorySeparatorChar)
        Dim sOriginalFormula As String
        If Not File.Exists(sFile) AndAlso Directory.Exists(sReportDir) Then
            For Each sFound As String In Directory.GetFiles(sReportDir, "*", SearchOption.AllDirectories)
                If String.Compare(Path.GetFileName(sFound), Path.GetFileName(sFile), True) = 0 Then sFile = sFound
            Next
        End If
        rpt.Load(sFile)

        sOriginalFormula = rpt.DataDefinition.RecordSelectionFormula
        If SelFormulaOverride Or sOriginalFormula = "" Then
            rpt.DataDefinition.RecordSelectionFormula = SelFormula & ""
        ElseIf SelFormula & "" <> "" Then
            rpt.DataDefinition.RecordSelectionFormula = "(" & sOriginalFormula & ") AND (" & SelFormula & ")"
        End If
        rpt.DataDefinition.GroupSelectionFormula = GroupFormula & ""
        If ParamFields IsNot Nothing Then
            For i As Integer = 0 To ParamFields.Length - 1
                If ParamFields(i) & "" <> "" Then rpt.SetParameterValue(ParamFields(i), ParamValues(i))
            Next
        End If
        If Criteria IsNot Nothing Then
            For Each dtItems As DataTable In Criteria.Tables
                If dtItems.Rows.Count = 0 OrElse Not dtItems.Columns.Contains("ComboOrder") Then Continue For
                Dim sParam As String = "PARAM" & dtItems.Rows(0)("ComboOrder")
                Dim iColumn As Integer = If(CInt(dtItems.Rows(0)("CustomValues")) <> 0, 1, 0)
                Dim oValues As New List(Of Object)
                For Each dr As DataRow In dtItems.Select("Sel <> 0")
                    oValues.Add(dr(iColumn))
                Next
                With rpt.ReportClientDocument.DataDefController
                    If Not .DataDefinition.ParameterFields.Exists(Function(p) p.Name = sParam) Then
                        .ParameterFieldController.Add(New CrystalDecisions.ReportAppServer.DataDefModel.ParameterFieldClass With {.Name = sParam, .Description = "BQE_RUNTIME_PARAMETER"})
                    End If
                End With
                rpt.SetParameterValue(sParam, oValues.ToArray)
            Next
        End If

        If ExportFile & "" <> "" Then
            Select Case Path.GetExtension(ExportFile).ToLower
                Case ".xls"
                    rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Excel, ExportFile)
                Case ".doc"
                    rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.WordForWindows, ExportFile)
                Case Else
                    rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, ExportFile)
            End Select
            rpt.Close()
        ElseIf PrinterName.ToUpper = "PV" Then
            Dim fView As New frmRptView
            Dim vlSort As New Infragistics.Win.ValueList
            vlSort.ValueListItems.Add("Sort Report...")
            For Each sfSort As CrystalDecisions.CrystalReports.Engine.SortField In rpt.DataDefinition.SortFields
                vlSort.ValueListItems.Add(sfSort.Field.FormulaName)
            Next
            If ReportTitle & "" = "" Then
                Using cmd As New OleDbCommand("SELECT ReportName FROM ReportList WHERE ReportFileName = ?", cnGlobal)
                    cmd.Parameters.AddWithValue("ReportFileName", Path.GetFileName(sFile))
                    ReportTitle = cmd.ExecuteScalar() & ""
                End Using
            End If
            With fView
                .Text = If(ReportTitle = "", Path.GetFileName(sFile), ReportTitle)
                .g_oSelFormula = sOriginalFormula
                .CrystalReportViewer1.ReportSource = rpt
                CType(.TB.Tools("kCmbSort"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).ValueList = vlSort
                CType(.TB.Tools("kCmbSort"), Infragistics.Win.UltraWinToolbars.ComboBoxTool).SelectedIndex = 0
                If Not gb_NonMdi Then .MdiParent = frmMain.DefInstance
                .Show()
                .BringToFront()
            End With
        Else
            Dim iCopies As Integer = 1
            If PrinterName.ToUpper <> "PR" Then
                rpt.PrintOptions.PrinterName = PrinterName
            ElseIf gb_UserPrinter Then
                With frmMain.DefInstance.BillQuickPrinter
                    rpt.PrintOptions.CopyFrom(.PrinterSettings, .DefaultPageSettings)
                    iCopies = .PrinterSettings.Copies
                End With
            End If
            rpt.PrintToPrinter(iCopies, True, 0, 0)
            rpt.Close()
        End If
    End Sub

#End Region

#Region "File links and batch change"

    ''' <summary>
    ''' The folder that linked files are copied to, so that every machine reaches them: the open Jet
    ''' database's folder (set with gs_directory at start-up).
    ''' </summary>
    Public gs_SharedFolder As String = ""
    ''' <summary>
    ''' The words the screens show for a vendor; index 0 is the record's own name.
    ''' </summary>
    Public gs_Vendor_CusLabels() As String = {"Vendor"}
    ''' <summary>
    ''' The back colour of the panels of the dialogs.
    ''' </summary>
    Public gc_FormColor As Color = SystemColors.Control

    ''' <summary>
    ''' Selects the grid's active row when no row is selected, so that a command on the selected rows
    ''' works on the row the user is on.
    ''' </summary>
    Public Sub gp_AutoSelectActiveRow(ByVal grdList As Infragistics.Win.UltraWinGrid.UltraGrid)
        If grdList.Selected.Rows.Count = 0 AndAlso Not grdList.ActiveRow Is Nothing Then grdList.ActiveRow.Selected = True
    End Sub

    ''' <summary>
    ''' Tells the user that a command has been carried out; with Information set as information,
    ''' otherwise as a warning.
    ''' </summary>
    Public Sub gp_ShowConfirmMessage(ByVal Message As String, ByVal Information As Boolean)
        MessageBox.Show(Message, My.Resources.ApplicationName, MessageBoxButtons.OK, If(Information, MessageBoxIcon.Information, MessageBoxIcon.Exclamation))
    End Sub

    ''' <summary>
    ''' The place that centres a window of that size in the main window, or on the screen when the
    ''' main window is not open.
    ''' </summary>
    Public Sub gp_GetDefaultXY(ByVal pWidth As Integer, ByVal pHeight As Integer, ByRef pLeft As Integer, ByRef pTop As Integer)
        Dim fMain As Form = Application.OpenForms("frmMain")
        Dim rArea As Rectangle = If(fMain Is Nothing, Screen.PrimaryScreen.WorkingArea, fMain.ClientRectangle)
        pLeft = rArea.Left + Math.Max(0, (rArea.Width - pWidth) \ 2)
        pTop = rArea.Top + Math.Max(0, (rArea.Height - pHeight) \ 2)
    End Sub

    ''' <summary>
    ''' Gives a memo the default memo font of the global settings (MEMO cmbFontList and cmbFontSize,
    ''' Arial 10 where they are not set) and shows it in the memo toolbar's font tools, which MEMO
    ''' chkMemoFont = TRUE locks.
    ''' </summary>
    Public Sub gp_GlobalMemoFontSettings(ByVal rtbMemo As RichTextBox, ByVal TBMemo As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager)
        Dim sFontName As String = gf_GetSettings("MEMO", "cmbFontList", "String")
        Dim iFontSize As Integer = Val(gf_GetSettings("MEMO", "cmbFontSize", "String"))
        If sFontName = "" Then sFontName = "Arial"
        If iFontSize <= 0 Then iFontSize = 10
        rtbMemo.Font = New Font(sFontName, iFontSize)
        Dim tFontSize As Infragistics.Win.UltraWinToolbars.ComboBoxTool = TBMemo.Tools("kFontSize")
        tFontSize.SelectedIndex = tFontSize.ValueList.ValueListItems.FindIndex(Function(v) CStr(v.DataValue) = CStr(iFontSize))
        CType(TBMemo.Tools("kFontList"), Infragistics.Win.UltraWinToolbars.FontListTool).Text = sFontName
        Dim bLocked As Boolean = CStr(gf_GetSettings("MEMO", "chkMemoFont", "String")).ToUpper = "TRUE"
        TBMemo.Tools("kFontList").SharedProps.Enabled = Not bLocked
        TBMemo.Tools("kFontSize").SharedProps.Enabled = Not bLocked
    End Sub

    ''' <summary>
    ''' The memo toolbar's commands on its RichTextBox: spelling (kSpell), the clipboard and undo,
    ''' bold, italics, underline and strikeout as their buttons are checked, alignment, bullets, and
    ''' the font and size chosen in kFontList and kFontSize. The style, font name and size are the
    ''' caller's, kept between clicks, and apply to the selection.
    ''' </summary>
    Public Sub gp_SpellCheckToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs, ByVal rtbMemo As RichTextBox, _
                                      ByVal TBMemo As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager, ByRef fntStyle As FontStyle, _
                                      ByRef fontName As String, ByRef fontSize As Short)
        Select Case e.Tool.Key
            Case "kSpell"
                Using oSpell As New C1.Win.C1Spell.C1Spell
                    oSpell.CheckControl(rtbMemo)
                End Using
            Case "kCut" : rtbMemo.Cut()
            Case "kCopy" : rtbMemo.Copy()
            Case "kPaste" : rtbMemo.Paste()
            Case "kUndo" : rtbMemo.Undo()
            Case "kRedo" : rtbMemo.Redo()
            Case "kLeft" : rtbMemo.SelectionAlignment = HorizontalAlignment.Left
            Case "kCenter" : rtbMemo.SelectionAlignment = HorizontalAlignment.Center
            Case "kRight" : rtbMemo.SelectionAlignment = HorizontalAlignment.Right
            Case "kBullet" : rtbMemo.SelectionBullet = Not rtbMemo.SelectionBullet
            Case "kBold", "kItalics", "kUnderline", "kStrikeout"
                fntStyle = FontStyle.Regular
                For Each oStyle As KeyValuePair(Of String, FontStyle) In New Dictionary(Of String, FontStyle) From { _
                        {"kBold", FontStyle.Bold}, {"kItalics", FontStyle.Italic}, {"kUnderline", FontStyle.Underline}, {"kStrikeout", FontStyle.Strikeout}}
                    If CType(TBMemo.Tools(oStyle.Key), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked Then fntStyle = fntStyle Or oStyle.Value
                Next
                rtbMemo.SelectionFont = New Font(fontName, fontSize, fntStyle)
            Case "kFontList"
                If CType(e.Tool, Infragistics.Win.UltraWinToolbars.FontListTool).Text & "" = "" Then Exit Sub
                fontName = CType(e.Tool, Infragistics.Win.UltraWinToolbars.FontListTool).Text
                rtbMemo.SelectionFont = New Font(fontName, fontSize, fntStyle)
            Case "kFontSize"
                If Val(CType(e.Tool, Infragistics.Win.UltraWinToolbars.ComboBoxTool).Text) <= 0 Then Exit Sub
                fontSize = Val(CType(e.Tool, Infragistics.Win.UltraWinToolbars.ComboBoxTool).Text)
                rtbMemo.SelectionFont = New Font(fontName, fontSize, fntStyle)
        End Select
        rtbMemo.Focus()
    End Sub

    ''' <summary>
    ''' Lets a number box take digits, one decimal separator, a leading minus and the editing keys;
    ''' any other key is refused by setting KeyAscii to 0.
    ''' </summary>
    Public Sub gp_DoNumKeyPress(ByVal txtBox As Object, ByRef KeyAscii As Short)
        Dim sKey As String = ChrW(KeyAscii)
        If Char.IsDigit(sKey) OrElse Char.IsControl(sKey) Then Exit Sub
        If sKey = DecimalSeperator AndAlso InStr(txtBox.Text, DecimalSeperator) = 0 Then Exit Sub
        If sKey = "-" AndAlso txtBox.SelectionStart = 0 AndAlso InStr(txtBox.Text, "-") = 0 Then Exit Sub
        KeyAscii = 0
    End Sub

#End Region

End Module
