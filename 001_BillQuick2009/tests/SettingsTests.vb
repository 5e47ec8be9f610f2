Imports System.IO
Imports Microsoft.Win32
Imports Xunit
Imports BillQuick2009

''' <summary>
''' Global Settings (frmSettings): values saved in BQSTable and read by the rest of the program,
''' Restore, the screens' colours and the database password.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Registry key read for the saved connection. The constructor points it at this test's
    ''' database, and Dispose puts back what was there before.
    ''' </summary>
    Private Const ConnectionKey As String = "SOFTWARE\BRINOMEX\BQ100"
    ''' <summary>
    ''' Each test gets a new class instance, so each test gets its own folder and database under the
    ''' temp path. Dispose deletes the folder recursively.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqset" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Holds the registry values found before the test. Nothing marks a value that was absent, so
    ''' Dispose deletes it instead of writing one.
    ''' </summary>
    Private ReadOnly saved As New Dictionary(Of String, Object)

    Public Sub New()
        Directory.CreateDirectory(dir)
        AppPath = AppDomain.CurrentDomain.BaseDirectory
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ConnectionKey)
            ' The three values are saved before any of them is overwritten. GetValue returns
            ' Nothing for a value that does not exist.
            For Each name As String In New String() {"DataSource", "DataProvider", "DBPwd"}
                saved(name) = key.GetValue(name)
            Next
            gs_DBPwd = ""
            gs_DBDir = Path.Combine(dir, "company.mdb")
            ' The database file is created from the schema before the registry is pointed at it.
            gp_CreateDatabase(gs_DBDir)
            key.SetValue("DataSource", gs_DBDir)
            key.SetValue("DataProvider", "JET")
            ' Passing False makes DeleteValue skip a missing value instead of throwing.
            key.DeleteValue("DBPwd", False)
        End Using
        gs_DataProvider = "JET"
        ' The global connection is opened here so every test starts connected. A return of 0 is
        ' success; the tests below expect 4 when the connection is refused.
        Assert.Equal(0S, gf_AfterConnection60(Nothing, "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gs_DBDir))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The global connection is closed first, so the database file is no longer held open when
        ' the folder is deleted.
        gp_cnGlobal(False)
        ' The password, logging and log path are globals that tests here change. Resetting them
        ' keeps later tests, which share the globals, on the defaults.
        gs_DBPwd = ""
        gb_LogEvents = False
        gs_NetLogPath = ""
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(ConnectionKey)
            For Each item As KeyValuePair(Of String, Object) In saved
                If item.Value Is Nothing Then key.DeleteValue(item.Key, False) Else key.SetValue(item.Key, item.Value)
            Next
        End Using
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub SavedSettings_ShowAgainAndTheCodeThatReadsThemFollows()
        Using fSettings As New frmSettings
            fSettings.Show()
            ' With nothing saved, the week begins on MONDAY, which the helper reports as "2"
            ' because SUNDAY counts as "1".
            Assert.Equal("MONDAY", fSettings.cmbWeekBeginDay.Text)
            Assert.Equal("2", fg_GetDefaultWeekBeginDay())
            fSettings.cmbWeekBeginDay.Text = "WEDNESDAY"
            fSettings.optQBStartup.Checked = True
            fSettings.txtSSTimeIncr.Text = "30"
            fSettings.chkLogEvents.Checked = True
            fSettings.txtLogLocation.Text = dir
            ' fp_IsChanged compares the controls with the loaded values. After fp_SaveSettings
            ' writes them to BQSTable, it reports no change.
            Assert.True(fSettings.fp_IsChanged())
            fSettings.fp_SaveSettings()
            Assert.False(fSettings.fp_IsChanged())
        End Using
        ' WEDNESDAY, counting SUNDAY as 1, is day 4.
        Assert.Equal("4", fg_GetDefaultWeekBeginDay())
        Assert.Equal("TRUE", gf_GetSettings("REMINDERQB", "STARTUP", "String"))
        ' A 30-minute increment rounds 1:40 AM (100 minutes) to the nearest slot: 100/30 ≈ 3.3, so
        ' 3 slots, or 90. The default increment would give 105.
        Assert.Equal(90, gf_TimeSlotValue("1:40:00 AM"))
        WriteToEventLogFile("settings saved")
        ' The saved log folder and logging flag send the line into dir. The file name starts with
        ' the database file's name, and exactly one file exists for the current month.
        Assert.Single(Directory.GetFiles(dir, "company.mdb_Log_BQ2009_*.txt"))
        ' A second form instance reloads everything from BQSTable, so these checks prove the
        ' values were stored and not merely kept in memory.
        Using fSettings As New frmSettings
            fSettings.Show()
            Assert.Equal("WEDNESDAY", fSettings.cmbWeekBeginDay.Text)
            Assert.True(fSettings.optQBStartup.Checked)
            Assert.False(fSettings.optQBWeekly.Checked)
            Assert.Equal("30", fSettings.txtSSTimeIncr.Text)
            Assert.True(fSettings.txtLogLocation.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Restore_DropsUnsavedChanges()
        Using fSettings As New frmSettings
            fSettings.Show()
            fSettings.txtTEDateLimit.Text = "30"
            fSettings.optMYOBMonthly.Checked = True
            ' Choosing the monthly option enables the day-of-month combo. The weekly option
            ' disables it again.
            Assert.True(fSettings.cmbMYOBDayOn.Enabled)
            ' fp_LoadSettings rereads the saved values and drops the unsaved edits. Here nothing
            ' was saved, so the defaults return and nothing counts as changed.
            fSettings.fp_LoadSettings()
            Assert.Equal("365", fSettings.txtTEDateLimit.Text)
            Assert.True(fSettings.optMYOBWeekly.Checked)
            Assert.False(fSettings.cmbMYOBDayOn.Enabled)
            Assert.False(fSettings.fp_IsChanged())
        End Using
    End Sub

    <Fact>
    Public Sub ChosenColours_AreGivenToTheScreensGrids()
        ' Grid look is stored under GRID with keys named after the form in upper case plus the
        ' property.
        gf_WriteSettings("GRID", "FRMSETTINGS_BACKCOLOR", "#FFFF80")
        gf_WriteSettings("GRID", "FRMSETTINGS_FONTSIZE", "12")
        Using fSettings As New frmSettings
            fSettings.Show()
            Assert.Equal(System.Drawing.Color.FromArgb(255, 255, 128).ToArgb(), fSettings.gridForms.DisplayLayout.Override.RowAppearance.BackColor.ToArgb())
            Assert.Equal(12.0F, fSettings.gridForms.Font.SizeInPoints)
            ' The saved font size reaches only the grid; the other controls keep 10 points.
            Assert.Equal(10.0F, fSettings.cmbDefaultACVAC.Font.SizeInPoints)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyButtons_ApproveEntriesAndSetProjectTaxes()
        gf_ExecuteQuery("INSERT INTO Project (ProjectID) VALUES ('P1')", Nothing)
        gf_ExecuteQuery("INSERT INTO TimeEntry (TEID, ProjectID, TEPosted) VALUES ('{1}', 'P1', 0)", Nothing)
        Using fSettings As New frmSettings
            ' fp_PostAll returns the number of time entries it posted, here the one unposted
            ' entry.
            Assert.Equal(1, fSettings.fp_PostAll(True))
            fSettings.txtMET.Text = "5"
            fSettings.txtMST.Text = "7.5"
            Assert.Equal(1, fSettings.fp_ApplyTaxes())
        End Using
        ' Jet stores a posted Yes/No field as True, which reads back as "-1".
        Assert.Equal("-1", gf_ExecuteQueryScalar("SELECT TEPosted FROM TimeEntry", Nothing))
        Assert.Equal(5.0, Val(gf_ExecuteQueryScalar("SELECT MainExpenseTax FROM Project", Nothing)))
        Assert.Equal(7.5, Val(gf_ExecuteQueryScalar("SELECT MainServiceTax FROM Project", Nothing)))
    End Sub

    <Fact>
    Public Sub PasswordChange_NeedsTheOldOneAndGuardsTheFileFromThenOn()
        ' Kept before the change, so it carries no password and can show that the file now refuses
        ' it.
        Dim oldConnect As String = gs_ConnectString
        Using fSettings As New frmSettings
            fSettings.fp_ChangePassword("", "secret")
            ' The old password must match. The wrong one raises a DbException and leaves "secret"
            ' in force.
            Assert.ThrowsAny(Of Data.Common.DbException)(Sub() fSettings.fp_ChangePassword("wrong", "other"))
        End Using
        ' The program's own connection still works after the change.
        Assert.Equal("10.00", gf_ExecuteQueryScalar("SELECT VersionNum FROM Miscellaneous", Nothing))
        Dim connect As String = "", password As String = "", message As String = "", regKey As String = ""
        Assert.Equal(0, GetDBConnectString("", dir, connect, password, message, regKey))
        ' The pre-change connection string, without the new password, is refused with 4.
        Assert.Equal(4S, gf_AfterConnection60(Nothing, "", oldConnect))
    End Sub

End Class
