#Region " Option Statements "

' FRMREPORTS
Option Explicit On
Option Strict Off

#End Region

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

#Region " Designer Variables "

#End Region

    ''' <summary>
    ''' Checks the six filters in fixed order, 1 to 6, and appends each clause that is not empty.
    ''' Only the first clause added has no leading operator. Each later clause carries the AND/OR of
    ''' its own row, so the first row's choice is never used. For example, with filters 1 and 2 off,
    ''' filter 3 set to OR and filter 4 set to AND, the result is "(f3 clause)  AND (f4 clause)".
    ''' With no clauses the result is "".
    ''' </summary>
    Private Function ff_FilterStringNET(ByRef ls_ReportFile As String) As String

        ' This function assembles the Where Clause of a Select Statement based upon values the
        ' user entered in the Filter Combo boxes of a Criteria screen.
        ' This function is called whenever you preview or print a report.

        Dim i_Yes As Short
        Dim s_TempClause As String, s_Filterstring As String

        ' Initialize variables indicating the number of filters linked together using
        ' AND or OR so we'll know where in the string to start applying the AND/OR operator
        ' at the beginning of each new filter.

        s_TempClause = ""
        s_Filterstring = ""

        ' i_Yes is passed ByRef as firstfilled, and 0 means no clause has been added yet. It
        ' becomes -1 only after a clause is actually appended, so a filter with blank inputs, or
        ' with a field the report lacks, does not count as the first.
        i_Yes = 0

        ' If the user wants to display data for only One type of Billable Item:
        If chk1.CheckState = System.Windows.Forms.CheckState.Checked Then
            s_TempClause = ff_CheckFilterStringNET(1, i_Yes, ls_ReportFile)
            If s_TempClause <> "" Then
                If s_Filterstring <> "" Then
                    ' When s_Filterstring is not empty, i_Yes was already -1, so this clause
                    ' starts with " AND " or " OR ". The added space only doubles the spacing.
                    s_Filterstring = s_Filterstring & " " & s_TempClause
                Else
                    s_Filterstring = s_TempClause
                End If
                i_Yes = -1
            End If
        End If

        If chk2.CheckState = System.Windows.Forms.CheckState.Checked Then
            s_TempClause = ff_CheckFilterStringNET(2, i_Yes, ls_ReportFile)
            If s_TempClause <> "" Then
                If s_Filterstring <> "" Then
                    s_Filterstring = s_Filterstring & " " & s_TempClause
                Else
                    s_Filterstring = s_TempClause
                End If
                i_Yes = -1
            End If
        End If

        If chk3.CheckState = System.Windows.Forms.CheckState.Checked Then

            ' chk3 to chk6 pair with optRange1 to optRange4 and txtDiscrete1 to txtDiscrete4. The
            ' FilterNum passed is the chk number, not the option number. Range builds a literal
            ' comparison; otherwise the clause is an IN against a report parameter.
            If optRange1.Checked = True Then
                s_TempClause = ff_CheckFilterStringNET(3, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            Else
                s_TempClause = ff_CheckFilterStringParam(3, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            End If
        Else
            ' Do the code below when the filter is turned off and you need to reset the data table
            ' so that no value is selected (only used if the filter is valued.)
            fp_ResetDataTable("3")
            ' This runs on every preview or print, so turning a filter off discards any list of
            ' items picked for it. "Select Items" is the text ff_CheckFilterStringParam treats as
            ' nothing picked.
            txtDiscrete1.Text = "Select Items"
        End If

        If chk4.CheckState = System.Windows.Forms.CheckState.Checked Then
            If optRange2.Checked = True Then
                s_TempClause = ff_CheckFilterStringNET(4, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            Else
                s_TempClause = ff_CheckFilterStringParam(4, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            End If
        Else
            ' Do the code below when the filter is turned off and you need to reset the data table
            ' so that no value is selected (only used if the filter is valued.)
            fp_ResetDataTable("4")
            txtDiscrete2.Text = "Select Items"
        End If

        If chk5.CheckState = System.Windows.Forms.CheckState.Checked Then
            If optRange3.Checked = True Then
                s_TempClause = ff_CheckFilterStringNET(5, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            Else
                s_TempClause = ff_CheckFilterStringParam(5, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            End If
        Else
            ' Do the code below when the filter is turned off and you need to reset the data table
            ' so that no value is selected (only used if the filter is valued.)
            fp_ResetDataTable("5")
            txtDiscrete3.Text = "Select Items"
        End If

        If chk6.CheckState = System.Windows.Forms.CheckState.Checked Then
            If optRange4.Checked = True Then
                s_TempClause = ff_CheckFilterStringNET(6, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            Else
                s_TempClause = ff_CheckFilterStringParam(6, i_Yes, ls_ReportFile)
                If s_TempClause <> "" Then
                    If s_Filterstring <> "" Then
                        s_Filterstring = s_Filterstring & " " & s_TempClause
                    Else
                        s_Filterstring = s_TempClause
                    End If
                    i_Yes = -1
                End If
            End If
        Else
            ' Do the code below when the filter is turned off and you need to reset the data table
            ' so that no value is selected (only used if the filter is valued.)
            fp_ResetDataTable("6")
            txtDiscrete4.Text = "Select Items"
        End If

        ff_FilterStringNET = s_Filterstring

    End Function

    ''' <summary>
    ''' Builds one parenthesized clause for a range filter. Filters 1 and 2 are date ranges and 3 to
    ''' 6 are value ranges. firstfilled is only read here; the caller sets it.
    ''' </summary>
    Private Function ff_CheckFilterStringNET(ByRef FilterNum As Short, ByRef firstfilled As Short, ByRef ReportFile As String) As String

        ' This function constructs a String Variable based Upon the values selected
        ' by a user from the Criteria Report combo box filters.
        ' This statement was updated from the original because the AND and OR operators in VB translate
        ' differently in crystal. In crystal, the OR bonds more firmly, while in VB AND > OR.
        ' In order to get the selections (when you select A, B and C - I want A or B or C)
        ' we need to include parentheses to enclose all the AND statements.

        Dim i_Boolean As Short, i_Integer As Short
        Dim s_CleanFilterString As String
        Dim s_ReportFieldName As String
        Dim i_filterExistsNum As Short
        Dim s_Field, s_FromValue, s_ToValue As String
        Dim i_AndOr As Short
        Dim s_FromDay As String
        Dim s_FromMon, s_FromYr As String
        Dim s_ToDay As String
        Dim s_ToMon, s_ToYr As String
        ' Names of fields whose range bounds come from the combo's Value instead of its displayed
        ' Text. Some names appear twice, which does not change the lookup.
        Dim Ary(39) As String
        Dim s_NeedsMulti As String
        Dim strTemp, strTemp2 As String

        ff_CheckFilterStringNET = ""

        'Sort the Array to ensure proper placement
        Ary(0) = "Payment Method"
        Ary(1) = "Activity Billable"
        Ary(2) = "Exp Log Billable"
        Ary(3) = "Exp Log Billed"
        Ary(4) = "Time Entry Bill Status"
        Ary(5) = "Time Entry Extra Work"
        Ary(6) = "Time Entry Bill"
        Ary(7) = "Time Entry OT"
        Ary(8) = "Time Entry Posted"
        Ary(9) = "Time Expense Overtime"
        Ary(10) = "Time Expense Billable"
        Ary(11) = "Time Expense is Vendor"
        Ary(12) = "Time Expense Extra"
        Ary(13) = "Time Expense Flag 1"
        Ary(14) = "Time Expense Flag 2"
        Ary(15) = "Time Expense Flag 3"
        Ary(16) = "Time Expense Memo Exists"
        Ary(17) = "Time Expense Reimbursable"
        Ary(18) = "Expense Paid to Employee"
        Ary(19) = "Expense is Product"
        Ary(20) = "Time Expense Approved"
        Ary(21) = "Time Expense Billable"
        Ary(22) = "Time Expense Bill Status"
        Ary(23) = "Time Expense Approved"
        Ary(24) = "Time Expense Overtime"
        Ary(25) = "Time Expense is Vendor"
        Ary(26) = "Time Expense Extra"
        Ary(27) = "Time Expense Flag 1"
        Ary(28) = "Time Expense Flag 2"
        Ary(29) = "Time Expense Flag 3"
        Ary(30) = "Time Expense Approval Status"
        Ary(31) = "Time Expense Memo Exists"
        Ary(32) = "Time Expense Reimbursable"
        Ary(33) = "Expense Paid to Employee"
        Ary(34) = "Expense is Product"
        Ary(35) = "Activity Is Inactive"
        Ary(36) = "Expense Billable"
        Ary(37) = "Expense Is Inactive"
        Ary(38) = "Time Expense Item"
        Ary(39) = "Exp Log Posted"

        ' Array.BinarySearch needs the array sorted with the same comparer. Both calls use the
        ' default string comparer, which is case-sensitive, so a field name that differs only in
        ' case takes the Text path.
        Array.Sort(Ary)

        ' Create the string for the Report Filter based upon the values selected
        ' by the user in the filter input boxes.

        Select Case FilterNum
            Case 1
                s_Field = Trim(cmbField1.Text)
                s_FromValue = CStr(dateFrom1.Value)
                s_ToValue = CStr(dateTo1.Value)
                ' Under Option Strict Off a checked box converts to -1 and an unchecked one to 0,
                ' the two values matched when the operator is chosen. Checked means AND, unchecked
                ' means OR.
                i_AndOr = opt1a.Checked
                If (s_Field <> "") And (s_FromValue <> "") And (s_ToValue <> "") Then
                    GoTo DateFilter
                End If
            Case 2
                s_Field = Trim(cmbField2.Text)
                s_FromValue = CStr(dateFrom2.Value)
                s_ToValue = CStr(dateTo2.Value)
                i_AndOr = opt2a.Checked
                If (s_Field <> "") And (s_FromValue <> "") And (s_ToValue <> "") Then
                    GoTo DateFilter
                End If
            Case 3
                s_Field = Trim(cmbField3.Text)
                ' Check if Boolean to use text from combo and not value.
                If Array.BinarySearch(Ary, s_Field) < 0 Then
                    s_FromValue = Trim(cmbFrom3.Text)
                    s_ToValue = Trim(cmbTo3.Text)
                Else
                    s_FromValue = Trim(CStr(cmbFrom3.Value))
                    s_ToValue = Trim(CStr(cmbTo3.Value))
                End If
                i_AndOr = opt3a.Checked
                If (s_Field <> "") And (s_FromValue <> "") And (s_ToValue <> "") Then
                    GoTo ProcessFilter
                End If
            Case 4
                s_Field = Trim(cmbField4.Text)
                If Array.BinarySearch(Ary, s_Field) < 0 Then
                    s_FromValue = Trim(cmbFrom4.Text)
                    s_ToValue = Trim(cmbTo4.Text)
                Else
                    s_FromValue = Trim(CStr(cmbFrom4.Value))
                    s_ToValue = Trim(CStr(cmbTo4.Value))
                End If
                i_AndOr = opt4a.Checked
                If (s_Field <> "") And (s_FromValue <> "") And (s_ToValue <> "") Then
                    GoTo ProcessFilter
                End If
            Case 5
                s_Field = Trim(cmbField5.Text)
                If Array.BinarySearch(Ary, s_Field) < 0 Then
                    s_FromValue = Trim(cmbFrom5.Text)
                    s_ToValue = Trim(cmbTo5.Text)
                Else
                    s_FromValue = Trim(CStr(cmbFrom5.Value))
                    s_ToValue = Trim(CStr(cmbTo5.Value))
                End If
                i_AndOr = opt5a.Checked
                If (s_Field <> "") And (s_FromValue <> "") And (s_ToValue <> "") Then
                    GoTo ProcessFilter
                End If
            Case 6
                s_Field = Trim(cmbField6.Text)
                If Array.BinarySearch(Ary, s_Field) < 0 Then
                    s_FromValue = Trim(cmbFrom6.Text)
                    s_ToValue = Trim(cmbTo6.Text)
                Else
                    s_FromValue = Trim(CStr(cmbFrom6.Value))
                    s_ToValue = Trim(CStr(cmbTo6.Value))
                End If
                i_AndOr = opt6a.Checked
                If (s_Field <> "") And (s_FromValue <> "") And (s_ToValue <> "") Then
                    GoTo ProcessFilter
                End If
        End Select

        ' Reached when the field or either bound is blank, or FilterNum is outside 1 to 6. The
        ' function value stays "".
        Exit Function

        ' Get the Program Name for the Field Name.
DateFilter:
        s_ReportFieldName = gf_GetReportFieldName(s_Field, s_NeedsMulti)

        ' Get the dates for the from & @to values and strip out the slashes.
        s_FromYr = CDate(s_FromValue).Year.ToString
        ' CStr and CDate both use the current culture, so converting the editor's value to text
        ' and back gives the same date. Month and day are plain integers without leading zeros, so
        ' month 3, day 5 gives Date(year, 3, 5).
        s_FromMon = CDate(s_FromValue).Month.ToString
        s_FromDay = CDate(s_FromValue).Day.ToString

        s_ToYr = CDate(s_ToValue).Year.ToString
        s_ToMon = CDate(s_ToValue).Month.ToString
        s_ToDay = CDate(s_ToValue).Day.ToString

        ' Both bounds are inclusive and are not swapped, so a from date later than the to date
        ' matches no records.
        s_CleanFilterString = "("
        s_CleanFilterString = $"{s_CleanFilterString}{s_ReportFieldName} >= Date({s_FromYr}, {s_FromMon}, {s_FromDay}) "
        s_CleanFilterString = $"{s_CleanFilterString}AND {s_ReportFieldName} <= Date({s_ToYr}, {s_ToMon}, {s_ToDay})"
        s_CleanFilterString = $"{s_CleanFilterString})"

        ' Check if the Crystal Form contains the filter.
        i_filterExistsNum = ff_CheckFilterCrystalNET(ReportFile, s_ReportFieldName, s_Field)

        ' Any nonzero result counts as found. If the field is not on the report the clause becomes
        ' "", so the caller neither appends it nor marks a first clause.
        If i_filterExistsNum Then

            ' The operator goes in front of this clause and joins it to everything before it. No
            ' outer parentheses are added around earlier clauses, so a mix of AND and OR follows
            ' the precedence of the report formula language.
            If (firstfilled = -1) And (s_CleanFilterString <> "") Then
                Select Case i_AndOr
                    Case -1
                        s_CleanFilterString = " AND " & s_CleanFilterString
                    Case 0
                        s_CleanFilterString = " OR " & s_CleanFilterString
                    Case Else
                End Select
            End If
        Else
            s_CleanFilterString = ""
        End If

        ff_CheckFilterStringNET = s_CleanFilterString

        Exit Function

ProcessFilter:
        '     Fix so strings are reset not just numbers
        s_NeedsMulti = ""
        s_ReportFieldName = gf_GetReportFieldName(s_Field, s_NeedsMulti)
        ' gf_GetReportFieldName reports the field's kind through s_NeedsMulti. "Boolean" selects
        ' the numeric comparison, "Integer" the branch below, and anything else a quoted string
        ' range.
        If s_NeedsMulti = "Boolean" Then
            ' True stored in a Short is -1. The tests below compare against False, which is 0.
            i_Boolean = True
        End If

        If s_NeedsMulti = "Integer" Then
            i_Integer = True
        End If
        If i_Boolean = False Then
            If i_Integer = False Then
                ' For a range of N to N the clause also matches null and empty values, in addition
                ' to the quoted range.
                If s_FromValue = "N" And s_ToValue = "N" Then
                    ' This is a kluge for 6.1 to work.  I don't know what the solution is yet for 8.00.  Unfortunately programs like this require manual updating.
                    ' Where to apply this logic is a function of testing.
                    s_CleanFilterString = "("
                    s_CleanFilterString = $"{s_CleanFilterString}(ISNULL({s_ReportFieldName})) OR ({s_ReportFieldName}='') OR ({s_ReportFieldName} >= '{s_FromValue}' "
                    s_CleanFilterString = $"{s_CleanFilterString}AND {s_ReportFieldName} <= '{s_ToValue}'"
                    s_CleanFilterString = $"{s_CleanFilterString}))"
                Else
                    s_CleanFilterString = "("
                    'Add a single quote '
                    s_CleanFilterString = $"{s_CleanFilterString}{s_ReportFieldName} >= '{s_FromValue}' "
                    s_CleanFilterString = $"{s_CleanFilterString}AND {s_ReportFieldName} <= '{s_ToValue}'"
                    s_CleanFilterString = $"{s_CleanFilterString})"
                End If
            Else
                ' s_CleanFilterString is still unassigned here, which VB compares equal to "", so
                ' the opening parenthesis is always added.
                If s_CleanFilterString = "" Then
                    s_CleanFilterString = $"{s_CleanFilterString}("
                End If
                s_CleanFilterString = $"{s_CleanFilterString}{s_ReportFieldName} >= {s_FromValue} "
                s_CleanFilterString = $"{s_CleanFilterString}AND {s_ReportFieldName} <= {s_ToValue}"
                s_CleanFilterString = $"{s_CleanFilterString})"

            End If
        Else
            ' The From and To Strings are treated as numbers here as we are using the
            ' ListId as the qualifier. If we get strings here we are going to have to
            ' place single quotes on either side of strFrom and strTo.
            'Removed single quotes.
            If CInt(s_FromValue) <= CInt(s_ToValue) Then
                ' Reversed bounds are swapped, so from 1 and to 0 give (field >= 0 AND field <=
                ' 1). A value CInt cannot convert throws, and this function has no handler, so the
                ' exception reaches ff_FilterStringNET's caller.
                strTemp = s_FromValue
                strTemp2 = s_ToValue
            Else
                strTemp = s_ToValue
                strTemp2 = s_FromValue
            End If
            s_CleanFilterString = "("
            s_CleanFilterString = $"{s_CleanFilterString}{s_ReportFieldName} >= {CInt(strTemp)} AND {s_ReportFieldName} <= {CInt(strTemp2)})"

        End If

        'End of Kluge '
        ' Check to see if this filter is on Crystal Form, if it is build the string.

        i_filterExistsNum = ff_CheckFilterCrystalNET(ReportFile, s_ReportFieldName, s_Field)

        If i_filterExistsNum Then

            If (firstfilled = -1) And (s_CleanFilterString <> "") Then

                Select Case i_AndOr
                    Case -1
                        s_CleanFilterString = " AND " & s_CleanFilterString
                    Case 0
                        s_CleanFilterString = " OR " & s_CleanFilterString
                    Case Else
                End Select

            End If
        Else
            s_CleanFilterString = ""
        End If

        ff_CheckFilterStringNET = s_CleanFilterString

    End Function

    ''' <summary>
    ''' Builds a clause for a picked list on filters 3 to 6, in the form (field IN {?PARAMn}), with
    ''' n equal to FilterNum. The picked values are never written into the formula; only the report
    ''' parameter name is. Any exception is caught and the function returns "", so the filter is
    ''' left out and firstfilled is unchanged.
    ''' </summary>
    Private Function ff_CheckFilterStringParam(ByRef FilterNum As Short, ByRef firstfilled As Short, ByRef ReportFile As String) As String

        ' This function constructs a String Variable based Upon the values selected
        ' by a user from the Criteria Report combo box filters.

        Try

            Dim s_FValue As String
            Dim i_Boolean As Short, i_Integer As Short
            Dim s_CleanFilterString As String
            Dim s_ReportFieldName As String
            Dim i_filterExistsNum As Short
            Dim s_Field As String
            Dim i_AndOr As Short
            Dim s_NeedsMulti As String
            Dim Ary(39) As String

            ff_CheckFilterStringParam = ""

            'Sort the Array to ensure proper placement
            Ary(0) = "Payment Method"
            Ary(1) = "Activity Billable"
            Ary(2) = "Exp Log Billable"
            Ary(3) = "Exp Log Billed"
            Ary(4) = "Time Entry Bill Status"
            Ary(5) = "Time Entry Extra Work"
            Ary(6) = "Time Entry Bill"
            Ary(7) = "Time Entry OT"
            Ary(8) = "Time Entry Posted"
            Ary(9) = "Time Expense Overtime"
            Ary(10) = "Time Expense Billable"
            Ary(11) = "Time Expense is Vendor"
            Ary(12) = "Time Expense Extra"
            Ary(13) = "Time Expense Flag 1"
            Ary(14) = "Time Expense Flag 2"
            Ary(15) = "Time Expense Flag 3"
            Ary(16) = "Time Expense Memo Exists"
            Ary(17) = "Time Expense Reimbursable"
            Ary(18) = "Expense Paid to Employee"
            Ary(19) = "Expense is Product"
            Ary(20) = "Time Expense Approved"
            Ary(21) = "Time Expense Billable"
            Ary(22) = "Time Expense Bill Status"
            Ary(23) = "Time Expense Approved"
            Ary(24) = "Time Expense Overtime"
            Ary(25) = "Time Expense is Vendor"
            Ary(26) = "Time Expense Extra"
            Ary(27) = "Time Expense Flag 1"
            Ary(28) = "Time Expense Flag 2"
            Ary(29) = "Time Expense Flag 3"
            Ary(30) = "Time Expense Approval Status"
            Ary(31) = "Time Expense Memo Exists"
            Ary(32) = "Time Expense Reimbursable"
            Ary(33) = "Expense Paid to Employee"
            Ary(34) = "Expense is Product"
            Ary(35) = "Activity Is Inactive"
            Ary(36) = "Expense Billable"
            Ary(37) = "Expense Is Inactive"
            Ary(38) = "Time Expense Item"
            Ary(39) = "Exp Log Posted"

            Array.Sort(Ary)

            ' Create the string for the Report Filter based upon the values selected
            ' by the user in the filter input boxes.
            Select Case FilterNum
                Case 3
                    s_Field = Trim(cmbField3.Text)
                    i_AndOr = opt3a.Checked
                    ' "Select Items" is the placeholder for no items picked. The comparison is
                    ' exact after trimming, so any other text counts as a selection.
                    If s_Field <> "" And txtDiscrete1.Text.Trim <> "Select Items" Then
                        GoTo ProcessFilter
                    End If
                Case 4
                    s_Field = Trim(cmbField4.Text)
                    i_AndOr = opt4a.Checked
                    If s_Field <> "" And txtDiscrete2.Text.Trim <> "Select Items" Then
                        GoTo ProcessFilter
                    End If
                Case 5
                    s_Field = Trim(cmbField5.Text)
                    i_AndOr = opt5a.Checked
                    If s_Field <> "" And txtDiscrete3.Text.Trim <> "Select Items" Then
                        GoTo ProcessFilter
                    End If
                Case 6
                    s_Field = Trim(cmbField6.Text)
                    i_AndOr = opt6a.Checked
                    If s_Field <> "" And txtDiscrete4.Text.Trim <> "Select Items" Then
                        GoTo ProcessFilter
                    End If
            End Select

            ' Reached when the field is blank, nothing is picked, or FilterNum is outside 3 to 6.
            ' The result is "".
            Exit Function

            ' Get the Program Name for the Field Name.
ProcessFilter:
            s_NeedsMulti = ""
            s_ReportFieldName = gf_GetReportFieldName(s_Field, s_NeedsMulti)

            ' For FilterNum 4 this gives {?PARAM4}.
            s_FValue = "{?PARAM" & FilterNum.ToString & "}"
            If s_NeedsMulti = "Boolean" Then
                i_Boolean = True
            End If

            If s_NeedsMulti = "Integer" Then
                i_Integer = True
            End If

            'Need to treat any Multivalue field differently...
            s_CleanFilterString = "(" & s_ReportFieldName & " IN " & s_FValue & ")"

            ' Check to see if this filter is on Crystal Form,
            ' if it is build the string.
            i_filterExistsNum = ff_CheckFilterCrystalNET(ReportFile, s_ReportFieldName, s_Field)

            If i_filterExistsNum Then

                If (firstfilled = -1) And (s_CleanFilterString <> "") Then

                    Select Case i_AndOr
                        Case -1
                            s_CleanFilterString = " AND " & s_CleanFilterString
                        Case 0
                            s_CleanFilterString = " OR " & s_CleanFilterString
                        Case Else
                    End Select

                End If
            Else
                s_CleanFilterString = ""
            End If

            ff_CheckFilterStringParam = s_CleanFilterString

        Catch ' Do Nothing
        End Try

    End Function

    ''' <summary>
    ''' Discrete and range inputs exclude each other: the list box is enabled only while Discrete is
    ''' checked, and the From/To combos only while it is not. optDiscrete1 controls filter 3's
    ''' combos, optDiscrete2 filter 4's, and so on.
    ''' </summary>
    Private Sub optDiscrete1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDiscrete1.CheckedChanged
        txtDiscrete1.Enabled = optDiscrete1.Checked
        cmbFrom3.Enabled = Not optDiscrete1.Checked
        cmbTo3.Enabled = Not optDiscrete1.Checked
    End Sub

    Private Sub optDiscrete2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDiscrete2.CheckedChanged
        txtDiscrete2.Enabled = optDiscrete2.Checked
        cmbFrom4.Enabled = Not optDiscrete2.Checked
        cmbTo4.Enabled = Not optDiscrete2.Checked
    End Sub

    Private Sub optDiscrete3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDiscrete3.CheckedChanged
        txtDiscrete3.Enabled = optDiscrete3.Checked
        cmbFrom5.Enabled = Not optDiscrete3.Checked
        cmbTo5.Enabled = Not optDiscrete3.Checked
    End Sub

    Private Sub optDiscrete4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDiscrete4.CheckedChanged
        txtDiscrete4.Enabled = optDiscrete4.Checked
        cmbFrom6.Enabled = Not optDiscrete4.Checked
        cmbTo6.Enabled = Not optDiscrete4.Checked
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the option is checked and when it is unchecked, so switching
    ''' filter 3 either way between range and discrete clears its picked items.
    ''' </summary>
    Private Sub optRange1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRange1.CheckedChanged
        fp_ResetDataTable("3")
        txtDiscrete1.Text = "Select Items"
    End Sub

End Class
