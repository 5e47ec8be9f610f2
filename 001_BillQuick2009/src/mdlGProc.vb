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
    ''' The first value the query returns, "" for no row or a null; Nothing means cnGlobal.
    ''' </summary>
    Public Function gf_ExecuteQueryScalar(ByVal pString As String, ByVal BQConn As OleDbConnection) As String
        If pString.Trim = "" Then Return ""
        Using pItemCommand As New OleDbCommand(pString, If(BQConn, cnGlobal))
            Return pItemCommand.ExecuteScalar() & ""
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
    Public Sub gp_ErrHandler(ByVal ErrorNumToHandle As Integer, ByVal ErrorToHandle As String, ByVal ProcedureName As String, _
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
    ''' The last start-up step: the main window shows the open database and the user.
    ''' </summary>
    Public Sub gp_FinalSettings(ByVal fSplash As frmSplash)
        If Not fSplash Is Nothing Then fSplash.lblProgress.Text = "Loading settings..."
        gp_LoadGlobalSettings()
        If UCase(gs_DataProvider) = "JET" Then gs_directory = Path.GetDirectoryName(gs_DBDir)
        With frmMain.DefInstance
            .Text = My.Resources.ApplicationName & " - " & If(gs_CoName = "", gs_DBDir, gs_CoName)
            .sbFrmMain.Items(1).Text = gs_UserID
            .sbFrmMain.Items(2).Text = gs_DBDir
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
            For Each sFile As String In Directory.GetFiles(sGroup, "*.rpt")
                Using cmd As New OleDbCommand("SELECT COUNT(*) FROM ReportList WHERE ReportFileName = ?", cnGlobal)
                    cmd.Parameters.AddWithValue("ReportFileName", Path.GetFileName(sFile))
                    If CInt(cmd.ExecuteScalar()) > 0 Then Continue For
                End Using
                Using cmd As New OleDbCommand("INSERT INTO ReportList (ReportID, ReportName, ReportFileName, ReportGroup, IsSystemReport, LastUpdated) VALUES (?, ?, ?, ?, ?, ?)", cnGlobal)
                    cmd.Parameters.AddWithValue("ReportID", "{" & Guid.NewGuid().ToString() & "}")
                    cmd.Parameters.AddWithValue("ReportName", Path.GetFileNameWithoutExtension(sFile))
                    cmd.Parameters.AddWithValue("ReportFileName", Path.GetFileName(sFile))
                    cmd.Parameters.AddWithValue("ReportGroup", Path.GetFileName(sGroup))
                    cmd.Parameters.AddWithValue("IsSystemReport", True)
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
        gs_ConnectString = sOldConnect
        If gs_ConnectString <> "" Then gp_cnGlobal(True)
        Return False
    End Function

    ''' <summary>
    ''' Gives a tab control the look the program's screens share.
    ''' </summary>
    Public Sub gp_SetTabs(ByVal tc As Infragistics.Win.UltraWinTabControl.UltraTabControl)
        tc.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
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

End Module
