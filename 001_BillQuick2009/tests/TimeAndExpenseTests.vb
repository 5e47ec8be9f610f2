' Tests the program's time and expense helpers against a new Jet database that each test instance
' builds in a temporary folder of its own. The constructor makes the folder and the database,
' connects the program's globals to the file and sets the provider globals. Dispose undoes that
' and resets the globals some tests change. Sql, Setting and AddTime seed rows through
' gf_ExecuteQuery. AnswerNextDialog deals with a modal window, so that a helper which shows one
' can return.
Imports System.IO
Imports Xunit
Imports BillQuick2009

' The tests share the program's globals (cnGlobal above all), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The time and expense helpers of mdlGeneral, over a database made from the schema.
''' </summary>
Public Class TimeAndExpenseTests
    Implements IDisposable

    ''' <summary>
    ''' A new GUID per instance gives every test its own folder, so no test sees another's database
    ''' file.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqtime" & Guid.NewGuid().ToString("N"))
    Private ReadOnly dbFile As String = Path.Combine(dir, "time.mdb")

    Public Sub New()
        Directory.CreateDirectory(dir)
        AppPath = AppDomain.CurrentDomain.BaseDirectory
        gp_CreateDatabase(dbFile)
        ' The connection string names the file just made, so gp_CreateDatabase has to run first.
        gf_AfterConnection60(Nothing, "", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbFile)
        gs_DataProvider = "JET"
        gs_DBDir = dbFile
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gp_cnGlobal(False)
        ' These are the globals that ControlHours and EventLog tests set; putting back 0, False
        ' and "" keeps a later test on the defaults.
        gvi_NumOfPaidUsers = 0
        gb_LogEvents = False
        gs_NetLogPath = ""
        Directory.Delete(dir, True)
    End Sub

    Private Shared Sub Sql(ByVal s As String)
        gf_ExecuteQuery(s, Nothing)
    End Sub

    Private Shared Sub Setting(ByVal name As String, ByVal value As String)
        ' BQSTable starts with no such row, so this overrides the helper's default, as
        ' WeekBeginDay_FromSettings and TimeSlots_RoundToTheIncrement rely on.
        Sql("INSERT INTO BQSTable (ParamName, ParamValue) VALUES ('" & name & "', '" & value & "')")
    End Sub

    Private Shared Function AddTime(ByVal emp As String, ByVal act As String, ByVal day As String, ByVal hours As Double, Optional ByVal proj As String = "P1") As String
        ' The row stores the ID inside braces, but the bare GUID is returned.
        Dim id As String = Guid.NewGuid().ToString()
        ' The hours go into both TEHours and aHours, and every entry gets bill rate 100 and cost
        ' rate 40; the comp-time split check later expects that 100. The date goes in as a Jet
        ' #MM/dd/yyyy# literal.
        Sql("INSERT INTO TimeEntry (TEID, EmployeeID, ProjectID, ActivityID, TEDate, TEHours, aHours, TEBillRate, TECostRate) VALUES ('{" & id & "}', '" &
            emp & "', '" & proj & "', '" & act & "', #" & day & "#, " & hours & ", " & hours & ", 100, 40)")
        Return id
    End Function

    ''' <summary>
    ''' Once the next modal window is up, hands it to answer (default: closes it).
    ''' </summary>
    Private Shared Sub AnswerNextDialog(Optional ByVal answer As Action(Of Form) = Nothing)
        ' The Tick handler runs on the UI thread. The tested call blocks in the dialog's message
        ' loop, which keeps pumping, so a tick can still fire while that call waits.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then
                                       ' Stopping first means one timer answers one dialog only.
                                       t.Stop()
                                       If answer Is Nothing Then f.Close() Else answer(f)
                                       Exit Sub
                                   End If
                               Next
                           End Sub
        ' The timer must be armed before the call that shows the dialog, because that call returns
        ' only once the dialog closes.
        t.Start()
    End Sub

    <Fact>
    Public Sub IllegalIdCharacters()
        ' True marks a character that may not be typed into an ID.
        Assert.True(gf_ValidateCharactersEntered(New KeyPressEventArgs("#"c)))
        Assert.True(gf_ValidateCharactersEntered(New KeyPressEventArgs("["c)))
        Assert.True(gf_ValidateCharactersEntered(New KeyPressEventArgs(""""c)))
        Assert.False(gf_ValidateCharactersEntered(New KeyPressEventArgs("A"c)))
        Assert.False(gf_ValidateCharactersEntered(New KeyPressEventArgs("-"c)))
    End Sub

    <Fact>
    Public Sub EmailAddressCheck()
        Assert.True(gf_IsEmailAddressCorrect("jane.doe@example.com"))
        ' The valid address runs with no timer armed; the invalid one is expected to raise a
        ' message box, which the timer closes.
        AnswerNextDialog()
        Assert.False(gf_IsEmailAddressCorrect("jane.doe@example"))
    End Sub

    <Fact>
    Public Sub UserCounts_AndDuplicateIds()
        ' Jet stores True as -1. ANN and O'NEIL are users who are not subs (2 employees), VEND is
        ' a user sub (1 vendor), and BOB is not a user, so he counts toward neither.
        Sql("INSERT INTO Employee (EmployeeID, BQUser, IsSub) VALUES ('ANN', -1, 0)")
        Sql("INSERT INTO Employee (EmployeeID, BQUser, IsSub) VALUES ('O''NEIL', -1, 0)")
        Sql("INSERT INTO Employee (EmployeeID, BQUser, IsSub) VALUES ('VEND', -1, -1)")
        Sql("INSERT INTO Employee (EmployeeID, BQUser, IsSub) VALUES ('BOB', 0, 0)")
        gp_GetEmployeeVendorUserCount()
        Assert.Equal(2L, gl_EmpUser)
        Assert.Equal(1L, gl_VendUser)
        AnswerNextDialog()
        ' "O'Neil" is expected to match O'NEIL regardless of case and report a duplicate; CARL has
        ' no row.
        Assert.True(lp_ValidateEmployeeVendorDuplicates("O'Neil"))
        Assert.False(lp_ValidateEmployeeVendorDuplicates("CARL"))
    End Sub

    <Fact>
    Public Sub EventLog_AppendsToTheMonthsFile()
        gb_LogEvents = True
        Setting("MISCLOGDIR_LOCATION", dir)
        ' Chr(246) separates the fields of the log line.
        WriteToEventLogFile("ANN~" & Chr(246) & "~Time Entry")
        ' The name joins the database file name, "_Log_BQ2009_", the unpadded month and the year;
        ' March 2009 gives time.mdb_Log_BQ2009_32009.txt.
        Dim logFile As String = Path.Combine(dir, "time.mdb_Log_BQ2009_" & Month(Today) & Year(Today) & ".txt")
        ' The file is read with Encoding.Default because the separator is not ASCII. Only the end
        ' of the line is checked, so whatever comes before it may vary.
        Assert.EndsWith("~" & Chr(246) & "~ANN~" & Chr(246) & "~Time Entry~" & Chr(246) & "~", File.ReadAllText(logFile, System.Text.Encoding.Default).TrimEnd())
    End Sub

    <Fact>
    Public Sub CurrencyValue_IsFormatted()
        Using txt As New TextBox
            txt.Text = "abc"
            ' Text that is not a number is expected to become currency zero.
            gp_ValidationOfCurrencyValue(txt)
            Assert.Equal(FormatCurrency(0, 2), txt.Text)
            txt.Text = "1234.5"
            gp_ValidationOfCurrencyValue(txt)
            Assert.Equal(FormatCurrency(1234.5, 2), txt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MergeCode_IsInsertedAtTheCaret()
        Using cmb As New ComboBox, txt As New TextBox
            cmb.Items.AddRange(New Object() {"Client ID", "Project Code"})
            txt.Text = "Dear , thanks"
            ' Position 5 is just after "Dear ", so the code is expected to land before the comma.
            txt.SelectionStart = 5
            cmb.Text = "Client ID"
            fp_InsertCode(cmb, txt)
            Assert.Equal("Dear {CLIENTID}, thanks", txt.Text)
            cmb.Text = "Project Code"
            txt.Text = ""
            ' With "Estimate" the expected code is upper case, has no spaces and sits in square
            ' brackets instead of braces.
            fp_InsertCode(cmb, txt, "Estimate")
            Assert.Equal("[PROJECTCODE]", txt.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TimeAndDecimalHours()
        ' Minutes are divided by 60: 30 gives .5 and 3 gives .05.
        Assert.Equal(7.5D, gf_ConvertTimeInToDecimal("7:30"))
        Assert.Equal(7.05D, gf_ConvertTimeInToDecimal("7:03"))
        ' DecimalSeperator makes the text read in the current culture; .25 hour is 15 minutes.
        Assert.Equal("7:15", gf_ConvertDecimalInToTime("7" & DecimalSeperator & "25"))
    End Sub

    <Fact>
    Public Sub WeekBeginDay_FromSettings()
        ' With no setting the expected answer is "2", Monday in VB weekday numbering; SUNDAY gives
        ' "1".
        Assert.Equal("2", fg_GetDefaultWeekBeginDay())
        Setting("WEEKWEEKBEGINDAY", "SUNDAY")
        Assert.Equal("1", fg_GetDefaultWeekBeginDay())
    End Sub

    <Fact>
    Public Sub TaxExemptProject()
        Sql("INSERT INTO Project (ProjectID, NoTax) VALUES ('FREE', -1)")
        Sql("INSERT INTO Project (ProjectID, NoTax) VALUES ('TAXED', 0)")
        Assert.True(gf_IsProjectTaxExempted("FREE"))
        Assert.False(gf_IsProjectTaxExempted("TAXED"))
    End Sub

    <Fact>
    Public Sub ControlHours_FromEmployeeProjectData()
        gvi_NumOfPaidUsers = 5
        Sql("INSERT INTO EmployeeProjectData (EmployeeID, ProjectID, ID, IsExpense, Units) VALUES ('ANN', 'P1', 'DESIGN', 0, 10)")
        AddTime("ANN", "DESIGN", "03/16/2009", 3)
        Dim edited As String = AddTime("ANN", "DESIGN", "03/17/2009", 2)
        ' The edited entry's 2 hours are left out and the 1.5 passed in counts instead: used = 3 +
        ' 1.5 = 4.5, left = 10 - 4.5 = 5.5.
        Assert.Equal("Assigned Hours = 10,   Used = 4.5,   Left = 5.5", gp_ControlHourTextString(1.5, "P1", "ANN", "DESIGN", edited))
    End Sub

    <Fact>
    Public Sub ControlHours_FromTheActivityGroup()
        Dim logged, units As Double
        Dim present As Boolean
        Sql("INSERT INTO ActivityGroupDetail (AGID, ActivityID) VALUES ('DRAFTING', 'PLANS')")
        Sql("INSERT INTO ActivityGroupDetail (AGID, ActivityID) VALUES ('DRAFTING', 'DETAILS')")
        ' The assignment is on the group DRAFTING, not on PLANS itself.
        Sql("INSERT INTO EmployeeProjectData (EmployeeID, ProjectID, ID, IsExpense, Units) VALUES ('ANN', 'P1', 'DRAFTING', 0, 20)")
        AddTime("ANN", "PLANS", "03/16/2009", 3)
        AddTime("ANN", "DETAILS", "03/17/2009", 4)
        AddTime("ANN", "DETAILS", "03/17/2009", 5, "P2")
        ' Logged sums the group's activities on P1 only: 3 + 4 = 7. The 5 hours on P2 are left
        ' out, and units is the group's 20.
        gp_ControlHoursUnits("P1", "ANN", "PLANS", 0, logged, units, present, "")
        Assert.True(present)
        Assert.Equal(20.0, units)
        Assert.Equal(7.0, logged)
    End Sub

    <Fact>
    Public Sub TimeSlots_RoundToTheIncrement()
        ' With no setting, minutes round to the nearest 15: 100 goes to 105, 97 goes to 90, and
        ' noon is 720.
        Assert.Equal(105, gf_TimeSlotValue("1:40:00 AM"))
        Assert.Equal(90, gf_TimeSlotValue("1:37:00 AM"))
        Assert.Equal(720, gf_TimeSlotValue("12:00:00 PM"))
        Setting("FRMTIMECARDSSTIMEINCR", "30")
        ' At 30 minutes, 100 rounds to 90, since it is 10 below 90 and 20 below 120.
        Assert.Equal(90, gf_TimeSlotValue("1:40:00 AM"))
    End Sub

    <Fact>
    Public Sub MiscActivityAndExpense_MadeOnTheFly()
        Assert.Equal("GEN:MISC", gf_CreateActivityOnFly())
        ' A second call is expected to give the same ID again, with the same row reused.
        Assert.Equal("GEN:MISC", gf_CreateActivityOnFly())
        Assert.Equal("-1", gf_ExecuteQueryScalar("SELECT ActivityBillable FROM Activity WHERE ActivityID = 'GEN:MISC'", Nothing))
        Assert.Equal("GEN:MISC", gf_CreateExpenseOnFly())
        ' Exactly one GEN:MISC expense row should exist, with LastUpdated filled.
        Assert.Equal("1", gf_ExecuteQueryScalar("SELECT COUNT(*) FROM Expense WHERE ExpID = 'GEN:MISC' AND LastUpdated IS NOT NULL", Nothing))
    End Sub

    <Fact>
    Public Sub ClientPicker_ReturnsTheChosenClient()
        Sql("INSERT INTO Client (ClientID, ClientLName) VALUES ('ACME', 'Acme')")
        Sql("INSERT INTO Client (ClientID, ClientLName) VALUES ('ZENITH', 'Zenith')")
        ' Only this test sets gs_ConnectString; the constructor leaves it as is.
        gs_ConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbFile
        AnswerNextDialog(Sub(f)
                             Dim picker As frmClone = CType(f, frmClone)
                             ' The answer picks ZENITH, then clicks the "&OK" item on each
                             ' ToolStrip inside the form's child controls.
                             picker.cmbClone.Value = "ZENITH"
                             For Each c As Control In picker.Controls
                                 For Each strip As ToolStrip In c.Controls.OfType(Of ToolStrip)()
                                     strip.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "&OK").PerformClick()
                                 Next
                             Next
                         End Sub)
        Assert.Equal("ZENITH", gf_GetClientID())
    End Sub

    <Fact>
    Public Sub SplitTimeEntry_OvertimeAtTheDayStandard()
        Sql("INSERT INTO Employee (EmployeeID, AutoOTCheck, StandardDayHours, StandardHours) VALUES ('ANN', -1, 8, 40)")
        Sql("INSERT INTO Activity (ActivityID, AC_OTBillRate, AC_OTCostRate) VALUES ('DESIGN', 150, 60)")
        ' 6 hours already plus the 4 new make 10, which is 2 over the day standard of 8. The week
        ' total stays under 40.
        AddTime("ANN", "DESIGN", "03/18/2009", 6)
        Dim selfSplit, otDay, otWeek, ct, checkOTCT As Boolean
        Dim split, dayHrs, weekHrs, compHrs As Double
        gp_SplitTE(#3/18/2009#, "ANN", False, 4, selfSplit, split, otDay, otWeek, ct, dayHrs, weekHrs, compHrs)
        Assert.Equal(2.0, split)
        Assert.True(otDay)
        Assert.False(otWeek)

        Dim ds As New DataSet
        Dim cmd = cnGlobal.CreateCommand()
        cmd.CommandText = "SELECT * FROM TimeEntry"
        ' The rows are loaded into a DataSet so that gp_SplitTimeEntry can append the split rows
        ' to that table.
        ds.Tables.Add("TimeEntry").Load(cmd.ExecuteReader())
        Dim entry As DataRow = ds.Tables("TimeEntry").Rows(0)
        ' The new row (index 1) is expected to get the 2 split hours, TEOT -1 and the activity's
        ' overtime rates of 150 and 60.
        gp_SplitTimeEntry(True, False, split, entry, ds, "TimeEntry", checkOTCT)
        Assert.True(checkOTCT)
        Dim ot As DataRow = ds.Tables("TimeEntry").Rows(1)
        Assert.Equal(2.0, CDbl(ot("aHours")))
        Assert.Equal(-1, CInt(ot("TEOT")))
        Assert.Equal(150D, CDec(ot("TEBillRate")))
        Assert.Equal(60D, CDec(ot("TECostRate")))
        ' A comp-time split is expected to keep the entry's regular bill rate of 100.
        gp_SplitTimeEntry(False, True, 1, entry, ds, "TimeEntry", checkOTCT)
        Assert.Equal(-1, CInt(ds.Tables("TimeEntry").Rows(2)("TECompTime")))
        Assert.Equal(100D, CDec(ds.Tables("TimeEntry").Rows(2)("TEBillRate")))
    End Sub

    <Fact>
    Public Sub SplitTimeEntry_OvertimeAtTheWeekStandard()
        ' A day standard of 20 keeps the 4 new hours from making day overtime.
        Sql("INSERT INTO Employee (EmployeeID, AutoOTCheck, StandardDayHours, StandardHours) VALUES ('ANN', -1, 20, 40)")
        AddTime("ANN", "DESIGN", "03/16/2009", 19)
        AddTime("ANN", "DESIGN", "03/17/2009", 19)
        ' 3/23 falls in the next Monday-based week, so it is left out of the week sum.
        AddTime("ANN", "DESIGN", "03/23/2009", 10)
        Dim selfSplit, otDay, otWeek, ct As Boolean
        Dim split, dayHrs, weekHrs, compHrs As Double
        ' The week of 3/16 holds 19 + 19 logged plus the 4 new, which is 42, 2 over 40; weekHrs is
        ' expected to come back at 40.
        gp_SplitTE(#3/18/2009#, "ANN", False, 4, selfSplit, split, otDay, otWeek, ct, dayHrs, weekHrs, compHrs)
        Assert.Equal(2.0, split)
        Assert.True(otWeek)
        Assert.False(otDay)
        Assert.Equal(40.0, weekHrs)
    End Sub

    <Fact>
    Public Sub SplitTimeEntry_LeaveLeftOutWhenIgnoringOTRates()
        Sql("INSERT INTO Employee (EmployeeID, AutoOTCheck, StandardDayHours, StandardHours) VALUES ('ANN', -1, 8, 40)")
        ' With leave counted, 4 + 2 + 4 new = 10, a split of 2 at the day standard of 8.
        AddTime("ANN", gs_DefaultGENVAC, "03/18/2009", 4)
        AddTime("ANN", "DESIGN", "03/18/2009", 2)
        Dim selfSplit, otDay, otWeek, ct As Boolean
        Dim split, dayHrs, weekHrs, compHrs As Double
        gp_SplitTE(#3/18/2009#, "ANN", False, 4, selfSplit, split, otDay, otWeek, ct, dayHrs, weekHrs, compHrs)
        Assert.Equal(2.0, split)
        ' The outputs are ByRef, so they are reset to make the asserts see the second call's
        ' values.
        split = 0
        otDay = False
        ' Here the leave hours are dropped: 2 + 4 = 6, under 8, so there is no split.
        gp_SplitTE(#3/18/2009#, "ANN", True, 4, selfSplit, split, otDay, otWeek, ct, dayHrs, weekHrs, compHrs)
        Assert.Equal(0.0, split)
        Assert.False(otDay)
    End Sub

    <Fact>
    Public Sub SplitTimeEntry_BiweeklyCompTimeWindowOfAnEvenWeek()
        ' Weeks begin on Monday; 3/16/2009 opens week 12, so its window is 3/9-3/22 on every day of it.
        Sql("INSERT INTO Employee (EmployeeID, AutoOTCheck, CompTimeHours, CompTimeFreq) VALUES ('ANN', -1, 10, 2)")
        ' 6 hours on 3/9 fall inside the window; with the 5 new that is 11, 1 over CompTimeHours
        ' of 10.
        AddTime("ANN", "DESIGN", "03/09/2009", 6)
        ' The comp-time split is expected whether AutoOTCheck is set or not.
        For Each auto As Integer In {-1, 0}
            Sql("UPDATE Employee SET AutoOTCheck = " & auto)
            ' The first and last days of the week are expected to give the same window.
            For Each day As Date In {#3/16/2009#, #3/22/2009#}
                Dim selfSplit, otDay, otWeek, ct As Boolean
                Dim split, dayHrs, weekHrs, compHrs As Double
                gp_SplitTE(day, "ANN", False, 5, selfSplit, split, otDay, otWeek, ct, dayHrs, weekHrs, compHrs)
                Assert.Equal(1.0, split)
                Assert.True(ct)
            Next
        Next
    End Sub

End Class
