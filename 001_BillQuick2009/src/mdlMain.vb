' Runs the desktop program's startup and shutdown and holds the module-wide settings the rest of
' the program reads. The entry point main refuses to start a second local copy, applies the stored
' theme, preloads a report on a background thread and connects to the database. It then turns
' connection and login results into retry prompts through a status loop, runs gp_SecurityCheck
' (which enables menus by product edition and loads security) and the startup reminders, and shows
' the main form. When that form closes, main offers a downloaded update and may send usage data
' before the application exits.
Option Strict Off
Option Explicit On
Module mdlMain
    Public gs_ConnectString As String
    Public gs_ServerName As String
    Public gs_DataProvider As String
    Public gs_DBPwd As String
    Public gb_LoginFailed As Boolean = False
    Public gb_InitialLoad As Boolean = False
    Public gb_IsUsageTrackingOFF As Boolean = False
    Public gb_NonMdi As Boolean = False
    Public gb_TabMdi As Boolean = True
    ''' <summary>
    ''' Shared flag; nothing in this module reads or sets it.
    ''' </summary>
    Public fbTEsCoppied As Boolean
    Public fDocMang As frmDocManagement
    Public fRetHis As frmRetainerHistory
    Public gs_CurrentTheme As String
    ''' <summary>
    ''' Module-wide collection; nothing in this module fills it.
    ''' </summary>
    Public Forms As FormsCollection

    ''' <summary>
    ''' Win32 metric index for GetSystemMetrics that reports a nonzero value when the process runs
    ''' in a Remote Desktop session; PrevInstance uses it.
    ''' </summary>
    Public Const SM_REMOTESESSION As Long = 4096
    Public Declare Function GetSystemMetrics Lib "User32" (ByVal metric As Integer) As Long

    Public Sub fp_fillSecurityArrays()
        '******************************************************************************
        'Description:This function will load the security arrays and update the main menu
        '
        'Parameters (in order): NONE
        '
        'Returns: NONE
        '******************************************************************************
        On Error Resume Next
        ' The status-bar panel is updated around the work so the user sees progress while security
        ' arrays load and the main menu is rebuilt by gp_ModifyMainMenu.
        frmMain.DefInstance.sbFrmMain.Items(0).Text = "Loading security, please wait..."
        gp_fillSecurityArrays()
        gp_ModifyMainMenu("")
        frmMain.DefInstance.sbFrmMain.Items(0).Text = "Loading dictionary, please wait..."
        frmMain.DefInstance.sbFrmMain.Items(0).Text = ""
    End Sub
    ''' <summary>
    ''' Returns True when another process with this executable's process name is running. On the
    ''' Win32Windows platform with a minor version of 0, 10 or 90 it decides right away. Otherwise a
    ''' remote session always returns False, so each remote user can start a copy. Any exception
    ''' falls to the end of the function, which returns the Boolean default False.
    ''' </summary>
    Public Function PrevInstance() As Boolean
        Try
            Dim myOS As OperatingSystem = Environment.OSVersion
            Select Case myOS.Platform
                Case PlatformID.Win32Windows
                    Select Case myOS.Version.Minor
                        ' Other minor versions on this platform fall out of the inner Select and
                        ' reach the remote-session check below.
                        Case 0, 10, 90 'Windows 95, 98, ME
                            If (Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1) Then
                                Return True
                            Else
                                Return False
                            End If
                    End Select
            End Select
            ' Nonzero means a Remote Desktop session; a count of the same process name is skipped
            ' there.
            If GetSystemMetrics(SM_REMOTESESSION) <> 0 Then
                Return False
            End If
            ' Length includes the current process, so 2 or more means another copy is running.
            If (Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' STAThread is required for WinForms and COM controls on the UI thread. Everything after
    ''' Application.Run executes only once the main form has closed.
    ''' </summary>
    <STAThread()> Public Sub main()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.EnableVisualStyles()
            ' An error no handler catches shows and the program goes on, as .NET's default does (Mono would end the program).
            AddHandler System.Windows.Forms.Application.ThreadException, Sub(sender As Object, e As System.Threading.ThreadExceptionEventArgs) gp_ExceptionHandler(e.Exception)
            Dim lRet As Integer
            Dim sFile As String
            Dim fromState As Short
            Dim fSplash As frmSplash
            ' Leaves before any state is set, so a second launch simply returns and the process
            ' ends.
            If PrevInstance() Then Exit Sub

            ' Stays True for the whole startup sequence and is cleared only after startup items
            ' and the splash are done.
            gb_InitialLoad = True

            Dim iReturn As Integer
            Dim Buffer1 As String 'Server Name
            Dim Buffer2 As String 'SA password
            Dim Buffer3 As String 'Database File Name
            Dim Buffer4 As String 'File Path
            ' Takes the executable path up to its last separator, e.g. a path ending in
            ' "\App\run.exe" yields the path ending in "\App".
            AppPath = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar))
            gsHelpFilePath = AppPath & "\BILLQUICK10.chm"

            Try
                ' The fourth argument is the default used when no theme is stored in the registry.
                Dim strRegThemeToApply As String = gf_GetRegSetting("BQ100", "GENERAL", "Theme", "Pear")
                gp_ApplyTheme(strRegThemeToApply, True)
            Catch ex As Exception
                ' If there is an error because of reading the registry value, simply returning without applying any theme
            End Try

            Try
                ' Only the first line of the file is used; without the file gs_SourceTag keeps
                ' whatever value it already had.
                If System.IO.File.Exists(AppPath & "\srctag.dat") Then
                    Dim oLogFile As System.IO.StreamReader
                    oLogFile = New System.IO.StreamReader(AppPath & "\srctag.dat", System.Text.Encoding.Default)
                    gs_SourceTag = oLogFile.ReadLine
                    oLogFile.Close()
                End If
            Catch ex As Exception
                ' If there is an error because of reading the source tag text file, just keep the default source tag
            End Try

            'Preload a report in the background so that later reports open faster
            Dim runthread As System.Threading.Thread = New System.Threading.Thread(AddressOf Load_A_Report)
            ' A background thread does not keep the process alive, so an unfinished preload cannot
            ' block exit.
            runthread.IsBackground = True
            runthread.Start()

            ' Each buffer is pre-sized to 255 characters for GetDBConnectString to write into; the
            ' padding is trimmed afterwards.
            Buffer1 = Space(255)
            Buffer2 = Space(255)
            Buffer3 = Space(255)
            Buffer4 = Space(255)
            'Get the connection string from the registry
            fSplash = New frmSplash
            fSplash.Show()
            fSplash.BringToFront()
            fSplash.lblProgress.Text = "Connecting to Database..."
            fSplash.Invalidate(New Rectangle(0, 0, fSplash.Width, fSplash.Height), True)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The return code selects the branch below: 0 means connected details were read, 5002
            ' through 5008 go straight to the new-connection prompt, and two specific codes get an
            ' offline/permission message first.
            iReturn = GetDBConnectString("", (System.Windows.Forms.Application.StartupPath), Buffer1, Buffer2, Buffer3, Buffer4)
            Buffer1 = Buffer1.Trim()
            Buffer2 = Buffer2.Trim()
            Buffer3 = Buffer3.Trim()
            Buffer4 = Buffer4.Trim()

            'Check to see if the provider value is correct in the registry. If not make it correct with a value of Jet 4.0 OLE DB
            If iReturn = 0 Then
                ' The provider is read from a registry subkey named by the fourth buffer, which
                ' holds the file path value.
                gs_DataProvider = gf_GetfromReg("software\BRINOMEX\" & Buffer4, "DataProvider")
                ' Strips embedded null characters left in the server-name buffer so it can be used
                ' as a normal string.
                Buffer1 = Replace(Buffer1, Chr(0), "")
                ' The returned status drives the Select at the startover label.
                fromState = gf_AfterConnection60(fSplash, Buffer2, Buffer1)
            Else
                If iReturn >= 5002 And iReturn <= 5008 Then
                    ' A nonzero result from the prompt means no usable database was chosen, so the
                    ' program quits.
                    lRet = gf_IfNotValidDB(fSplash) 'check to see if we need a new connection
                    If lRet <> 0 Then
                        System.Windows.Forms.Application.Exit()
                        Exit Sub
                    End If
                Else
                    If iReturn = -2147467259 Or iReturn = -2147467261 Then
                        sFile = My.Resources.ApplicationName & " was unable to connect to your database. Possible causes:" & vbCrLf & vbCrLf
                        sFile = sFile & "   1. The Server is offline or currently not available" & vbCrLf
                        sFile = sFile & "   2. You do not have proper permission to access the file" & vbCrLf
                        sFile = sFile & "   3. The file was renamed or moved." & vbCrLf & vbCrLf
                        sFile = sFile & "Click Ok to proceed to the next step." & vbCrLf
                    Else
                        ' For any other code, the buffer filled as the database file name is shown
                        ' as the reported error text.
                        sFile = "There was a problem opening your BillQuick database:" & vbCrLf
                        sFile = sFile & gs_DBDir & vbCrLf
                        sFile = sFile & "The error reported was: " & vbCrLf
                        sFile = sFile & Buffer3 & vbCrLf
                    End If
                    MsgBox(sFile, vbInformation, My.Resources.ApplicationName)
                    ' Both message branches reach this prompt, and its result is checked once
                    ' below.
                    lRet = gf_IfNotValidDB(fSplash) 'check to see if we need a new connection
                End If
                If lRet <> 0 Then
                    System.Windows.Forms.Application.Exit()
                    Exit Sub
                End If
            End If

' Reentered from the failed-login path with fromState forced to 5, so a failed login sends the
' user back to choosing a database. Any status not listed, such as 0, goes straight to the
' security check.
startover:
            Select Case fromState
                Case 2, 3 'The user terminates the program from the logins
                    fSplash.Dispose()
                    fSplash.Close()
                    ' Leaving here returns from main without Application.Run, so the process ends.
                    frmMain.DefInstance.Dispose()
                    Exit Sub
                Case 5, 6, 7
                    If Not fSplash Is Nothing Then
                        fSplash.Visible = False
                        ' The splash is hidden while the connection prompt is up and reshown only
                        ' if a database was chosen.
                        fromState = gf_IfNotValidDB(fSplash) 'check to see if we need a new connection
                    End If
                    ' If fSplash was Nothing, fromState still holds 5, 6 or 7, so this exits.
                    If fromState <> 0 Then Exit Sub
                    fSplash.Visible = True
                    fSplash.Invalidate(New Rectangle(0, 0, fSplash.Width, fSplash.Height), True)
                Case 1, 4
                    sFile = My.Resources.ApplicationName & " cannot open your database. It is" & vbLf
                    sFile = sFile & "either corrupt or not a proper " & My.Resources.ApplicationName & " Datafile" & vbLf
                    ' Statuses 1 and 4 mean the file was opened but rejected, so the user is told
                    ' before being asked for another database.
                    MessageBox.Show(sFile, My.Resources.ApplicationName, MessageBoxButtons.OK)
                    fSplash.Visible = False
                    fromState = gf_IfNotValidDB(fSplash) 'check to see if we need a new connection
                    If fromState <> 0 Then Exit Sub
                    fSplash.Visible = True
                    fSplash.Invalidate(New Rectangle(0, 0, fSplash.Width, fSplash.Height), True)
            End Select

            'Check for security and log on and then check for system startup
            gp_SecurityCheck()
            ' A failed login repeats the reconnect step and login until login succeeds or the
            ' connection prompt returns nonzero.
            If gb_LoginFailed Then
                ' A splash with Top of 0 is replaced by a new instance before the loop repeats.
                If fSplash Is Nothing Or fSplash.Top = 0 Then
                    fSplash = New frmSplash
                End If
                fromState = 5
                ' Cleared so the next gp_SecurityCheck starts from a clean result.
                gb_LoginFailed = False
                GoTo startover
            End If
            gp_FinalSettings(fSplash)

            ' Cleared before gp_CheckStartupItems, which calls main-form menu handlers directly.
            frmMain.DefInstance.fb_IgnoreToolClick = False
            gp_CheckStartupItems()
            If Not fSplash Is Nothing Then
                fSplash.Visible = False
                fSplash.Close()
                fSplash = Nothing
            End If

            gb_InitialLoad = False

            ' Tracking is on unless the registry value is something other than "0"; the default
            ' "0" keeps it on.
            If gf_GetRegSetting("BQ100", "GENERAL", "TURN_OFF_USAGE_TRACKING", "0") = "0" Then
                gb_IsUsageTrackingOFF = False
                ' The instrument object is created only when tracking is on; the upload at
                ' shutdown checks it for Nothing.
                objBQInstrumentGlobal = New BQInstrument100.clsInstrument
                objBQInstrumentGlobal.SetAppPath() = AppPath
                objBQInstrumentGlobal.SetProductCode() = gs_ProdCode
                objBQInstrumentGlobal.SetCompanyName() = gs_CoName
                objBQInstrumentGlobal.SetAppName() = "BQ100"
            Else
                gb_IsUsageTrackingOFF = True
            End If

            gp_UpdateReportListTable()

            If frmMain.DefInstance.IsLoaded("frmCompany", False) Then
                frmCompany.DefInstance.BringToFront()
            End If
            Dim ssql As String
            ssql = "SELECT TOP 1 MAX(ClosingDate) FROM Company;"
            ' An empty result, e.g. no closing date stored, is replaced with the earliest date the
            ' program uses so date comparisons still work.
            gs_ClosingDate = gf_ExecuteQueryScalar(ssql, cnGlobal)
            If gs_ClosingDate = "" Then gs_ClosingDate = "01/01/1900"
            Dim strMaxLastUpdateBy As String

            Try
                ssql = "SELECT TOP 1 LastUpdateBy FROM Miscellaneous;"
                strMaxLastUpdateBy = gf_ExecuteQueryScalar(ssql, cnGlobal)
                ' An empty LastUpdateBy marks a database whose report names have not been
                ' corrected. The final UPDATE fills the column, so these statements run only once
                ' per database. Errors are ignored so startup continues.
                If strMaxLastUpdateBy = "" Then
                    ssql = "UPDATE ReportList SET ReportName = 'Profit & Loss' WHERE ReportName = 'Profit & Lost';"
                    gf_ExecuteQuery(ssql, cnGlobal)
                    ssql = "UPDATE ReportList SET ReportName = 'Project Control Hours' WHERE ReportFileName = 'Control Hrs by Project.rpt';"
                    gf_ExecuteQuery(ssql, cnGlobal)
                    ssql = "UPDATE ReportList SET ReportName = 'WIP Summary by Project with AR Aging (dd)' WHERE ReportFileName = 'Work In Progress(dd).rpt';"
                    gf_ExecuteQuery(ssql, cnGlobal)
                    ssql = "UPDATE Miscellaneous SET LastUpdateBy = 'BQ2009SP3';"
                    gf_ExecuteQuery(ssql, cnGlobal)
                End If
            Catch ex As Exception

            End Try

            ' Blocks on the message loop until the main form closes; the code below is shutdown
            ' work.
            System.Windows.Forms.Application.Run(frmMain.DefInstance)

            ' The flag is reset only when the user accepts, so declining asks again on the next
            ' exit.
            If gf_GetRegSetting("BQ100", "GENERAL", "RunUpdate", "0") = "1" Then
                If MsgBox("Would you like to install the recently downloaded update?", vbYesNo + vbQuestion, "Question") = vbYes Then
                    ' Shell starts the updater without waiting for it.
                    Call Shell(AppPath & "\bqupdate.exe", AppWinStyle.MinimizedFocus)
                    gf_SaveRegSetting("BQ100", "GENERAL", "RunUpdate", "0")
                End If
            End If

            If gb_IsUsageTrackingOFF = False Then
                Try
                    Dim strLastFTPDate As String = gf_GetRegSetting("BQ100", "GENERAL", "LastFTPUploadUsageDate", "")
                    ' The first run only records today's date, so the first upload happens a full
                    ' interval later.
                    If strLastFTPDate = "" Then
                        gf_SaveRegSetting("BQ100", "GENERAL", "LastFTPUploadUsageDate", Now().Date())
                    Else
                        Dim strFTPFrequency As String = gf_GetRegSetting("BQ100", "GENERAL", "FTPUploadFreq", "30")
                        ' Uploads when the last upload is older than the stored frequency in days.
                        ' For example, with the default 30 and a last date 31 days ago the
                        ' condition is True. A non-numeric or out-of-range value makes CShort
                        ' throw, and the Catch skips the upload.
                        If CDate(strLastFTPDate) < Now().Date.AddDays(-CShort(strFTPFrequency)) Then
                            If Not objBQInstrumentGlobal Is Nothing Then
                                objBQInstrumentGlobal.SetFTPHost = "ftp://ftp.example/CustomerUsageData/"
                                objBQInstrumentGlobal.SetUserName = "usageupload"
                                objBQInstrumentGlobal.SetPassword = DoDecrypt("")
                                objBQInstrumentGlobal.SetCompanyName = gs_CoName
                                objBQInstrumentGlobal.SetAppName = "BQ100"
                                objBQInstrumentGlobal.SetAppPath = AppPath
                                objBQInstrumentGlobal.SetProductCode = gs_ProdCode
                                objBQInstrumentGlobal.FTPUsageLogToBRINOMEX()
                                ' Released after one upload; the saved date below is refreshed
                                ' even when the object was already Nothing.
                                objBQInstrumentGlobal = Nothing
                            End If
                            gf_SaveRegSetting("BQ100", "GENERAL", "LastFTPUploadUsageDate", Now().Date())
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If

            System.Windows.Forms.Application.Exit()
            Exit Sub

        Catch ex As Exception
            ' Any failure during startup or shutdown is reported and the application exits instead
            ' of continuing half-initialized.
            gp_ExceptionHandler(ex, False, True)
            System.Windows.Forms.Application.Exit()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the login dialog when security is on or a login is forced; otherwise it logs the
    ''' session as SUPERVISOR. On a failed login it sets gb_LoginFailed and returns before any menu
    ''' is touched, and main loops back to startover. After a login it enables toolbar 1 and the
    ''' database menu items for the product edition, then loads security arrays.
    ''' </summary>
    Public Sub gp_SecurityCheck()
        gb_SecurityOn = isSecurityOn()

        If gb_SecurityOn = True Or gi_ForceLogin Then 'show login box
            Dim fLogin As New frmLogin
            fLogin.ShowDialog()
            If fLogin.LoginSucess = True Then
                gb_LoginFailed = False
            Else
                gb_LoginFailed = True
                Exit Sub
            End If
        Else
            ' With no login required, the user log records a SUPERVISOR logon before gs_UserID is
            ' set to match.
            gf_UserLog("SUPERVISOR", "LOGON")
            gs_UserID = "SUPERVISOR"
        End If
        Dim i As Short
        With frmMain.DefInstance
            ' BeginUpdate and EndUpdate bracket the changes so the toolbar redraws once.
            .MainMenu.BeginUpdate()
            ' Every tool on toolbar index 1 is enabled; edition rules below then set the database
            ' menu items.
            For i = 0 To .MainMenu.Toolbars(1).Tools.Count - 1
                .MainMenu.Toolbars(1).Tools(i).SharedProps.Enabled = True
            Next i
            ' ENT enables both server and desktop-engine database items, PRO only the
            ' desktop-engine ones, and any other edition none. Oracle and MySQL items stay
            ' disabled in all three cases, and the upsizing item follows the server edition rule.
            Select Case gs_ProdFlavor
                Case "ENT"
                    .MainMenu.Tools("mnuNewSSDB").SharedProps.Enabled = True
                    .MainMenu.Tools("mnuOpenSSDB").SharedProps.Enabled = True
                    .MainMenu.Tools("mnuNewMSDEDB").SharedProps.Enabled = True
                    .MainMenu.Tools("mnuOpenMSDEDB").SharedProps.Enabled = True
                    .MainMenu.Tools("mnuNewOracleDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenOracleDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuNewMYSQLDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenMYSQLDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuUpAccToSS").SharedProps.Enabled = True

                Case "PRO"
                    .MainMenu.Tools("mnuNewSSDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenSSDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuNewMSDEDB").SharedProps.Enabled = True
                    .MainMenu.Tools("mnuOpenMSDEDB").SharedProps.Enabled = True
                    .MainMenu.Tools("mnuNewOracleDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenOracleDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuNewMYSQLDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenMYSQLDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuUpAccToSS").SharedProps.Enabled = True
                Case Else
                    .MainMenu.Tools("mnuNewSSDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenSSDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuNewMSDEDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenMSDEDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuNewOracleDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenOracleDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuNewMYSQLDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuOpenMYSQLDB").SharedProps.Enabled = False
                    .MainMenu.Tools("mnuUpAccToSS").SharedProps.Enabled = False

            End Select
            .MainMenu.EndUpdate()
        End With

        ' Runs last, after user identity and edition menus are set.
        fp_fillSecurityArrays()


    End Sub

    ''' <summary>
    ''' Runs optional startup actions after login. The reminder view opens when START_REMINDER is
    ''' not "0", updates are checked unless auto-update is set to "1", and four yes/no prompts can
    ''' start accounting-data transfers. Each action calls the main form's menu handler with a built
    ''' ToolClickEventArgs, as if the menu item were clicked. Any exception stops the remaining
    ''' items silently.
    ''' </summary>
    Private Sub gp_CheckStartupItems()
        Dim tbTool As Infragistics.Win.UltraWinToolbars.ToolBase
        Try
            If gf_GetRegSetting("BQ100", "GENERAL", "START_REMINDER", "0") <> "0" Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                With frmMain.DefInstance
                    tbTool = .MainMenu.Tools("mnuViewReminders")
                    ' A missing tool is skipped rather than passing Nothing to the handler.
                    If Not tbTool Is Nothing Then
                        .mnuView(.MainMenu, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(tbTool, Nothing))
                    End If
                End With
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
            ' Concatenating "" turns a Nothing result into an empty string before CStr and the
            ' comparison.
            Dim s As Object = gf_GetRegistryPrefs("GENERAL", "ON/OFF_AUTOUPDATE") & ""
            If CStr(s) <> "1" Then
                ' Auto-update is skipped only when the preference is exactly "1"; an empty or
                ' missing value still checks for updates.
                gp_GetUpdates(True)
            End If

            Dim iQBReminder As Int32
            s = ""
            s = gf_GetSettings("REMINDERQB", "STARTUP", "String") & ""
            ' ToUpper makes the stored setting match "TRUE" in any letter case.
            If CStr(s).ToUpper = "TRUE" Then
                iQBReminder = MsgBox("Would you like to update QuickBooks data?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Question?")

                'Yes- Send QB; No- Start with empty form
                If iQBReminder = vbYes Then
                    With frmMain.DefInstance
                        tbTool = .MainMenu.Tools("mnuQBSendAll")
                        If Not tbTool Is Nothing Then
                            .mnuQB(.MainMenu, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(tbTool, Nothing))
                        End If
                    End With

                End If
            End If

            Dim iSBAReminder As Int32
            s = ""
            ' The same prompt-then-menu-handler pattern repeats for each stored reminder setting.
            s = gf_GetSettings("REMINDER_SBA", "STARTUP", "String") & ""
            If CStr(s).ToUpper = "TRUE" Then
                iSBAReminder = MsgBox("Would you like to update Microsoft Office Accounting data?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Question?")

                'Yes- Send SBA; No- Start with empty form
                If iSBAReminder = vbYes Then
                    With frmMain.DefInstance
                        tbTool = .MainMenu.Tools("mnuSendToSBAAll")
                        If Not tbTool Is Nothing Then
                            .mnuSBA(.MainMenu, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(tbTool, Nothing))
                        End If
                    End With
                End If
            End If

            Dim iPTReminder As Int32
            s = ""
            s = gf_GetSettings("REMINDER_PT", "STARTUP", "String") & ""
            If CStr(s).ToUpper = "TRUE" Then
                iPTReminder = MsgBox("Would you like to update Peachtree data?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Question?")

                'Yes- Send PT; No- Start with empty form
                If iPTReminder = vbYes Then
                    With frmMain.DefInstance
                        tbTool = .MainMenu.Tools("mnuSendToPTAll")
                        If Not tbTool Is Nothing Then
                            .mnuPT(.MainMenu, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(tbTool, Nothing))
                        End If
                    End With
                End If
            End If

            Dim iMYOBReminder As Int32
            s = ""
            s = gf_GetSettings("REMINDER_MYOB", "STARTUP", "String") & ""
            If CStr(s).ToUpper = "TRUE" Then
                iMYOBReminder = MsgBox("Would you like to Sync " & My.Resources.ApplicationName & " Data with MYOB?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Question?")

                If iMYOBReminder = vbYes Then
                    With frmMain.DefInstance
                        tbTool = .MainMenu.Tools("mnuMYOBSyncSettings")
                        If Not tbTool Is Nothing Then
                            .mnuMYOB(.MainMenu, New Infragistics.Win.UltraWinToolbars.ToolClickEventArgs(tbTool, Nothing))
                        End If
                    End With
                End If
            End If

            ' Releases the last setting value before leaving.
            s = Nothing

        Catch ex As Exception
        End Try
    End Sub

#Region " Private Declaration "

    'Load a report so that WinForms can find it faster
    Private Sub Load_A_Report()
        ' Any failure while preloading is ignored, since the preload is optional.
        On Error Resume Next
        '''''''''''''''''''''''''''''''''''''''''''
        'Load Template.rpt to speed up the report
        Dim rViewer As CrystalDecisions.CrystalReports.Engine.ReportDocument
        rViewer = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' Loading and closing one report file in the background is the whole warm-up; the document
        ' is not kept.
        rViewer.Load(AppPath & "\Reports\Company\Template.rpt")
        rViewer.Close()
        '''''''''''''''''''''''''''''''''''''''''''
    End Sub
#End Region
End Module
