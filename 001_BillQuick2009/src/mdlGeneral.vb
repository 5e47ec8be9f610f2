' Holds the program's shared global settings and a set of general helpers. These cover keystroke
' and e-mail checks, log-file writing, currency text-box formatting, help lookup, placeholder
' insertion into message templates, hour/decimal conversion, timecard slot values, on-demand
' creation of the GEN:MISC activity and expense, a client picker, and overtime and comp-time
' splitting. gp_ControlHourTextString gets its limits and totals from gp_ControlHoursUnits.
' gp_SplitTE reads the week start from fg_GetDefaultWeekBeginDay and returns split hours and
' flags, which gp_SplitTimeEntry can turn into an extra row. State is shared through public module
' fields such as the cached log path and the default leave activity IDs, and database work goes
' through cnGlobal and the shared query helpers.
Option Strict Off
Option Explicit On
Imports BQGlobal

Module mdlGeneral

    ''' <summary>
    ''' Counts of program users set by gp_GetEmployeeVendorUserCount: gl_EmpUser counts rows with
    ''' IsSub = 0 and gl_VendUser counts rows with IsSub = -1. Both stay 0 until that routine has
    ''' run.
    ''' </summary>
    Public gl_EmpUser As Long
    Public gl_VendUser As Long

    Public gs_EmailAddress As String = ""    'E-mail Address
    ''' <summary>
    ''' Log directory cache used by WriteToEventLogFile. The registry is read only while this value
    ''' is blank, so once a path is found, later writes reuse it without another lookup.
    ''' </summary>
    Public gs_NetLogPath As String = ""
    Public gs_DefaultSelectedReport As String = ""

    Public Enum BillQuickTheme
        LIGHT_BLUE = 0
        GOLDEN = 1
        CUSTOM = 2
    End Enum
    ''' <summary>
    ''' Starts as LIGHT_BLUE; nothing in this module assigns a different theme.
    ''' </summary>
    Public g_CurrentTheme As BillQuickTheme = BillQuickTheme.LIGHT_BLUE
    ''' <summary>
    ''' Activity IDs for vacation, sick, holiday and comp time. When blnIgnoreOTRates is set,
    ''' gp_SplitTE leaves entries with these IDs out of its daily, weekly and comp-time sums, so
    ''' editing these values changes which hours count toward overtime.
    ''' </summary>
    Public gs_DefaultGENVAC As String = "GEN:VAC"
    Public gs_DefaultGENSICK As String = "GEN:SICK"
    Public gs_DefaultGENHOL As String = "GEN:HOL"
    Public gs_DefaultGENCOMP As String = "GEN:COMP"

    ''' <summary>
    ''' Module-level form references; this module neither assigns nor reads them.
    ''' </summary>
    Public fCurMulti As frmCurrencyMultiplier
    Public fLogView As frmLogViewer
    Public fRetBilling As frmRetainerBilling

    ''' <summary>
    ''' Retainer-invoice values held for other code; no routine in this module reads or writes them.
    ''' </summary>
    Public gs_ProjectSelectedForRI As String
    Public gs_RetainerInvoiceDefault As String

    'Enable this to trace the form where by default the help shown
    Public gstrCallerFormName As String

    ''' <summary>
    ''' Checks a single keystroke against a fixed set of punctuation and returns True when the
    ''' character is one of them. Letters, digits, space, '-', '.', '_', '/' and '\' all return
    ''' False, while '@', '#', a single quote or a comma return True.
    ''' </summary>
    Public Function gf_ValidateCharactersEntered(ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean
        'FUNCTION:    gf_ValidateCharactersEntered
        'PURPOSE: Returns True when an illegal character is pressed

        Dim txtTemp As String
        Dim mReg As System.Text.RegularExpressions.Regex
        txtTemp = e.KeyChar.ToString
        ' Inside the character class every listed symbol is literal, including '|', '(', ')' and
        ' '^', because '^' only negates when it comes first.
        mReg = New System.Text.RegularExpressions.Regex("[!@#$%&*()+=|<'>?:,;{~`}^]")
        If mReg.Match(txtTemp).Success Then
            Return True
        ElseIf e.KeyChar = Chr(34) Or e.KeyChar = "[" Or e.KeyChar = "]" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Passes the text to IsValidEmail.emailAddress and returns its verdict. On a False verdict it
    ''' also shows a warning box, so callers get the message for free and only need to act on the
    ''' return value.
    ''' </summary>
    Public Function gf_IsEmailAddressCorrect(ByVal strEmailString As String) As Boolean
        ' FUNCTION       : gf_IsEmailAddressCorrect
        ' PURPOSE        : To Check  E-mail is validated or not   against given Email ID

        Dim objEmail As IsValidEmail
        Dim gb_IsEmailValid As Boolean
        objEmail = New IsValidEmail
        gb_IsEmailValid = False
        ' The earlier False is always replaced here, so the result is exactly what emailAddress
        ' returns.
        gb_IsEmailValid = objEmail.emailAddress(strEmailString)
        If gb_IsEmailValid = True Then
            Return True
        Else
            MessageBox.Show("The E-mail address you entered seems incorrect !", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Fills gl_VendUser and gl_EmpUser with two scalar counts over Employee rows flagged BQUser =
    ''' -1, split on IsSub. Rows whose IsSub is anything other than 0 or -1 are counted in neither
    ''' total.
    ''' </summary>
    Public Sub gp_GetEmployeeVendorUserCount()
        'Subroutine :       gp_GetEmployeeVendorUserCount()
        'Purpose    :       Get the No. of Employee and Vendor Users 
        'Vendor query uses IsSub = -1

        gl_VendUser = MySQLExecuteScalar("SELECT COUNT(EmployeeID) FROM Employee WHERE Employee.BQUser = -1 AND IsSub = -1;")
        gl_EmpUser = MySQLExecuteScalar("SELECT COUNT(EmployeeID) FROM Employee WHERE Employee.BQUser = -1 AND IsSub = 0;")

    End Sub

    ''' <summary>
    ''' Appends one line to a monthly text log when logging is on. The directory comes from the
    ''' cached or registry path, or from gs_directory for JET when no path is set. The file name
    ''' starts with the database file name (JET) or the catalog name (other providers). Every
    ''' failure is absorbed, so a log write never raises to the caller.
    ''' </summary>
    Public Sub WriteToEventLogFile(ByVal OutStream As String)
        'Purpose    :      To create / append log information

        Dim strDirectoryName As String
        Dim strFileName As String
        Dim FileWrite As System.IO.StreamWriter
        Dim strErrMsg As String

        ' gb_LogEvents is the master switch; the missing-directory branch below turns it off, and
        ' after that every call returns here at once.
        If gb_LogEvents = False Then
            Exit Sub
        End If

        If gs_NetLogPath.Trim = "" Then
            ' Appending "" turns a missing setting into an empty string, so the Trim checks never
            ' meet Nothing.
            gs_NetLogPath = CStr(GetRegistrySettings.gf_GetSettings("MISC", "LOGDIR_LOCATION", "String")) & ""

            If gs_NetLogPath <> "" Then
                ' A configured directory that does not exist produces one warning and then
                ' switches logging off for the rest of the session, instead of failing on every
                ' write.
                If Not System.IO.Directory.Exists(gs_NetLogPath) Then
                    strErrMsg = My.Resources.ApplicationName & " is unable to write to the log file because the log file location" & vbNewLine
                    strErrMsg &= "specified in Global settings does not exist. Please correct the log file location" & vbNewLine
                    strErrMsg &= "in the Global settings screen. The current location specified is:" & vbNewLine & vbNewLine
                    strErrMsg &= gs_NetLogPath & vbNewLine
                    MsgBox(strErrMsg, MsgBoxStyle.Information, "Problem with Log File Location")
                    gb_LogEvents = False
                    Exit Sub
                End If
            End If
        End If

        ' With no log path set, JET databases log beside gs_directory; any other provider has no
        ' fallback and nothing is written.
        strDirectoryName = gs_NetLogPath & ""
        If strDirectoryName.Trim = "" Then
            If UCase(gs_DataProvider) = "JET" Then
                strDirectoryName = gs_directory
            Else
                Exit Sub
            End If
        End If

        If UCase(gs_DataProvider) = "JET" Then
            ' Dir returns only the file-name part of gs_DBDir, so the log file is named after the
            ' database file rather than its full path.
            strFileName = Dir(gs_DBDir)
        Else
            strFileName = gs_InitialCatalog
        End If

        ' Month and year are joined without padding, so month 3 gives "3" followed by the
        ' four-digit year. A new file therefore starts each month, one per database or catalog.
        strFileName = strFileName & "_Log_BQ2009_" & CStr(Month(Today)) & CStr(Year(Today)) & ".txt"

        Try
            ' The True argument opens the file for appending and creates it when absent;
            ' Encoding.Default writes in the system's ANSI code page.
            FileWrite = New System.IO.StreamWriter(strDirectoryName & "\" & strFileName, True, System.Text.Encoding.Default)
            ' Each entry is a timestamp and the message, each followed by a "~", Chr(246), "~"
            ' marker, so the message stays separated from the timestamp even when it contains "~".
            FileWrite.WriteLine(DateTime.Now & "~" & Chr(246) & "~" & OutStream & "~" & Chr(246) & "~")
        Catch ex As Exception
        Finally
            ' When the StreamWriter constructor fails, FileWrite is still Nothing; the inner Try
            ' keeps the resulting Close error from escaping the Finally.
            Try
                FileWrite.Close()
            Catch ex As Exception

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Normalises a currency text box. Non-numeric text becomes zero, and values above
    ''' 999,999,999,999.9999 (the largest the MONEY column holds) trigger a warning and also become
    ''' zero. Whatever remains is then reformatted by FormatCurrency with DecimalPlaces digits and
    ''' the regional currency sign. Any conversion error is swallowed and leaves the text as it
    ''' stood at that point.
    ''' </summary>
    Public Sub gp_ValidationOfCurrencyValue(ByRef numValue As System.Windows.Forms.TextBox)
        'Subroutine :       gp_ValidationOfCurrencyValue(ByVal numValue As TextBox)
        'Purpose    :       This sub will check the number is numeric or
        '                   not and restricts its value by the value stored
        '                   in DB datafield(MONEY)

        Try
            If Not IsNumeric(Trim(numValue.Text)) Then
                ' Blank or non-numeric input such as "abc" is replaced by a formatted zero rather
                ' than rejected, so the box never keeps unparseable text.
                numValue.Text = Format(0, "Currency")
            Else
                Dim sValue As String = Format(numValue.Text, "Currency")
                ' The text is formatted as currency first and then parsed back with CDbl, so the
                ' limit check works on the rounded currency value, not on the raw digits typed.
                If CDbl(sValue) > 999999999999.9999 Then   'max value allowed in db Field(MONEY)
                    MessageBox.Show("Value is too large to fit", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    numValue.Text = Format(0, "Currency")
                End If
            End If
            'Currency sign and number of character after decimal change according to regional settings
            numValue.Text = FormatCurrency(numValue.Text, DecimalPlaces, , , vbUseDefault)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help file at gsHelpFilePath, parented to pForm, on the topic whose ID is
    ''' HelpIndex. Any error goes to gp_ErrHandler tagged with this routine's name instead of
    ''' propagating.
    ''' </summary>
    Public Sub gp_ShowHelp(ByVal HelpIndex As Short, ByRef pForm As System.Windows.Forms.Form)
        'Subroutine   :     gp_ShowHelp
        'Purpose      :     to open the chm file by default at proper keyword if its K-Link is given else open at first page i.e on Home

        On Error GoTo gp_ShowHelp_Err

        ' The numeric index is passed as a string because ShowHelp takes the topic parameter as an
        ' object and TopicId expects its text form.
        Help.ShowHelp(pForm, gsHelpFilePath, HelpNavigator.TopicId, CStr(HelpIndex))
        Exit Sub

gp_ShowHelp_Err:
        gp_ErrHandler(Err.Number, ErrorToString(Err.Number), "gp_ShowHelp()", False, True)

    End Sub

    ''' <summary>
    ''' Turns the label picked in the combo box into a template placeholder and splices it into the
    ''' text box at the caret. The labels are built from the customisable client and project
    ''' captions, so the Case values follow whatever names the user configured. Text that matches no
    ''' label leaves the box unchanged.
    ''' </summary>
    Public Sub fp_InsertCode(ByRef pcmbBox As ComboBox, ByRef ptxtBox As TextBox, Optional ByVal FormName As String = "")
        'Purpose        :       To Insert selected dropdown in the Message Format

        Dim iPosition As Short
        Dim strInsertText As String
        Select Case pcmbBox.Text
            ' A non-empty FormName switches the client ID and project code tokens from braces to
            ' square brackets; every other token keeps its own fixed form whatever FormName is.
            Case gs_Client_CusLabels(0) + " ID"
                'If FormName is "Estimate" then we need to use "[]" because this form uses LinkOriginal = (1 - Me.chkUseClient.Value)
                'for entering into the Estimate table
                If FormName <> "" Then
                    strInsertText = "[CLIENTID]"
                Else
                    strInsertText = "{CLIENTID}"
                End If

            Case gs_Client_CusLabels(0) + " Name"
                strInsertText = "{CLIENTNAME}"

            Case gs_Client_CusLabels(0) + " Company"
                strInsertText = "{CLIENTCOMPANY}"

            Case gs_Project_CusLabels(0) + " ID"
                strInsertText = "{PROJECTID}"

            Case gs_Project_CusLabels(0) + " Name"
                strInsertText = "{PROJECTNAME}"

            Case gs_Project_CusLabels(0) + " Manager"
                strInsertText = "{PROJECTMANAGER}"

            ' Project code and phase labels use custom caption entries 14 and 15 after the project
            ' caption, for example "Project Code" when entry 14 is "Code".
            Case gs_Project_CusLabels(0) + " " + gs_Project_CusLabels(14)
                'If FormName is "Estimate" then we need to use "[]" because this form uses LinkOriginal = (1 - Me.chkUseClient.Value)
                'for entering into the Estimate table
                If FormName <> "" Then
                    strInsertText = "[PROJECTCODE]"
                Else
                    strInsertText = "{PROJECTCODE}"
                End If

            Case gs_Project_CusLabels(0) + " " + gs_Project_CusLabels(15)
                ' The phase token always uses square brackets, whatever FormName is.
                strInsertText = "[PROJECTPHASE]"
            Case Else
                ' Leaving here means strInsertText is never used unset in the insertion below.
                Exit Sub
        End Select

        Try
            ' Empty or whitespace-only text is replaced outright. Otherwise the token goes in at
            ' the caret, or in front when the caret is at 0. For "Dear ," with the caret at 5,
            ' choosing the client name gives "Dear {CLIENTNAME},".
            If ptxtBox.Text.Trim <> "" Then
                If ptxtBox.SelectionStart > 0 Then
                    iPosition = ptxtBox.SelectionStart
                    ptxtBox.Text = ptxtBox.Text.Substring(0, iPosition) & strInsertText & ptxtBox.Text.Substring(iPosition)
                Else
                    ptxtBox.Text = strInsertText & ptxtBox.Text
                End If
            Else
                ptxtBox.Text = strInsertText
            End If

        Catch ex As Exception
            ' If the splice fails, for example when the caret position overflows the Short
            ' iPosition, the token is appended to the end instead so the choice is not lost.
            ptxtBox.Text += strInsertText
        End Try

        ' Assigning Text moves the caret, so it is set again just past the token. In the example
        ' above that is 5 + 12 = 17; after a prepend iPosition is still 0, so the caret lands at
        ' the token length.
        ptxtBox.SelectionStart = iPosition + strInsertText.Length
        ptxtBox.Focus()

    End Sub

    ''' <summary>
    ''' Returns True, after showing a message, when an Employee row already uses the given ID.
    ''' Employees and vendors share that table, so one check covers both kinds of ID. Single quotes
    ''' are doubled so an ID such as O'Neil stays inside the SQL literal.
    ''' </summary>
    Public Function lp_ValidateEmployeeVendorDuplicates(ByVal strFindString As String) As Boolean
        'Subroutine :       lp_ValidateEmployeeVendorDuplicates(ByVal strFindString As String) As Boolean
        'Purpose    :       This sub will check the passed ID is already exists Employee\Vendor Table
        Dim strQuery As String
        Dim strReturnValue As String

        strQuery = "SELECT EmployeeID FROM Employee WHERE EmployeeID = '" & Replace(strFindString, "'", "''") & "';"
        strReturnValue = gf_ExecuteQueryScalar(strQuery, Nothing)

        ' In Visual Basic a Nothing string compares equal to "", so both an empty result and no
        ' result count as "not found".
        If Not strReturnValue = "" Then
            MsgBox("The ID you assigned already exists.", MsgBoxStyle.Information, My.Resources.ApplicationName)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Converts "H:MM" text to decimal hours with pDecimalPlaces fractional digits, taking only the
    ''' first two characters after the colon as minutes. Text without a colon returns 0: empty text
    ''' skips the whole block, and other text makes a Substring call fail into the Catch.
    ''' </summary>
    Public Function gf_ConvertTimeInToDecimal(ByVal strHours As String, Optional ByVal pDecimalPlaces As Short = 2) As Decimal
        'Subroutine :           gf_ConvertTimeInToDecimal(ByVal strHours As String) As Decimal
        'Purpose    :           This sub will convert time to decimal value
        Dim pDecHours As Long
        If strHours.Contains(":") Then
            ' Appending "00" guarantees two characters after the colon, so "8:" reads as 8:00 and
            ' "8:3" reads its minutes as "30".
            strHours = strHours & "00"  'adding extra ZERO is needed for the time calculation
        End If
        Try
            ' The test passes whenever at least one character follows the colon, which the padding
            ' above ensures for any text containing one.
            If strHours.Length - strHours.IndexOf(":") > 1 Then
                ' Minutes are scaled to a fraction and then to an integer of pDecimalPlaces
                ' digits. "7:45" gives 45 / 60 × 100 = 75, and with three places "7:05" gives
                ' 83.33, truncated by CLng to 83.
                pDecHours = CLng((CDbl(strHours.Substring(strHours.IndexOf(":") + 1, 2)) / 60 * 10 ^ pDecimalPlaces))
                Dim sTempDecHours As String = pDecHours
                ' Left padding keeps leading zeros in the fraction: for "7:05" at two places the
                ' value 8 becomes "08", giving 7.08 instead of 7.8.
                If sTempDecHours.Trim.Length < pDecimalPlaces Then
                    sTempDecHours = sTempDecHours.PadLeft(pDecimalPlaces, "0")
                End If

                ' A value wider than pDecimalPlaces digits means the minutes reached a full hour.
                ' Its leading digit is carried into the whole hours by numeric addition, so "7:60"
                ' becomes "7.00" + 1 = 8.
                If CDbl(sTempDecHours) > 10 ^ pDecimalPlaces - 1 Then
                    Dim sLeadHRs As String = sTempDecHours.Substring(0, 1)
                    sTempDecHours = sTempDecHours.Substring(1)
                    sTempDecHours = strHours.Substring(0, strHours.IndexOf(":")) & DecimalSeperator & sTempDecHours
                    sTempDecHours += Int(sLeadHRs)
                Else
                    sTempDecHours = strHours.Substring(0, strHours.IndexOf(":")) & DecimalSeperator & sTempDecHours
                End If
                If sTempDecHours.Contains(":") Then
                    sTempDecHours = sTempDecHours.Substring(0, sTempDecHours.IndexOf(":"))
                End If
                ' CDec parses with the current culture, which is why DecimalSeperator, not a fixed
                ' ".", is placed between hours and fraction.
                Return CDec(sTempDecHours)
            End If
        Catch ex As Exception
            Return 0
        Finally
        End Try

    End Function

    ''' <summary>
    ''' The reverse of gf_ConvertTimeInToDecimal: it reads the first two digits after the decimal
    ''' separator as hundredths of an hour and returns "H:MM". Input without a separator, and any
    ''' conversion failure, returns Nothing.
    ''' </summary>
    Public Function gf_ConvertDecimalInToTime(ByVal strDecimal As String) As String
        'Subroutine :           gf_ConvertDecimalInToTime(ByVal strDecimal As String) As String
        'Purpose    :           This sub will convert decimal to time value
        Dim pDecHours As Double

        If strDecimal.Contains(DecimalSeperator) Then
            ' The padding makes one-digit fractions read as tenths: "7.5" becomes "7.500", whose
            ' first two digits "50" give 30 minutes.
            strDecimal &= "00"   'adding extra ZERO is needed for the time calculation
        End If
        Try
            If strDecimal.Length - strDecimal.IndexOf(DecimalSeperator) > 1 Then
                ' Hundredths become minutes: "7.75" gives 75 / 100 × 60 = 45, and "7.05" gives 3.
                ' Digits past the second are ignored, so "7.999" is read as 7.99.
                pDecHours = (CDbl(strDecimal.Substring(strDecimal.IndexOf(DecimalSeperator) + 1, 2)) / 100 * 60)
                Dim sTempDecHours As String = pDecHours
                ' A one-digit result such as 3 is zero-padded to "03", so "7.05" becomes "7:03".
                If sTempDecHours.Trim.Length = 1 Then
                    sTempDecHours = "0" & sTempDecHours
                End If

                If CDbl(sTempDecHours) > 99 Then
                    Dim sLeadHRs As String = sTempDecHours.Substring(0, 1)
                    sTempDecHours = sTempDecHours.Substring(1)
                    sTempDecHours = Math.Round(CDbl(sTempDecHours), 0).ToString
                    If sTempDecHours.Length <= 1 Then
                        sTempDecHours = "0" & sTempDecHours
                    End If
                    sTempDecHours = strDecimal.Substring(0, strDecimal.IndexOf(DecimalSeperator)) & ":" & sTempDecHours
                    sTempDecHours += Int(sLeadHRs)
                Else
                    ' Rounding to whole minutes happens here; the largest reachable value is 99
                    ' hundredths, which is 59.4 and rounds to 59, so "7.99" gives "7:59".
                    sTempDecHours = Math.Round(CDbl(sTempDecHours), 0).ToString
                    If sTempDecHours.Length <= 1 Then
                        sTempDecHours = "0" & sTempDecHours
                    End If
                    sTempDecHours = strDecimal.Substring(0, strDecimal.IndexOf(DecimalSeperator)) & ":" & sTempDecHours
                End If
                If sTempDecHours.Contains(DecimalSeperator) Then
                    sTempDecHours = sTempDecHours.Substring(0, sTempDecHours.IndexOf(DecimalSeperator))
                End If
                Return sTempDecHours
            End If
        Catch ex As Exception
            ' Callers must expect Nothing, not an empty string, when the input cannot be
            ' converted.
            Return Nothing
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Maps the WEEK/WEEKBEGINDAY registry setting to a weekday number in Sunday-first order ("1"
    ''' for Sunday through "7" for Saturday). gp_SplitTE compares it with Weekday results and casts
    ''' it to FirstDayOfWeek. Only exact upper-case day names match; anything else returns Nothing.
    ''' </summary>
    Public Function fg_GetDefaultWeekBeginDay() As String
        'functionName  :    fg_GetDefaultWeekBeginDay()
        'Purpose       :    to sets the value of DtFrom depending on Timecard -> General -> Display Time by setting

        Dim strDefaultWeekBeginDay As String
        strDefaultWeekBeginDay = CStr(GetRegistrySettings.gf_GetSettings("WEEK", "WEEKBEGINDAY", "String")) & ""
        ' A missing or blank setting falls back to MONDAY, which maps to "2".
        If strDefaultWeekBeginDay.Trim.Length = 0 Then
            strDefaultWeekBeginDay = "MONDAY"
        End If

        Select Case strDefaultWeekBeginDay.Trim
            Case "SUNDAY"
                fg_GetDefaultWeekBeginDay = "1"
            Case "MONDAY"
                fg_GetDefaultWeekBeginDay = "2"
            Case "TUESDAY"
                fg_GetDefaultWeekBeginDay = "3"
            Case "WEDNESDAY"
                fg_GetDefaultWeekBeginDay = "4"
            Case "THURSDAY"
                fg_GetDefaultWeekBeginDay = "5"
            Case "FRIDAY"
                fg_GetDefaultWeekBeginDay = "6"
            Case "SATURDAY"
                fg_GetDefaultWeekBeginDay = "7"
        End Select
    End Function

    ''' <summary>
    ''' Returns True when the project's NoTax value is non-zero. Any error, including a lookup
    ''' result that cannot be compared with 0, ends in the empty Catch, and the function then
    ''' returns its default of False.
    ''' </summary>
    Public Function gf_IsProjectTaxExempted(ByVal strProjectID As String) As Boolean
        ' Function     :        gf_IsProjectTaxExempted (ByVal strProjectID as String) as Boolean
        ' Purpose      :        Checks whether project is tax exempted or not 
        Dim strQuery As String
        Try
            strQuery = "SELECT NoTax FROM Project WHERE ProjectID='" & strProjectID.Trim.Replace("'", "''") & "';"
            ' With Option Strict Off the scalar is compared numerically, so -1 or any other
            ' non-zero flag counts as exempt.
            If gf_ExecuteQueryScalar(strQuery, Nothing) = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Looks up the hour or unit limit assigned to an employee on a project for one activity
    ''' (IsActivity = 0) or expense (IsActivity = -1), and the total already logged against it. A
    ''' limit set directly for that ID is tried first. Failing that, a limit set on a group
    ''' containing the ID is used. The results come back through the three ByRef outputs.
    ''' </summary>
    Public Sub gp_ControlHoursUnits(ByVal strProjectID As String, ByVal strEmpVendID As String, ByVal strID As String, ByVal IsActivity As Integer, ByRef HoursUnitsAlreadyLogged As Double, ByRef ControlHoursUnits As Double, ByRef ControlHoursUnitsPresent As Boolean, ByVal strTEELID As String)
        'SUBROUTINE       :     gp_ControlHoursUnits
        'PURPOSE          :     This method checks the total Hour/Unit Present in database
        ' INPUT Parameter : strProjectID: ProjectID;
        '                   strEmpVendID: EmpVendID
        '                   strID: ActivityID or ExpID
        '                   IsActivity: IsActivity = (Activity=0, IsExpense=-1)
        'NARRATIONS:      iT RETRIEVES THE HOURS/UNITS FROM THE DATABASE FOR THE PAST USERS/PROJECTS , IF IT IS PRESENT IN THE DATABASE SIGNIFIES ITS AN OLD USER PAST PROJECT
        '                     IF NULL,CHECK IF IT IS A NEW USER/PROJECT COMBINATION
        '                     IF NEW USER PAST PROJECT RETRIEVE DATA FROM EmployeeProjectData
        '                     IF OLD USER NEW PROJECT RETRIEVE DATA FROM ActivityGroup/ExpenseGroup

        Dim strSQL As String
        Dim Results As String
        Dim AutoFillHoursResults As String
        Dim AutoFillUnitsResults As String
        Dim ActivityGroupID As String
        Dim ExpGroupID As String

        Try
            ' Quotes are doubled once, at entry, so every query below can concatenate these values
            ' directly; strTEELID is also escaped even though it is only used inside braces.
            If strProjectID IsNot Nothing Then strProjectID = strProjectID.Replace("'", "''")
            If strEmpVendID IsNot Nothing Then strEmpVendID = strEmpVendID.Replace("'", "''")
            If strID IsNot Nothing Then strID = strID.Replace("'", "''")
            If strTEELID IsNot Nothing Then strTEELID = strTEELID.Replace("'", "''")

            ' IsActivity doubles as the IsExpense column value, so 0 selects activity rows and -1
            ' selects expense rows.
            strSQL = "SELECT Units FROM EmployeeProjectData "
            strSQL &= "WHERE ((IsExpense=" & IsActivity & ") AND (ProjectID='" & strProjectID.Trim & "') "
            strSQL &= "AND (EmployeeID='" & strEmpVendID.Trim & "') AND (ID='" & strID.Trim & "'));"

            Results = gf_ExecuteQueryScalar(strSQL, cnGlobal)
            ' Only a positive limit counts as assigned; zero or an empty result falls through to
            ' the group lookup.
            If Results <> "" AndAlso CDbl(Results) > 0 Then
                ControlHoursUnitsPresent = True
                ControlHoursUnits = CDbl(Results)
                If IsActivity = 0 Then
                    strSQL = "SELECT SUM(TimeEntry.aHours) FROM TimeEntry "
                    strSQL &= "WHERE (ProjectID='" & strProjectID.Trim & "' AND EmployeeID='" & strEmpVendID.Trim & "' "
                    ' The entry being edited is excluded by its GUID, wrapped in braces as stored,
                    ' so re-saving an entry does not count its own hours twice.
                    strSQL &= "AND ActivityID='" & strID.Trim & "' AND TEID <> '{" & strTEELID.Trim & "}');"
                ElseIf IsActivity = -1 Then
                    strSQL = "SELECT SUM(ExpenseLog.ELUnits) FROM ExpenseLog "
                    strSQL &= "WHERE (ProjectID='" & strProjectID.Trim & "' "
                    strSQL &= "AND EmployeeID='" & strEmpVendID.Trim & "' AND ExpID='" & strID.Trim & "' AND ELID <> '{" & strTEELID.Trim & "}');"
                End If

                AutoFillHoursResults = gf_ExecuteQueryScalar(strSQL, cnGlobal)
                ' SUM over no rows yields an empty result, which is treated as nothing logged yet.
                If AutoFillHoursResults <> "" Then
                    HoursUnitsAlreadyLogged = CDbl(AutoFillHoursResults)
                Else
                    HoursUnitsAlreadyLogged = 0
                End If
            Else


                ' Second attempt: a limit stored under a group ID (AGID or XGID) whose detail
                ' table lists this activity or expense.
                If IsActivity = 0 Then
                    strSQL = "SELECT Units FROM EmployeeProjectData "
                    strSQL &= "WHERE (IsExpense=" & IsActivity & " AND ProjectID='" & strProjectID.Trim & "' "
                    strSQL &= "AND EmployeeID='" & strEmpVendID.Trim & "' "
                    strSQL &= "AND ID IN( SELECT AGID FROM ActivityGroupDetail WHERE ActivityID='" & strID.Trim & "'));"
                Else
                    strSQL = "SELECT Units FROM EmployeeProjectData "
                    strSQL &= "WHERE (IsExpense=" & IsActivity & " AND ProjectID='" & strProjectID.Trim & "' "
                    strSQL &= "AND EmployeeID='" & strEmpVendID.Trim & "' "
                    strSQL &= "AND ID IN( SELECT XGID FROM ExpenseGroupDetail WHERE ExpID='" & strID.Trim & "'));"
                End If

                Dim strResult As String = ""
                strResult = gf_ExecuteQueryScalar(strSQL, cnGlobal)
                If strResult <> "" AndAlso CDbl(strResult) > 0 Then
                    ControlHoursUnitsPresent = True
                    ControlHoursUnits = CDbl(strResult)
                    If IsActivity = 0 Then
                        ActivityGroupID = ""
                        ' The group's ID is fetched with the same filter so the sum below can
                        ' cover every member of the group.
                        strSQL = "SELECT ID FROM EmployeeProjectData "
                        strSQL &= "WHERE (IsExpense=" & IsActivity & " AND ProjectID='" & strProjectID.Trim & "' "
                        strSQL &= "AND EmployeeID='" & strEmpVendID.Trim & "' "
                        strSQL &= "AND ID IN( SELECT AGID FROM ActivityGroupDetail WHERE ActivityID='" & strID.Trim & "'));"
                        ActivityGroupID = gf_ExecuteQueryScalar(strSQL, Nothing)

                        ' This total joins through the group detail table, so it adds hours from
                        ' all of the group's activities for this project and employee, and it is
                        ' not filtered by strTEELID.
                        strSQL = "SELECT Sum(TimeEntry.aHours) AS SumHours "
                        strSQL &= "FROM TimeEntry INNER JOIN ActivityGroupDetail ON TimeEntry.ActivityID = ActivityGroupDetail.ActivityID "
                        strSQL &= "WHERE (((ActivityGroupDetail.AGID)='" & Replace(ActivityGroupID, "'", "''") & "') "
                        strSQL &= "AND ((TimeEntry.ProjectID)='" & strProjectID.Trim & "') AND ((TimeEntry.EmployeeID)='" & strEmpVendID.Trim & "'));"
                    ElseIf IsActivity = -1 Then
                        ExpGroupID = ""
                        strSQL = "SELECT ID FROM EmployeeProjectData "
                        strSQL &= "WHERE (IsExpense=" & IsActivity & " AND ProjectID='" & strProjectID.Trim & "' "
                        strSQL &= "AND EmployeeID='" & strEmpVendID.Trim & "' "
                        strSQL &= "AND ID IN( SELECT XGID FROM ExpenseGroupDetail WHERE ExpID='" & strID.Trim & "'));"
                        ExpGroupID = gf_ExecuteQueryScalar(strSQL, Nothing)

                        strSQL = "SELECT Sum(ExpenseLog.ELUnits) AS SumUnits "
                        strSQL &= "FROM ExpenseLog INNER JOIN ExpenseGroupDetail ON ExpenseLog.ExpID = ExpenseGroupDetail.ExpID "
                        strSQL &= "WHERE (((ExpenseGroupDetail.XGID)='" & Replace(ExpGroupID, "'", "''") & "') "
                        strSQL &= "AND ((ExpenseLog.ProjectID)='" & strProjectID.Trim & "') AND ((ExpenseLog.EmployeeID)='" & strEmpVendID.Trim & "'));"
                    End If
                    AutoFillUnitsResults = gf_ExecuteQueryScalar(strSQL, cnGlobal)

                    If AutoFillUnitsResults <> "" Then
                        HoursUnitsAlreadyLogged = CDbl(AutoFillUnitsResults)
                    Else
                        HoursUnitsAlreadyLogged = 0
                    End If
                Else
                    ' With no direct or group limit, only the flag is cleared;
                    ' HoursUnitsAlreadyLogged and ControlHoursUnits keep whatever the caller
                    ' passed in.
                    ControlHoursUnitsPresent = False
                End If
            End If
        Catch ex As Exception
            ' Errors, including a Trim on a Nothing ID, are reported in a message box and the
            ' outputs are left partly set.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Converts a "h:mm:ss AM/PM" string into minutes since midnight, rounded to the nearest
    ''' timecard slot. The slot width comes from FRMTIMECARD/SSTIMEINCR, with 15 as the default. For
    ''' 15-minute slots, "1:20:00 PM" gives 795 (13:15) and "1:25:00 PM" gives 810 (13:30). An hour
    ''' that matches no slot, such as 0, returns 0.
    ''' </summary>
    Public Function gf_TimeSlotValue(ByVal TTime As String) As Integer
        'SUBROUTINE     :    gf_TimeSlotValue(ByVal TTime As String) As Integer
        'PURPOSE       :    For Assigning Fixed Values of 0,15,30,.... to Time Slots in the shortcut grid on Timecard

        On Error Resume Next
        Dim arr As System.Array
        Dim strTimeIncrement As String
        Dim retValue As Integer
        Dim TValue As Integer
        Dim TempTTime As Integer = 1
        Dim Hour, Min, MinArr As Integer
        Dim HourSlot As Integer
        Dim Incr As Integer
        Dim Incr1 As Integer

        ' The third part holds the seconds and the AM/PM marker. TempTTime becomes 0 for AM and
        ' stays 1 otherwise, matching the outer loop's Incr pass.
        arr = TTime.Split(":")
        If arr(2).ToString.Contains("AM") Then
            TempTTime = 0
        End If
        Hour = arr(0)
        Min = arr(1)
        retValue = 0
        Incr1 = 25
        strTimeIncrement = "15"
        ' The registry value replaces the "15" assigned just before; a setting of "0" or blank is
        ' turned back into 15 below.
        strTimeIncrement = CStr(GetRegistrySettings.gf_GetSettings("FRMTIMECARD", "SSTIMEINCR", "String"))

        If strTimeIncrement <> "0" And strTimeIncrement.Trim <> "" Then
            strTimeIncrement = strTimeIncrement
        Else
            strTimeIncrement = "15"
        End If

        ' Widths below 1 would make the Step loops invalid, so they are forced to 15.
        Incr1 = CInt(strTimeIncrement)
        If Incr1 < 1 Then
            Incr1 = 15
        End If

        ' Pass 0 walks the AM hours and pass 1 the PM hours. Each pass goes through 12 first and
        ' then 1 to 11, which is clock order from midnight, so retValue grows by one slot width
        ' per slot and ends the AM pass at 720 for 15-minute slots.
        For Incr = 0 To 1
            For HourSlot = 12 To 12
                For MinArr = 0 To 59 Step Incr1

                    If Incr = 0 Then
                        If Hour = HourSlot And TempTTime = Incr Then
                            ' A minute inside a slot rounds to the slot's end at or after its
                            ' midpoint: for slot 15–30 the midpoint is 22.5, so 20 stays at the
                            ' slot start and 25 moves up by one width. A boundary minute such as
                            ' 15 matches the earlier slot first and rounds up to the same value.
                            If (Min >= MinArr) And (Min <= (MinArr + Incr1)) Then
                                If Min >= (MinArr + (MinArr + Incr1)) / 2 Then
                                    gf_TimeSlotValue = retValue + Incr1
                                Else
                                    gf_TimeSlotValue = retValue
                                End If
                                Exit Function
                            End If
                        End If
                        ' retValue is advanced for every slot walked, matched hour or not, so on a
                        ' match it holds the minutes from midnight to that slot's start.
                        retValue = retValue + Incr1
                    ElseIf Incr = 1 Then
                        If Hour = HourSlot And TempTTime = Incr Then
                            If (Min >= MinArr) And (Min <= (MinArr + Incr1)) Then
                                If Min >= (MinArr + (MinArr + Incr1)) / 2 Then
                                    gf_TimeSlotValue = retValue + Incr1
                                Else
                                    gf_TimeSlotValue = retValue
                                End If
                                Exit Function
                            End If
                        End If
                        retValue = retValue + Incr1

                    End If

                Next
            Next


            ' Hours 1 to 11 follow the 12 o'clock slots in each pass, continuing the same running
            ' total.
            For TValue = 1 To 11
                For MinArr = 0 To 59 Step Incr1
                    If Incr = 0 Then
                        If Hour = TValue And TempTTime = Incr Then
                            If (Min >= MinArr) And (Min <= (MinArr + Incr1)) Then
                                If Min >= (MinArr + (MinArr + Incr1)) / 2 Then
                                    gf_TimeSlotValue = retValue + Incr1
                                Else
                                    gf_TimeSlotValue = retValue
                                End If
                                Exit Function
                            End If
                        End If
                        retValue = retValue + Incr1
                    ElseIf Incr = 1 Then
                        If Hour = TValue And TempTTime = Incr Then
                            If (Min >= MinArr) And (Min <= (MinArr + Incr1)) Then
                                If Min >= (MinArr + (MinArr + Incr1)) / 2 Then
                                    gf_TimeSlotValue = retValue + Incr1
                                Else
                                    gf_TimeSlotValue = retValue
                                End If
                                Exit Function
                            End If
                        End If
                        retValue = retValue + Incr1

                    End If

                Next
            Next

        Next
    End Function

    ''' <summary>
    ''' Returns the ID of the GEN:MISC activity, inserting it first when it does not exist. The new
    ''' activity is billable (-1), active (IsInActive 0) and described as "General". Errors are
    ''' swallowed, and the function then returns Nothing.
    ''' </summary>
    Public Function gf_CreateActivityOnFly() As String
        'FUNCTIONNAME     : gf_CreateActivityOnFly()
        'PURPOSE          : this function create activity GEN:MISC on fly

        Dim lstrSql As String
        Dim tcmd As OleDb.OleDbCommand
        Dim tempActvityId As String

        Try
            lstrSql = "SELECT ActivityID FROM Activity WHERE ActivityID = 'GEN:MISC';"
            tempActvityId = gf_ExecuteQueryScalar(lstrSql, Nothing) & ""

            If tempActvityId.Trim.Length = 0 Then
                ' SQL providers receive LastUpdated as a quoted ISO date string; other providers
                ' receive the numeric value from gf_GetDecimalDate without quotes.
                If UCase(gs_DataProvider) = "SQL" Then
                    lstrSql = "INSERT INTO Activity(ActivityID,ActivityCode,ActivitySub,ActivityBillable,IsInActive,ActivityDescription,LastUpdated) VALUES('GEN:MISC','GEN','MISC',-1,0,'General','" & gf_ConvertDateToISOFormat(Now) & "');"
                Else
                    lstrSql = "INSERT INTO Activity(ActivityID,ActivityCode,ActivitySub,ActivityBillable,IsInActive,ActivityDescription,LastUpdated) VALUES('GEN:MISC','GEN','MISC',-1,0,'General'," & gf_GetDecimalDate(Now) & ");"
                End If
                tcmd = New OleDb.OleDbCommand(lstrSql, cnGlobal)
                tcmd.ExecuteNonQuery()

                ' After the insert the fixed ID is returned directly rather than read back.
                gf_CreateActivityOnFly = "GEN:MISC"
            Else
                gf_CreateActivityOnFly = tempActvityId
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same pattern as gf_CreateActivityOnFly, applied to the Expense table: it returns GEN:MISC
    ''' and creates it when missing, with the same billable, active and "General" values.
    ''' </summary>
    Public Function gf_CreateExpenseOnFly() As String
        'FUNCTIONNAME     : gf_CreateExpenseOnFly()
        'PURPOSE          : this function create expense GEN:MISC on fly

        Dim lstrSql As String
        Dim tcmd As OleDb.OleDbCommand
        Dim tempExpId As String


        Try
            lstrSql = "SELECT ExpID FROM Expense WHERE ExpID = 'GEN:MISC';"
            tempExpId = gf_ExecuteQueryScalar(lstrSql, Nothing) & ""
            If tempExpId.Trim.Length = 0 Then
                If UCase(gs_DataProvider) = "SQL" Then
                    lstrSql = "INSERT INTO Expense(ExpID,ExpCode,ExpSub,ExpBillable,IsInActive,ExpDescription,LastUpdated) VALUES('GEN:MISC','GEN','MISC',-1,0,'General','" & gf_ConvertDateToISOFormat(Now) & "');"
                Else
                    lstrSql = "INSERT INTO Expense(ExpID,ExpCode,ExpSub,ExpBillable,IsInActive,ExpDescription,LastUpdated) VALUES('GEN:MISC','GEN','MISC',-1,0,'General'," & gf_GetDecimalDate(Now) & ");"
                End If
                tcmd = New OleDb.OleDbCommand(lstrSql, cnGlobal)
                tcmd.ExecuteNonQuery()
                gf_CreateExpenseOnFly = "GEN:MISC"
            Else
                gf_CreateExpenseOnFly = tempExpId
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Loads every client into a DataSet and shows frmClone as a single-choice picker. It returns
    ''' the chosen client ID, or "" when the user cancels or picks nothing. With no clients it shows
    ''' a message and returns Nothing. Errors go to gp_ErrHandler and also return Nothing, and the
    ''' cursor is always reset.
    ''' </summary>
    Public Function gf_GetClientID() As String
        'NAME           :       gf_GetClientID() 
        'PURPOSE        :       shows the select client form (like clone form) and returns the client id 

        Dim clientId As String
        Dim cloneForm As frmClone
        Dim DataAdapter As OleDb.OleDbDataAdapter
        Dim dataSet As DataSet
        Dim DataCommand As OleDb.OleDbCommand

        Try
            dataSet = New DataSet
            DataCommand = New OleDb.OleDbCommand
            DataAdapter = New OleDb.OleDbDataAdapter

            gp_cnGlobal(True)

            With DataCommand
                .Connection = cnGlobal
                .CommandType = CommandType.Text
                ' The command timeout comes from the GENERAL/CommandTimeOut registry setting and
                ' defaults to 90 seconds.
                .CommandTimeout = GetRegistrySettings.gf_GetRegSetting("BQ100", "GENERAL", "CommandTimeOut", "90")
            End With

            DataCommand.CommandText = "SELECT ClientID,ClientLName,ClientFName, ClientCompany FROM Client ORDER BY ClientID;"
            DataAdapter.SelectCommand = DataCommand
            'fill dataset with Clients table
            DataAdapter.Fill(dataSet, "Clients")
            DataAdapter.Dispose()
            DataAdapter = Nothing
            DataCommand.Dispose()
            DataCommand = Nothing

            'if there are no clients then exit
            If (dataSet.Tables("Clients").Rows.Count = 0) Then
                ' Exit Function here returns Nothing, not "", so callers must treat both as "no
                ' client".
                MessageBox.Show("There are no " + gs_Client_CusLabels(0) + "s in the file", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            'populate the frmClone form with client source table
            cloneForm = New frmClone

            ' The clone dialog is reused as a picker. Its data comes from the "Clients" table just
            ' filled, and the ID-entry controls for a new record are hidden below.
            With cloneForm
                .dataSource = dataSet
                .tableSource = "Clients"
                .callingForm = "Estimate"
                .selectedID = ""
                .errMessage = "Select " + gs_Client_CusLabels(0) + " ID from " + gs_Client_CusLabels(0) + " list"

                ' The dialog is placed from frmEstimate's position and size, half-way down the
                ' form and centred horizontally on it.
                .dialogTop = frmEstimate.Top + (frmEstimate.Height / 2)
                .dialogLeft = frmEstimate.Left + (frmEstimate.Width / 2) - (cloneForm.Width / 2)
                .Height = 210

                .lblClone.Text = gs_Client_CusLabels(0) + " :"
                .Text = "Select " + gs_Client_CusLabels(0)

                .TB.Tools("kOK").SharedProps.Caption = "&OK"
                .lblNew.Visible = False
                .txtCloneID.Visible = False
            End With
            cloneForm.ShowDialog()

            clientId = ""
            'if client is selected
            If (cloneForm.OKSelected = True) Then
                ' An ID is returned only when OK was pressed and selectedID is non-empty; any
                ' other outcome leaves clientId as "".
                If (Not cloneForm.selectedID Is Nothing And cloneForm.selectedID <> "") Then
                    clientId = cloneForm.selectedID
                End If
            End If

            cloneForm.Dispose()
            cloneForm = Nothing
            Application.DoEvents()
            Return (clientId)

        Catch ex As Exception
            ' On failure the error is reported under the frmEstimate_SelectClient name, and the
            ' function falls through to return Nothing.
            gp_ErrHandler(Err.Number, ex.Message, "frmEstimate_SelectClient", False, True)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Adds a copy of dRowTE to the named table with its hours replaced by dblSplitedHours, a fresh
    ''' TEID, and UTC timestamps. It marks the copy as comp time when blnIsCT is set. When blnIsOT
    ''' is set it also marks the copy as overtime and fills in overtime bill and cost rates.
    ''' checkOTCT reports whether a row was added; dRowTE itself is only read.
    ''' </summary>
    Public Sub gp_SplitTimeEntry(ByVal blnIsOT As Boolean, ByVal blnIsCT As Boolean, ByVal dblSplitedHours As Double, ByVal dRowTE As DataRow, ByRef dsTC As DataSet, ByVal strDataSet As String, ByRef checkOTCT As Boolean)
        'Procedure        : gp_SplitTimeEntry  
        'Purpose          : Split time entry when there is difference between actual hours and max allowed hours Weekly or Daily

        Dim i As Short
        Dim bRetBillRate As Decimal
        Dim bRetCostRate As Decimal
        Dim strRetRateSource As String
        Dim dRowNew As DataRow

        checkOTCT = False
        ' Zero or negative split hours add nothing and leave checkOTCT False.
        If dblSplitedHours <= 0 Then Exit Sub

        dRowNew = dsTC.Tables(strDataSet).NewRow

        dRowNew.BeginEdit()
        ' Values are copied by column position, so the target table must have at least as many
        ' columns as dRowTE, in the same order.
        For i = 0 To dRowTE.ItemArray.GetLength(0) - 1
            dRowNew(i) = dRowTE(i)
        Next
        ' A new GUID keeps the split row distinct from the entry it was copied from.
        dRowNew("TEID") = System.Guid.NewGuid
        dRowNew("aHours") = dblSplitedHours
        dRowNew("TEHours") = dblSplitedHours
        ' Both timestamps are stored in UTC, converted from local time through the current time
        ' zone.
        dRowNew("LastUpdated") = System.TimeZone.CurrentTimeZone.ToUniversalTime(Now)
        dRowNew("CreatedOn") = System.TimeZone.CurrentTimeZone.ToUniversalTime(Now)
        If blnIsCT Then dRowNew("TECompTime") = -1

        'Check whether split entry is Overtime
        If blnIsOT Then

            ' The True argument asks gp_GetCorrectRates for overtime rates, which replace the
            ' copied regular bill and cost rates.
            dRowNew("TEOT") = -1
            gp_GetCorrectRates(CStr(dRowNew("EmployeeID")), CStr(dRowNew("ActivityID")), CStr(dRowNew("ProjectID")), True, bRetBillRate, bRetCostRate, strRetRateSource)
            dRowNew("TEBillRate") = bRetBillRate
            dRowNew("TECostRate") = bRetCostRate
        End If
        dRowNew.EndEdit()
        dsTC.Tables(strDataSet).Rows.Add(dRowNew)
        checkOTCT = True
    End Sub

    ''' <summary>
    ''' Works out whether a new entry of CurrentHours pushes the employee past the standard daily,
    ''' weekly or comp-time hours, and by how much. It returns the excess in dblSplitHours and the
    ''' matching OTD, OTW and CT flags. Daily and weekly overtime are only checked for employees
    ''' with AutoOTCheck set; comp time is checked for everyone with CompTimeHours. The flags are
    ''' only ever set to True here, so callers must pass them in cleared.
    ''' </summary>
    Public Sub gp_SplitTE(ByVal dtFromDateEntry As DateTime, ByVal strEmpID As String, ByVal blnIgnoreOTRates As Boolean, ByVal CurrentHours As Double, _
                          ByRef blnSelfSplitTE As Boolean, ByRef dblSplitHours As Double, ByRef blnOTDAlso As Boolean, ByRef blnOTWAlso As Boolean, ByRef blnCTAlso As Boolean, _
                           ByRef EmpDailyHrs As Double, ByRef EmpWeeklyHrs As Double, ByRef EmpCompHrs As Double)
        'Procedure        : gp_SplitTE  
        'Purpose          : Split Time entry and populate datasets accordingly
        Dim cmdAccessEmp As New OleDb.OleDbCommand
        Dim drAccessEmp As OleDb.OleDbDataReader
        Dim strSQL As String
        Dim blnIsAutomatic As Boolean
        Dim StdDayHrs As Double
        Dim StdWeekHrs As Double
        Dim StdCompHrs As Double
        Dim EmpHrsTot As Double
        Dim EmpHrsThisWk As Double
        Dim EmpHrsThisCompTime As Double
        Dim EmpFindDate As DateTime
        Dim EmpFindWkDt As DateTime
        Dim dblSplitOTW_Daily As Double
        Dim dblSplitOTW_Weekly As Double
        Dim dblSplitOTW_CT As Double
        Dim blnSelfSplitOTD As Boolean
        Dim blnSelfSplitOTW As Boolean
        Dim blnSelfSplitCT As Boolean
        Dim blnBalSplitOTD As Boolean
        Dim blnBalSplitOTW As Boolean
        Dim blnBalSplitCT As Boolean
        Dim WeekNum As Short
        Dim intCompTimeFreq As Integer
        Dim lDaysInMonth As Integer
        Dim strBeginDay As String

        EmpFindDate = dtFromDateEntry
        StdDayHrs = 0
        StdWeekHrs = 0
        StdCompHrs = 0
        intCompTimeFreq = 0
        ' Single quotes are doubled once, and this escaped ID is reused in every query below.
        If strEmpID IsNot Nothing Then strEmpID = strEmpID.Replace("'", "''")
        strSQL = "SELECT CompTimeFreq, StandardDayHours, CompTimeHours, StandardHours, AutoOTCheck FROM Employee WHERE EmployeeID='" & strEmpID & "';"
        cmdAccessEmp = New OleDb.OleDbCommand(strSQL, cnGlobal)
        drAccessEmp = cmdAccessEmp.ExecuteReader()
        ' If no Employee row matches, every standard stays 0 and the routine reports no split.
        Do While drAccessEmp.Read
            If Not IsDBNull(drAccessEmp("AutoOTCheck")) Then blnIsAutomatic = drAccessEmp("AutoOTCheck") Else blnIsAutomatic = False
            If Not IsDBNull(drAccessEmp("StandardDayHours")) Then StdDayHrs = CDbl(drAccessEmp("StandardDayHours")) Else StdDayHrs = 0
            If Not IsDBNull(drAccessEmp("StandardHours")) Then StdWeekHrs = drAccessEmp("StandardHours") Else StdWeekHrs = 0
            If Not IsDBNull(drAccessEmp("CompTimeHours")) Then StdCompHrs = drAccessEmp("CompTimeHours") Else StdCompHrs = 0
            If Not IsDBNull(drAccessEmp("CompTimeFreq")) Then intCompTimeFreq = Int(drAccessEmp("CompTimeFreq")) Else intCompTimeFreq = 0
        Loop
        drAccessEmp.Close()
        ' With no daily, weekly or comp-time standard there is nothing to compare against, so the
        ' split hours are cleared. EmpDailyHrs, EmpWeeklyHrs and EmpCompHrs are left as passed in.
        If StdDayHrs = 0 And StdWeekHrs = 0 And StdCompHrs = 0 Then
            blnSelfSplitTE = False
            dblSplitHours = 0
        Else
            EmpDailyHrs = StdDayHrs
            EmpWeeklyHrs = StdWeekHrs
            EmpCompHrs = StdCompHrs
            EmpHrsTot = 0
            EmpHrsThisWk = 0
            EmpHrsThisCompTime = 0

            'call to function to get the begin of week date
            strBeginDay = fg_GetDefaultWeekBeginDay()

            '--------------------------------------- Automatic OT Logic as OT Check box is on for current employee
            If blnIsAutomatic = True Then
                'Loop front-end to find out how many hours an automatic employee has for a given day and week
                If StdDayHrs > 0 Then
                    ' The day's total counts only entries not already flagged as overtime (TEOT
                    ' null or 0), so earlier split-off overtime does not count toward the limit
                    ' again.
                    strSQL = "SELECT SUM(TimeEntry.aHours) FROM TimeEntry WHERE (EmployeeID = '" & strEmpID & "') "
                    If UCase(gs_DataProvider) = "SQL" Then
                        strSQL &= "AND (TimeEntry.TEDate = '" & MakeUSDATE(EmpFindDate, False) & "') AND (TEOT IS NULL OR TEOT=0) "
                    Else
                        strSQL &= "AND (TimeEntry.TEDate = #" & MakeUSDATE(EmpFindDate, False) & "#) AND (TEOT IS NULL OR TEOT=0) "
                    End If
                    If blnIgnoreOTRates Then
                        strSQL &= "AND (TimeEntry.ActivityID <> '" & gs_DefaultGENHOL & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENVAC & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENSICK & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENCOMP & "')"
                    End If
                    strSQL = strSQL & ";"
                    cmdAccessEmp.CommandText = strSQL
                    ' SUM over no matching rows returns DBNull, which would fail the Double
                    ' assignment; in that case the total stays 0.
                    If Not IsDBNull(cmdAccessEmp.ExecuteScalar) Then
                        EmpHrsTot = cmdAccessEmp.ExecuteScalar()
                    End If

                    ' The excess is existing plus new minus standard: with 6 hours logged, 4 new
                    ' and an 8-hour day, dblSplitOTW_Daily is 2.
                    If (EmpHrsTot + CurrentHours) > StdDayHrs Then
                        blnSelfSplitOTD = True
                        dblSplitOTW_Daily = EmpHrsTot + CurrentHours - StdDayHrs
                        If dblSplitOTW_Daily <= 0 Then
                            blnBalSplitOTD = True
                        End If
                    End If
                End If

                ' Now call Automatic OT as employee in loop has OT Auto check in TimeEntry true
                If StdWeekHrs > 0 Then
                    EmpFindDate = dtFromDateEntry
                    'Reset the week start according to users DisplayByTime settings
                    If Weekday(EmpFindDate, FirstDayOfWeek.Sunday) <> CInt(strBeginDay) Then
                        ' Moves back to the configured week start, using Sunday = 1 numbering.
                        ' With Monday as the start, a Wednesday (4) gives -2 days. A Sunday (1)
                        ' gives +1 day, and the extra -7 below turns that into the previous
                        ' Monday.
                        WeekNum = -1 * (Weekday(EmpFindDate) - CInt(strBeginDay))
                        EmpFindDate = DateAdd(DateInterval.Day, WeekNum, EmpFindDate)
                        If WeekNum > 0 Then
                            EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                        End If
                    End If

                    ' The week window is seven days inclusive, the start plus six.
                    EmpFindWkDt = DateAdd("d", 6, EmpFindDate)

                    strSQL = "SELECT SUM(TimeEntry.aHours) FROM TimeEntry WHERE (EmployeeID = '" & strEmpID & "') "
                    If UCase(gs_DataProvider) = "SQL" Then
                        strSQL &= "AND (TimeEntry.TEDate BETWEEN '" & MakeUSDATE(EmpFindDate, False) & "' AND '" & MakeUSDATE(EmpFindWkDt, False) & "') AND (TEOT IS NULL OR TEOT=0) "
                    Else
                        strSQL &= "AND (TimeEntry.TEDate BETWEEN #" & MakeUSDATE(EmpFindDate, False) & "# AND #" & MakeUSDATE(EmpFindWkDt, False) & "#) AND (TEOT IS NULL OR TEOT=0) "
                    End If
                    If blnIgnoreOTRates Then
                        strSQL &= "AND (TimeEntry.ActivityID <> '" & gs_DefaultGENHOL & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENVAC & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENSICK & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENCOMP & "')"
                    End If
                    strSQL = strSQL & ";"
                    cmdAccessEmp.CommandText = strSQL
                    If Not IsDBNull(cmdAccessEmp.ExecuteScalar) Then
                        EmpHrsThisWk = cmdAccessEmp.ExecuteScalar()
                    End If
                    ' The weekly total has the same overtime exclusion, so the excess is the part
                    ' of this entry beyond StandardHours for that week.
                    If (EmpHrsThisWk + CurrentHours) > StdWeekHrs Then

                        blnSelfSplitOTW = True
                        dblSplitOTW_Weekly = EmpHrsThisWk + CurrentHours - StdWeekHrs
                        If dblSplitOTW_Weekly <= 0 Then
                            blnBalSplitOTW = True
                        End If
                    End If
                End If

                'Automatic Comp time calculation for the OT Auto check employees for OT Weekly
                If StdCompHrs > 0 Then
                    ' CompTimeFreq chooses the comp-time period: 0 is the entry's day, 1 its week,
                    ' 2 a 14-day window, 3 a half month, 4 the month and 5 the calendar year.
                    Select Case intCompTimeFreq
                        Case 0 'Daily
                            EmpFindDate = dtFromDateEntry
                            EmpFindWkDt = EmpFindDate
                        Case 1 'Weekly
                            EmpFindDate = dtFromDateEntry
                            If Weekday(EmpFindDate, FirstDayOfWeek.Sunday) <> CInt(strBeginDay) Then
                                WeekNum = -1 * (Weekday(EmpFindDate) - CInt(strBeginDay))
                                EmpFindDate = DateAdd(DateInterval.Day, WeekNum, EmpFindDate)
                                If WeekNum > 0 Then
                                    EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                End If
                            End If
                            EmpFindWkDt = DateAdd("d", 6, EmpFindDate)
                        Case 2 'BiWeekly
                            EmpFindDate = dtFromDateEntry
                            ' The parity of the week number, counted from the configured begin
                            ' day, decides which week opens the 14-day window. In even weeks the
                            ' start of the entry's week is moved back a further seven days.
                            WeekNum = DatePart(DateInterval.WeekOfYear, EmpFindDate, CType(strBeginDay, FirstDayOfWeek))
                            ' Both cases first find the start of the entry's week. Even week
                            ' numbers then step back seven more days. Either way the window runs
                            ' 14 days inclusive (start plus 13).
                            If WeekNum Mod 2 = 0 Then
                                EmpFindDate = dtFromDateEntry
                                If Weekday(EmpFindDate, FirstDayOfWeek.Sunday) <> CInt(strBeginDay) Then
                                    WeekNum = -1 * (Weekday(EmpFindDate) - CInt(strBeginDay))
                                    EmpFindDate = DateAdd(DateInterval.Day, WeekNum, EmpFindDate)
                                    If WeekNum > 0 Then
                                        EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                    End If
                                End If
                                EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                EmpFindWkDt = DateAdd("d", 13, EmpFindDate)
                            Else
                                EmpFindDate = dtFromDateEntry
                                If Weekday(EmpFindDate, FirstDayOfWeek.Sunday) <> CInt(strBeginDay) Then
                                    WeekNum = -1 * (Weekday(EmpFindDate) - CInt(strBeginDay))
                                    EmpFindDate = DateAdd(DateInterval.Day, WeekNum, EmpFindDate)
                                    If WeekNum > 0 Then
                                        EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                    End If
                                End If
                                EmpFindWkDt = DateAdd("d", 13, EmpFindDate)
                            End If
                        Case 3 'SemiMonthy
                            EmpFindDate = dtFromDateEntry
                            ' Days 1 to 15 give the 1st through the 15th; later days give the 16th
                            ' through the month's last day.
                            If EmpFindDate.Day <= 15 Then
                                WeekNum = Val(DatePart(DateInterval.Day, EmpFindDate)) - 1
                                EmpFindDate = DateAdd(DateInterval.Day, -1 * WeekNum, EmpFindDate)
                                EmpFindWkDt = DateAdd("d", 14, EmpFindDate)
                            Else
                                WeekNum = Val(DatePart(DateInterval.Day, EmpFindDate)) - 1
                                EmpFindDate = DateAdd(DateInterval.Day, -1 * WeekNum, EmpFindDate)
                                EmpFindDate = DateAdd("d", 15, EmpFindDate)

                                ' The end is the 16th plus (days in month − 16): a 30-day month
                                ' gives the 30th and a 31-day month the 31st.
                                lDaysInMonth = Date.DaysInMonth(EmpFindDate.Year, EmpFindDate.Month)
                                lDaysInMonth = lDaysInMonth - 16
                                EmpFindWkDt = DateAdd("d", lDaysInMonth, EmpFindDate)
                            End If
                        Case 4 'Monthly
                            ' The window runs from the 1st to the day before the 1st of the next
                            ' month, so month length and leap years are handled by DateAdd.
                            EmpFindDate = dtFromDateEntry
                            WeekNum = Val(DatePart(DateInterval.Day, EmpFindDate)) - 1
                            EmpFindDate = DateAdd(DateInterval.Day, -1 * WeekNum, EmpFindDate)
                            EmpFindWkDt = DateAdd(DateInterval.Month, 1, EmpFindDate)
                            EmpFindWkDt = DateAdd(DateInterval.Day, -1, EmpFindWkDt)
                        Case 5 'Yearly
                            ' The whole calendar year of the entry, built from date strings and
                            ' parsed by CDate.
                            EmpFindDate = dtFromDateEntry
                            EmpFindDate = CDate("1/1/" & Year(EmpFindDate))
                            EmpFindWkDt = CDate("December 31 " & Year(EmpFindDate))
                    End Select
                    If UCase(gs_DataProvider) = "SQL" Then
                        ' The dates go through a formatted string and back. For non-SQL providers
                        ' the short-date form drops any time of day before the values are placed
                        ' between # marks.
                        EmpFindDate = FormatDateTime(EmpFindDate, DateFormat.GeneralDate)
                        EmpFindWkDt = FormatDateTime(EmpFindWkDt, DateFormat.GeneralDate)
                        strSQL = "SELECT SUM(TimeEntry.aHours) FROM TimeEntry WHERE (EmployeeID = '" & strEmpID.Trim & "') " & _
                                "AND (TimeEntry.TEDate BETWEEN '" & MakeUSDATE(EmpFindDate, False) & "' AND '" & MakeUSDATE(EmpFindWkDt, False) & "') AND (TECompTime IS NULL OR TECompTime=0) "
                    Else
                        EmpFindDate = FormatDateTime(EmpFindDate, DateFormat.ShortDate)
                        EmpFindWkDt = FormatDateTime(EmpFindWkDt, DateFormat.ShortDate)
                        strSQL = "SELECT SUM(TimeEntry.aHours) FROM TimeEntry WHERE (EmployeeID = '" & strEmpID.Trim & "') " & _
                                "AND (TimeEntry.TEDate BETWEEN #" & MakeUSDATE(EmpFindDate, False) & "# AND #" & MakeUSDATE(EmpFindWkDt, False) & "#) AND (TECompTime IS NULL OR TECompTime=0) "
                    End If

                    If blnIgnoreOTRates Then
                        strSQL &= "AND (TimeEntry.ActivityID <> '" & gs_DefaultGENHOL & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENVAC & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENSICK & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENCOMP & "')"
                    End If
                    strSQL = strSQL & ";"
                    cmdAccessEmp = New OleDb.OleDbCommand(strSQL, cnGlobal)
                    If Not IsDBNull(cmdAccessEmp.ExecuteScalar) Then
                        EmpHrsThisCompTime = cmdAccessEmp.ExecuteScalar()
                    End If
                    ' The comp total skips entries already flagged as comp time, so the excess is
                    ' only the new hours beyond CompTimeHours for the period.
                    If (EmpHrsThisCompTime + CurrentHours) > StdCompHrs Then
                        blnSelfSplitCT = True
                        dblSplitOTW_CT = EmpHrsThisCompTime + CurrentHours - StdCompHrs

                        If dblSplitOTW_CT <= 0 Then
                            blnBalSplitCT = True
                        End If
                    End If
                End If
                ' If any balance flag is set, the system does the split itself and the manual
                ' choice below is skipped.
                If blnBalSplitOTD = True Or blnBalSplitOTW = True Then
                Else
                    If Not blnBalSplitCT Then
                        GoTo ToManualLogic
                    End If
                End If
                'Split will be done by system
                blnSelfSplitTE = True
                GoTo DefaultSplit
' From here blnSelfSplitTE is False and the largest excess is passed back for the caller to apply.
ToManualLogic:
                'Do manual Split up is set in time note table
                blnSelfSplitTE = False
                '------------------------------------------
                If blnSelfSplitOTD = True Or blnSelfSplitOTW = True Then
                Else
                    ' With no excess of any kind, control jumps to the end, leaving dblSplitHours
                    ' as passed in apart from the final rounding.
                    If Not blnSelfSplitCT Then GoTo DefaultSplit
                End If
                'Compare which one is more and Assign to Dlg so that textbox can populate appropriately
                If dblSplitOTW_Daily >= dblSplitOTW_Weekly And dblSplitOTW_Daily >= dblSplitOTW_CT Then
                    dblSplitHours = dblSplitOTW_Daily
                    blnOTDAlso = True
                End If
                If dblSplitOTW_Weekly >= dblSplitOTW_Daily And dblSplitOTW_Weekly >= dblSplitOTW_CT Then
                    dblSplitHours = dblSplitOTW_Weekly
                    blnOTWAlso = True
                End If
                If dblSplitOTW_CT >= dblSplitOTW_Daily And dblSplitOTW_CT >= dblSplitOTW_Weekly Then
                    dblSplitHours = dblSplitOTW_CT
                    blnCTAlso = True
                    ' When comp time wins but a weekly excess also exists, the weekly flag is
                    ' added. The comp hours are kept only for periods longer than a week
                    ' (CompTimeFreq above 1) and when they are at least the weekly excess;
                    ' otherwise the weekly hours are used.
                    If dblSplitOTW_Weekly > 0 Then
                        If blnOTWAlso <> True Then
                            If dblSplitOTW_CT >= dblSplitOTW_Weekly And intCompTimeFreq > 1 Then
                                dblSplitHours = dblSplitOTW_CT
                            Else
                                dblSplitHours = dblSplitOTW_Weekly
                            End If
                            blnOTWAlso = True
                        End If
                    End If

                    ' The daily excess is considered last, and only when neither a daily nor a
                    ' weekly flag has been set yet, using the same choice between comp and daily
                    ' hours.
                    If dblSplitOTW_Daily > 0 Then
                        If blnOTDAlso <> True Then
                            If blnOTWAlso <> True Then
                                If dblSplitOTW_CT >= dblSplitOTW_Daily And intCompTimeFreq > 1 Then
                                    dblSplitHours = dblSplitOTW_CT
                                Else
                                    dblSplitHours = dblSplitOTW_Daily
                                End If
                                blnOTDAlso = True
                            End If
                        End If
                    End If


                End If
' Both GoTo targets end here, just before the employee branch closes, so the only step left is the
' rounding below.
DefaultSplit:
            Else
                'Comp time calculation for employees without automatic OT
                If StdCompHrs > 0 Then
                    ' Employees without automatic overtime are checked only against comp time,
                    ' using the same period windows and query as the automatic branch.
                    Select Case intCompTimeFreq
                        Case 0 'Daily
                            EmpFindDate = dtFromDateEntry
                            EmpFindWkDt = EmpFindDate
                        Case 1 'Weekly
                            EmpFindDate = dtFromDateEntry
                            If Weekday(EmpFindDate, FirstDayOfWeek.Sunday) <> CInt(strBeginDay) Then
                                WeekNum = -1 * (Weekday(EmpFindDate) - CInt(strBeginDay))
                                EmpFindDate = DateAdd(DateInterval.Day, WeekNum, EmpFindDate)
                                If WeekNum > 0 Then
                                    EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                End If
                            End If
                            EmpFindWkDt = DateAdd("d", 6, EmpFindDate)
                        Case 2 'BiWeekly
                            EmpFindDate = dtFromDateEntry
                            WeekNum = DatePart(DateInterval.WeekOfYear, EmpFindDate, CType(strBeginDay, FirstDayOfWeek))
                            If WeekNum Mod 2 = 0 Then
                                EmpFindDate = dtFromDateEntry
                                If Weekday(EmpFindDate, FirstDayOfWeek.Sunday) <> CInt(strBeginDay) Then
                                    WeekNum = -1 * (Weekday(EmpFindDate) - CInt(strBeginDay))
                                    EmpFindDate = DateAdd(DateInterval.Day, WeekNum, EmpFindDate)
                                    If WeekNum > 0 Then
                                        EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                    End If
                                End If
                                EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                EmpFindWkDt = DateAdd("d", 13, EmpFindDate)
                            Else
                                EmpFindDate = dtFromDateEntry
                                If Weekday(EmpFindDate, FirstDayOfWeek.Sunday) <> CInt(strBeginDay) Then
                                    WeekNum = -1 * (Weekday(EmpFindDate) - CInt(strBeginDay))
                                    EmpFindDate = DateAdd(DateInterval.Day, WeekNum, EmpFindDate)
                                    If WeekNum > 0 Then
                                        EmpFindDate = DateAdd(DateInterval.Day, -7, EmpFindDate)
                                    End If
                                End If
                                EmpFindWkDt = DateAdd("d", 13, EmpFindDate)
                            End If
                        Case 3 'SemiMonthy
                            EmpFindDate = dtFromDateEntry
                            If EmpFindDate.Day <= 15 Then
                                WeekNum = Val(DatePart(DateInterval.Day, EmpFindDate)) - 1
                                EmpFindDate = DateAdd(DateInterval.Day, -1 * WeekNum, EmpFindDate)
                                EmpFindWkDt = DateAdd("d", 14, EmpFindDate)
                            Else
                                WeekNum = Val(DatePart(DateInterval.Day, EmpFindDate)) - 1
                                EmpFindDate = DateAdd(DateInterval.Day, -1 * WeekNum, EmpFindDate)
                                EmpFindDate = DateAdd("d", 15, EmpFindDate)

                                lDaysInMonth = Date.DaysInMonth(EmpFindDate.Year, EmpFindDate.Month)
                                lDaysInMonth = lDaysInMonth - 16
                                EmpFindWkDt = DateAdd("d", lDaysInMonth, EmpFindDate)
                            End If
                        Case 4 'Monthly
                            EmpFindDate = dtFromDateEntry
                            WeekNum = Val(DatePart(DateInterval.Day, EmpFindDate)) - 1
                            EmpFindDate = DateAdd(DateInterval.Day, -1 * WeekNum, EmpFindDate)
                            EmpFindWkDt = DateAdd(DateInterval.Month, 1, EmpFindDate)
                            EmpFindWkDt = DateAdd(DateInterval.Day, -1, EmpFindWkDt)
                        Case 5 'Yearly
                            EmpFindDate = dtFromDateEntry
                            EmpFindDate = CDate("1/1/" & Year(EmpFindDate))
                            EmpFindWkDt = CDate("December 31 " & Year(EmpFindDate))
                    End Select
                    If UCase(gs_DataProvider) = "SQL" Then
                        EmpFindDate = FormatDateTime(EmpFindDate, DateFormat.GeneralDate)
                        EmpFindWkDt = FormatDateTime(EmpFindWkDt, DateFormat.GeneralDate)
                        strSQL = "SELECT SUM(TimeEntry.aHours) FROM TimeEntry WHERE (EmployeeID = '" & strEmpID.Trim & "') " & _
                                "AND (TimeEntry.TEDate BETWEEN '" & MakeUSDATE(EmpFindDate, False) & "' AND '" & MakeUSDATE(EmpFindWkDt, False) & "') AND (TECompTime IS NULL OR TECompTime=0) "
                    Else
                        EmpFindDate = FormatDateTime(EmpFindDate, DateFormat.ShortDate)
                        EmpFindWkDt = FormatDateTime(EmpFindWkDt, DateFormat.ShortDate)
                        strSQL = "SELECT SUM(TimeEntry.aHours) FROM TimeEntry WHERE (EmployeeID = '" & strEmpID.Trim & "') " & _
                                "AND (TimeEntry.TEDate BETWEEN #" & MakeUSDATE(EmpFindDate, False) & "# AND #" & MakeUSDATE(EmpFindWkDt, False) & "#) AND (TECompTime IS NULL OR TECompTime=0) "
                    End If

                    If blnIgnoreOTRates Then
                        strSQL &= "AND (TimeEntry.ActivityID <> '" & gs_DefaultGENHOL & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENVAC & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENSICK & "' "
                        strSQL &= "AND TimeEntry.ActivityID <> '" & gs_DefaultGENCOMP & "')"
                    End If
                    strSQL = strSQL & ";"
                    cmdAccessEmp.CommandText = strSQL
                    If Not IsDBNull(cmdAccessEmp.ExecuteScalar) Then
                        EmpHrsThisCompTime = cmdAccessEmp.ExecuteScalar()
                    End If
                    If (EmpHrsThisCompTime + CurrentHours) > StdCompHrs Then
                        blnSelfSplitCT = True
                        dblSplitOTW_CT = EmpHrsThisCompTime + CurrentHours - StdCompHrs

                        If dblSplitOTW_CT <= 0 Then
                            blnBalSplitCT = True
                        End If
                    End If
                End If
                ' A balance flag means the system splits the entry. Otherwise only a positive comp
                ' excess is passed back as the split hours, with the CT flag set.
                If blnBalSplitCT Then
                    blnSelfSplitTE = True
                Else
                    blnSelfSplitTE = False
                    If blnSelfSplitCT And dblSplitOTW_CT >= 0 Then
                        dblSplitHours = dblSplitOTW_CT
                        blnCTAlso = True
                    End If
                End If
            End If

            ' The result is rounded to two decimals through FormatNumber's string, which is
            ' converted back to Double on assignment.
            dblSplitHours = FormatNumber(dblSplitHours, 2)
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------
    Public Function gp_ControlHourTextString(ByVal dblHours As Double, ByVal strProjectID As String, ByVal strEmployeeID As String, _
                        ByVal strActivityID As String, ByVal strTEID As String) As String
        ' Builds the "Assigned / Used / Left" hours text for a time entry by asking
        ' gp_ControlHoursUnits for the activity limit and the hours already logged, excluding the
        ' entry strTEID. The text is produced only for installations with five or more paid users;
        ' other counts, a missing limit or any error give "".
        Dim dblHoursUnitsAlreadyLogged As Double
        Dim blnHoursUnitsExists As Boolean
        Dim dblHoursUnits As Double
        Dim dblHoursTot As Double
        Try
            gp_ControlHourTextString = ""
            ' A single paid user skips the check, and two to four users fall through both
            ' branches, so in both cases the result stays "".
            If gvi_NumOfPaidUsers = 1 Then
                'Validations & Processing Not Needed For Single User
            ElseIf gvi_NumOfPaidUsers >= 5 Then
                dblHoursUnitsAlreadyLogged = 0
                dblHoursTot = CDbl(dblHours)
                dblHoursUnits = 0
                gp_ControlHoursUnits(strProjectID.Trim, strEmployeeID.Trim, strActivityID.Trim, 0, dblHoursUnitsAlreadyLogged, dblHoursUnits, blnHoursUnitsExists, strTEID.Trim)
                If blnHoursUnitsExists = True And dblHoursUnits > 0 Then
                    ' With a limit of 40, 25 logged and 5 in this entry, the text reads "Assigned
                    ' Hours = 40, Used = 30, Left = 10"; Left goes negative once the limit is
                    ' exceeded.
                    gp_ControlHourTextString = "Assigned Hours = " & dblHoursUnits & ",   Used = " & CDbl(dblHoursUnitsAlreadyLogged + dblHoursTot) & ",   Left = " & CDbl((dblHoursUnits) - (dblHoursUnitsAlreadyLogged + dblHoursTot))
                End If
            End If
        Catch ex As Exception
        End Try
    End Function

End Module
