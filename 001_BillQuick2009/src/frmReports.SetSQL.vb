Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the query for one report filter list, chosen by pCombo. It returns five slots: 0 is
    ''' the SQL text, 1 is a table name (set only for the Activity, Client, Employee, Expense and
    ''' Project lists), 2 is the CustomValues flag, 3 is the IsNumericValue flag, and 4 is never
    ''' assigned, so it stays Nothing. Every query ends with the same four columns (Sel, ComboOrder,
    ''' CustomValues, IsNumericValue). One or two value columns come before them, so callers must
    ''' cope with both shapes.
    ''' </summary>
    Private Function fp_SetSQL(ByVal pCombo As String, Optional ByVal pComboOrder As String = "") As String()
        ' The text stays an empty string when pCombo matches no Case, and that empty string is
        ' what reaches slot 0. A caller can therefore tell an unknown caption from a list that
        ' simply returns no rows by checking whether slot 0 has any length.
        Dim ls_SqlStr As String = ""
        ' Only the entity captions assign this: Activity, Client, Employee, Exp Log Expense ID and
        ' the Project captions. For every other list, including the plain Expense ID caption, slot
        ' 1 carries this empty string back.
        Dim ls_TableName As String = ""
        ' Declaring the bound as 4 gives five slots, indexed 0 to 4.
        Dim ls_ReturnArray(4) As String
        ' This flag becomes -1 in exactly those cases whose first column is a label computed by
        ' IIF, Switch or CASE, with the raw stored value in the second column. Every list whose
        ' value column is the stored data itself leaves it at 0.
        Dim li_CustomValues As Integer
        ' Starts False, so any provider value other than JET takes the CASE branches below. That
        ' includes an unset provider.
        Dim lb_IsAccess As Boolean = False
        ' Only the three custom-field cases near the end assign this. In every other case it stays
        ' Nothing and is never read.
        Dim labelFieldName As String
        ' Both flags start at 0 and are raised to -1 only by the cases that assign them, so
        ' text-valued lists keep 0.
        Dim li_IsNumericValue As Integer


        ' Jet SQL has no CASE expression, so every provider-specific list below uses IIF or Switch
        ' when the provider is JET and CASE otherwise. Both forms must produce the same label text
        ' and column names.
        If gs_DataProvider = "JET" Then
            ' The provider is checked once, before the Select. Every dual-form case below branches
            ' on this one Boolean, so Jet and non-Jet choices cannot disagree within a single
            ' call.
            lb_IsAccess = True
        End If
        ' Any exception raised while the text is being built is caught and dropped. The function
        ' then returns Nothing instead of the array, so callers must check for Nothing before
        ' indexing.
        Try

            ' A pCombo that matches no Case leaves the SQL text and table name empty and both
            ' flags at 0. The array is still returned, with slot 0 holding an empty string.
            Select Case pCombo
                ' This list merges activities and expenses into one set of IDs with descriptions,
                ' drawn from a derived table named TimeExpenseID. Both branches return ID and
                ' Description as the two value columns, so the caller sees the same shape whether
                ' or not employee control applies.
                Case "Time Expense Item"
                    ' VB's And does not short-circuit, so gs_UserID.ToUpper() runs even when
                    ' security is off or employee control is skipped. A Nothing user ID therefore
                    ' throws on every call through this test, and the function returns Nothing.
                    ' The SUPERVISOR match ignores case, so "supervisor" is exempt too.
                    If Not fb_SkipEmployeeControl And gb_SecurityOn _
                        And Not gs_UserID.ToUpper() = "SUPERVISOR" Then

                        ' DISTINCT collapses rows that differ only in the inner columns the outer
                        ' select drops. Suppose the user has an activity A1 with EmployeeControl
                        ' rows of type 2 and type 3. The union then yields two A1 rows with
                        ' different EctrType, and this outer select returns A1 once.
                        ls_SqlStr = "SELECT DISTINCT " &
                          "TimeExpenseID.ActivityID AS ID " &
                          ",TimeExpenseID.Description "
                        ' pComboOrder is pasted into the select list unquoted. It must already be
                        ' an expression the database accepts, such as a number: passing 3 yields
                        ' "3 as ComboOrder" on every row.
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' Each half of the union carries EmployeeID and ControlType as EctrID and
                        ' EctrType. That lets the outer WHERE filter on the user and the type
                        ' after the two sources are merged.
                        ls_SqlStr &= " FROM (" &
                            "Select Activity.ActivityID AS ActivityID,ActivityDescription AS Description,Isinactive as InActive,EmployeeControl.EmployeeID AS EctrID,EmployeeControl.ControlType AS EctrType FROM Activity "
                        ' Inside the union, an activity controlled for several employees appears
                        ' once per EmployeeControl row, each with its own EctrID. The outer WHERE
                        ' later keeps only the rows for the signed-in user.
                        ls_SqlStr &= " INNER JOIN EmployeeControl ON Activity.ActivityID = EmployeeControl.ControlID "
                        ' UNION pairs columns by position and takes its column names from the
                        ' first half. The Expense half must therefore list its five columns in the
                        ' same order as the Activity half, or the outer filters on Inactive,
                        ' EctrID and EctrType would read the wrong data.
                        ls_SqlStr &= " UNION Select ExpID as ActivityID,ExpDescription as Description,IsInactive as InActive,EmployeeControl.EmployeeID AS EctrID,EmployeeControl.ControlType AS EctrType FROM Expense "
                        ls_SqlStr &= " INNER JOIN EmployeeControl ON Expense.ExpID = EmployeeControl.ControlID) "
                        ' EmployeeControl is joined on ControlID alone inside each half of the
                        ' union, so rows of any ControlType come through. Only this outer filter
                        ' narrows them to types 2 and 3, the same types the Activity ID and
                        ' Expense ID lists use. Removing it would admit rows whose ControlID
                        ' happens to equal an activity or expense ID under another type.
                        ls_SqlStr &= " TimeExpenseID WHERE Inactive=0 AND EctrID='" & Replace(gs_UserID, "'", "''") & "' AND (EctrType=2 OR EctrType=3 )"
                    Else
                        ' The unrestricted branch builds the same outer select over a union that
                        ' has no EmployeeControl join. Every active activity and expense is
                        ' listed, whoever is signed in.
                        ls_SqlStr = "SELECT DISTINCT " &
                            "TimeExpenseID.ActivityID AS ID " &
                            ",TimeExpenseID.Description"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "FROM (" &
                           "Select Activity.ActivityID AS ActivityID,ActivityDescription AS Description,Isinactive as InActive FROM Activity "
                        ' UNION drops rows that are identical across Activity and Expense. An ID
                        ' that exists in both tables with different descriptions still yields two
                        ' rows with the same ID.
                        ls_SqlStr &= "UNION Select ExpID as ActivityID,ExpDescription as Description,IsInactive as InActive FROM Expense) TimeExpenseID "
                        ' Inactive is the alias both union halves give to IsInActive. A NULL fails
                        ' the =0 test and is dropped here, in both branches of this list. Neither
                        ' branch has an ORDER BY, so rows arrive in whatever order the database
                        ' returns.
                        ls_SqlStr &= "WHERE Inactive=0 "
                    End If
                ' Both captions share one list, so they always get identical SQL, table name
                ' "Activity" and flags of 0.
                Case "Activity ID", "Time Entry Activity ID"
                    ' The table name is returned in slot 1 only for these entity lists. Every
                    ' other case leaves it as an empty string.
                    ls_TableName = "Activity"

                    ' In VB, = binds tighter than Not, and Not binds tighter than And. The last
                    ' test therefore reads Not (upper-cased ID = "SUPERVISOR"), and all three
                    ' conditions must hold for the restricted branch. For example, with security
                    ' on, the skip flag False and user ID ABC, the restricted text is built. With
                    ' user ID Supervisor, the unrestricted text is built.
                    If Not fb_SkipEmployeeControl And gb_SecurityOn And
                         Not gs_UserID.ToUpper() = "SUPERVISOR" Then
                        ' The restricted list uses ControlType 2 and the unrestricted list uses no
                        ' EmployeeControl join. Both must return ActivityID and
                        ' ActivityDescription first, so the column layout is identical either way.
                        ls_SqlStr = "SELECT ActivityID, ActivityDescription"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "FROM Activity "
                        ' The inner join means an activity with no EmployeeControl row for this
                        ' user never appears in the restricted list, even when it is active. Only
                        ' activities explicitly assigned with type 2 get through.
                        ls_SqlStr &= " INNER JOIN EmployeeControl ON Activity.ActivityID = EmployeeControl.ControlID "
                        ' Single quotes in the user ID are doubled so that the ID stays one string
                        ' literal. For example, an ID written AB'C appears in the statement as
                        ' 'AB''C'.
                        ls_SqlStr &= " WHERE ((EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=2)) "
                        ' In the restricted list, rows whose isInActive is NULL are kept alongside
                        ' rows equal to 0.
                        ls_SqlStr &= " AND (isInActive = 0 OR isInActive IS NULL) "
                        ' Both branches sort by ActivityID. Turning security on or off changes
                        ' which activities appear but not the order they appear in.
                        ls_SqlStr &= " ORDER BY ActivityID "
                    Else
                        ' The unrestricted list applies no EmployeeControl join at all, so every
                        ' activity passing the isInActive test is shown to every user.
                        ls_SqlStr = "SELECT ActivityID, ActivityDescription"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' In the unrestricted list, only rows whose isInActive is exactly 0
                        ' remain. A NULL never compares equal to 0, so those rows are dropped.
                        ls_SqlStr &= "FROM Activity WHERE isInActive=0 ORDER BY ActivityID;"
                    End If
                ' This list has one row per distinct ActivityBillable value among active
                ' activities. Each row pairs a fixed Yes or No label with the stored number.
                Case "Activity Billable"
                    ' Both flags must be set before the SELECT is built, because their current
                    ' values are written into the statement as literal columns. If these lines
                    ' moved below the string building, the query would carry 0 while slots 2 and 3
                    ' of the returned array said -1.
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ' IIF takes its false branch when the comparison yields Null, so a NULL
                        ' ActivityBillable is labelled No here, just as the CASE form's ELSE does.
                        ' Trace: active values -1 and 0 give two rows, ('Yes (Billable Activities
                        ' Only)', -1) and ('No (Non-Billable Activities Only)', 0). Ordering by
                        ' the raw value puts the Yes row first.
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(ActivityBillable=-1,'Yes (Billable Activities Only)'," &
                            "'No (Non-Billable Activities Only)') AS [Activity Is Billable]" &
                            ",ActivityBillable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' Only active activities take part, so the list shows only the billable
                        ' states that occur among active rows.
                        ls_SqlStr &= "FROM Activity " &
                            "WHERE isInActive=0 ORDER BY ActivityBillable;"
                    Else
                        ' A simple CASE compares ActivityBillable with -1 only. Any other value,
                        ' and NULL, falls to ELSE. The raw column follows the label, so each row
                        ' carries the stored value its label stands for.
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE ActivityBillable " &
                            "WHEN -1 THEN 'Yes (Billable Activities Only)' " &
                            "ELSE 'No (Non-Billable Activities Only)' " &
                            "END AS [Activity Is Billable],ActivityBillable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "FROM Activity " &
                            "WHERE isInActive=0 ORDER BY ActivityBillable;"
                    End If

                ' Every activity group is listed, with no inactive or employee-control filter, in
                ' AGID order.
                Case "Activity Group"
                    ls_SqlStr = "SELECT AGID, AGDesc"
                    ' If pComboOrder is left at its default empty string, this text reads ",0 As
                    ' Sel,  as ComboOrder", and ComboOrder has no expression in front of it. Every
                    ' list built here therefore depends on the caller passing a value.
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM ActivityGroup ORDER BY AGID;"
                ' Both captions return every budget, ID with group description, sorted by
                ' BudgetID, with no filtering.
                Case "Budget ID", "Project Budget ID"
                    ls_SqlStr = "SELECT BudgetID, BudgetGroupDesc"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM Budget ORDER BY BudgetID;"
                ' Three captions share the client list. It has no security test and no inactive
                ' filter, so it is the same for every user and includes every client.
                Case "Client ID", "Payment Client ID", "Project Client ID"
                    ls_TableName = "Client"
                    ls_SqlStr = "SELECT ClientID, ClientCompany"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM Client ORDER BY ClientID;"
                ' This is a one-column list of the distinct zip codes in use. It is sorted as
                ' text, so a code such as 02134 sorts before 10001 by character.
                Case "Client Zip Code"
                    ls_SqlStr = "SELECT DISTINCT ClientZip"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ' NULL and empty-string zip codes are both excluded, so no blank choice is
                    ' listed.
                    ls_SqlStr &= " FROM Client WHERE ClientZip IS NOT NULL AND ClientZip <> '' ORDER BY ClientZip;"
                ' Every client group is listed by CGID and name, unfiltered.
                Case "Client Group"
                    ls_SqlStr = "SELECT CGID, CGName"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM ClientGroup ORDER BY CGID;"
                ' Five captions, including Project Manager, share one unfiltered list of every
                ' employee by EmployeeID and EmpLName. None of them goes through the
                ' employee-control test.
                Case "Employee ID", "Exp Log Employee ID", "Project Manager", "Time Entry Employee ID", "Time Expense Employee ID"
                    ls_TableName = "Employee"
                    ls_SqlStr = "SELECT EmployeeID, EmpLName"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM Employee ORDER BY EmployeeID;"
                ' Only NULL departments are filtered out. An empty-string department can still
                ' appear as a choice, unlike the zip-code and custom-field lists, which also
                ' exclude ''. The value column is aliased to [Employee Department].
                Case "Employee Department"
                    ' This list writes 0 directly for CustomValues and IsNumericValue instead of
                    ' concatenating the variables. Both variables are still 0 in this case, so
                    ' slots 2 and 3 agree with the query.
                    ls_SqlStr = "SELECT DISTINCT EmpDepartment AS [Employee Department],0 As Sel, " & pComboOrder &
                                " as ComboOrder, 0 as CustomValues, 0 as IsNumericValue " &
                                "FROM Employee WHERE EmpDepartment IS NOT NULL ORDER BY EmpDepartment;"
                ' This is a one-column list of distinct titles with NULLs removed, sorted by
                ' title. The statement has no trailing semicolon, as several others here do not,
                ' and both forms end the text.
                Case "Employee Title"
                    ls_SqlStr = "SELECT DISTINCT EmpTitle"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM Employee EmpTitle WHERE EmpTitle IS NOT NULL ORDER BY EmpTitle"
                ' Every employee group is listed by EGID and name.
                Case "Employee Group"
                    ls_SqlStr = "SELECT EGID, EGName"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM EmployeeGroup ORDER BY EGID;"
                ' This caption builds the same two queries as Exp Log Expense ID but never assigns
                ' ls_TableName. Slot 1 is therefore empty for it, while the Exp Log caption
                ' returns "Expense".
                Case "Expense ID"
                    ' The restricted expense list keys on EmployeeControl type 3, the expense
                    ' counterpart of type 2 used for activities.
                    If Not fb_SkipEmployeeControl And gb_SecurityOn And Not gs_UserID.ToUpper() = "SUPERVISOR" Then
                        ls_SqlStr = "SELECT ExpID, ExpDescription"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Expense "
                        ls_SqlStr &= " INNER JOIN EmployeeControl ON Expense.ExpID = EmployeeControl.ControlID "
                        ' The restricted expense list filters on ControlType 3 and keeps expenses
                        ' whose isInActive is NULL. The unrestricted branch below applies no
                        ' inactive filter.
                        ls_SqlStr &= " WHERE ((EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=3)) "
                        ls_SqlStr &= " AND (isInActive = 0 OR isInActive IS NULL) "
                        ls_SqlStr &= " ORDER BY ExpID "
                    Else

                        ' The unrestricted expense list has no join and no WHERE. Every expense
                        ' appears, in ExpID order.
                        ls_SqlStr = "SELECT ExpID, ExpDescription"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Expense ORDER BY ExpID;"
                    End If
                ' Every expense group is listed by XGID and name.
                Case "Expense Group"
                    ls_SqlStr = "SELECT XGID, XGName"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM ExpenseGroup ORDER BY XGID;"
                ' Values come from ExpenseLog, the logged expenses, not from the Expense master
                ' table. Only billable states that actually occur in the log are offered.
                Case "Exp Log Billable"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    ' There is no WHERE clause, so a NULL ELBillable in the log yields its own row
                    ' labelled No beside a NULL raw value. A 0 still gets a separate No row of its
                    ' own.
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(ELBillable=-1,'Yes (Billable Expenses Only)'," &
                            "'No (Non-Billable Expenses Only)') AS [Expense Is Billable]" &
                            ",ELBillable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY ELBillable;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE ELBillable " &
                            "WHEN -1 THEN 'Yes (Billable Expenses Only)' " &
                            "ELSE 'No (Non-Billable Expenses Only)' " &
                            "END AS [Expense Is Billable],ELBillable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY ELBillable;"
                    End If
                Case "Exp Log Billed"
                    li_CustomValues = -1
                    If lb_IsAccess Then
                        ' ELBilled is compared with the text 'P', so IsNumericValue stays 0 while
                        ' CustomValues is -1. Any non-NULL code other than 'P' is labelled No, and
                        ' each distinct code gets its own row.
                        ls_SqlStr = "SELECT DISTINCT " &
                        "IIF(ELBilled='P','Yes (Billed Expenses Only)'," &
                        "'No (Un-Billed Expenses Only)') AS [Expense Items Billed]" &
                        ",ELBilled"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' DESC ordering places 'P' ahead of any code that sorts before it. NULL
                        ' codes are excluded, so none of them appears with a No label.
                        ls_SqlStr &= " FROM ExpenseLog " &
                        "WHERE NOT ISNULL(ELBilled) ORDER BY ELBilled Desc;"
                    Else
                        ' The CASE form compares ELBilled with the text 'P' just as the IIF does.
                        ' Every other non-NULL code falls to ELSE and keeps its own row, because
                        ' DISTINCT includes the raw code column.
                        ls_SqlStr = "SELECT DISTINCT " &
                        "CASE ELBilled " &
                        "WHEN 'P' THEN 'Yes (Billed Expenses Only)' " &
                        "ELSE 'No (Un-Billed Expenses Only)' " &
                        "END AS [Expense Items Billed],ELBilled"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog WHERE ELBilled IS NOT NULL ORDER BY ELBilled Desc;"
                    End If
                ' This caption sets table name "Expense". It then chooses between the same
                ' restricted (type 3) and unrestricted expense queries as the Expense ID caption.
                Case "Exp Log Expense ID"
                    ls_TableName = "Expense"
                    If Not fb_SkipEmployeeControl And gb_SecurityOn And
                                Not gs_UserID.ToUpper() = "SUPERVISOR" Then
                        ls_SqlStr = "SELECT ExpID, ExpDescription"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "FROM Expense "
                        ls_SqlStr &= " INNER JOIN EmployeeControl ON Expense.ExpID = EmployeeControl.ControlID "
                        ls_SqlStr &= " WHERE ((EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=3)) "
                        ls_SqlStr &= " AND (isInActive = 0 OR isInActive IS NULL) "
                        ls_SqlStr &= " ORDER BY ExpID "
                    Else
                        ls_SqlStr = "SELECT ExpID, ExpDescription"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "FROM Expense ORDER BY ExpID;"
                    End If

                ' Only IsNumericValue is raised, because the value column is the raw flag and not
                ' a computed label, so CustomValues stays 0.
                Case "Exp Log Flag 1"
                    li_IsNumericValue = -1
                    ' Flag values are listed as numbers, with NULLs removed. There is no ORDER BY,
                    ' so their order is whatever the database returns.
                    ls_SqlStr = "SELECT DISTINCT ELFlag1"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM ExpenseLog WHERE ELFlag1 IS NOT NULL;"
                ' This is the second expense-log flag, with the same NULL filter and no ordering
                ' as Flag 1.
                Case "Exp Log Flag 2"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT ELFlag2"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM ExpenseLog WHERE ELFlag2 IS NOT NULL;"
                ' This is the third expense-log flag, built the same way.
                Case "Exp Log Flag 3"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT ELFlag3"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM ExpenseLog WHERE ELFlag3 IS NOT NULL;"

                ' The Posted list reads ELPosted from ExpenseLog. There is no WHERE clause, so
                ' NULL postings get their own No row.
                Case "Exp Log Posted"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(ELPosted=-1,'Yes (Posted Expenses Only)'," &
                            "'No (Un-Posted Expenses Only)') AS [Expense Is Posted]" &
                            ",ELPosted"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY ELPosted;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE ELPosted " &
                            "WHEN -1 THEN 'Yes (Posted Expenses Only)' " &
                            "ELSE 'No (Un-Posted Expenses Only)' " &
                            "END AS [Expense Is Posted],ELPosted"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY ELPosted;"
                    End If
                ' Six captions share the project list and return table name "Project". The
                ' restricted branch keys on EmployeeControl type 1.
                Case "Exp Log Project ID", "Project ID", "Time Entry Project ID", "Transaction Project ID", "Project ID (PC)", "Time Expense Project ID"
                    ls_TableName = "Project"

                    If Not fb_SkipEmployeeControl And gb_SecurityOn And
                         Not gs_UserID.ToUpper() = "SUPERVISOR" Then
                        ' Neither project branch filters on status or an inactive flag, so a
                        ' project appears as long as the user holds a matching type 1 row, or
                        ' always when control is off.
                        ls_SqlStr = "SELECT ProjectID, ProjectName "
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "FROM Project INNER JOIN EmployeeControl ON Project.ProjectID = EmployeeControl.ControlID "
                        ' This branch has no DISTINCT and no ORDER BY. A project is listed once
                        ' for each EmployeeControl row that matches the user with type 1, in
                        ' whatever order the database returns.
                        ls_SqlStr &= " WHERE (EmployeeControl.EmployeeID='" & Replace(gs_UserID, "'", "''") & "') AND (EmployeeControl.ControlType=1) "
                    Else
                        ' The unrestricted list returns every project in ProjectID order.
                        ls_SqlStr = "SELECT ProjectID, ProjectName"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Project ORDER BY ProjectID;"
                    End If
                Case "Parent Project ID"
                    ' ParentProjectID comes from the outer Project row and ProjectName from Q.
                    ' Each row therefore shows a parent's ID with the parent's own name, not the
                    ' child's.
                    ls_SqlStr = "Select DISTINCT ParentProjectID,Q.ProjectName"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ' The subquery Q is a second copy of Project, used to fetch the parent's name.
                    ' A project whose ParentProjectID matches no ProjectID is dropped by the inner
                    ' join, and DISTINCT lists each parent once.
                    ls_SqlStr &= " FROM Project INNER JOIN (Select ProjectID,ProjectName FROM Project ) AS Q ON Project.ParentProjectID=Q.ProjectID WHERE ProjectIsPhase IS NOT NULL OR ProjectIsPhase = 0 ;"
                ' Both captions return fee schedules by FSID and name.
                Case "Fee Schedule ID", "Project Fee Schedule"
                    ls_SqlStr = "SELECT FSID, FSName"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ' Fee schedules with a NULL status are treated like 'Active' and listed; any
                    ' other status text is left out.
                    ls_SqlStr &= " FROM FeeSchedule  WHERE (status IS NULL OR status = 'Active') ORDER BY FSID;"

                ' Every payment is listed, with no filter and no security test, in PayID order.
                Case "Payment ID"
                    ' The second column of this list is ClientID, not a description, so each
                    ' payment shows its client.
                    ls_SqlStr = "SELECT PayID, ClientID"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM Payment ORDER BY PayID;"
                ' The retainer flag is read from Payment. There is no WHERE clause, so a NULL
                ' PayRetainer appears as a No row of its own.
                Case "Payment Retainer"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(PayRetainer=-1,'Yes (Retainer Payments Only)'," &
                            "'No (Non-Retainer Payments Only)') AS [Payment Is Retainer]" &
                            ",PayRetainer"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Payment ORDER BY PayRetainer;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE PayRetainer " &
                            "WHEN -1 THEN 'Yes (Retainer Payments Only)' " &
                            "ELSE 'No (Non-Retainer Payments Only)' " &
                            "END AS [Payment Is Retainer],PayRetainer"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Payment ORDER BY PayRetainer;"
                    End If

                ' This lists the distinct contract types used by projects, with NULL removed. An
                ' empty-string type is not excluded.
                Case "Project Contract Type"
                    ls_SqlStr = "SELECT DISTINCT ProjectConType"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM Project WHERE ProjectConType IS NOT NULL ORDER BY ProjectConType;"
                ' This lists the distinct project status texts in use, with NULL removed, sorted
                ' as text.
                Case "Project Status"
                    ls_SqlStr = "SELECT DISTINCT ProjectStatus"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM Project WHERE ProjectStatus IS NOT NULL ORDER BY ProjectStatus;"
                ' Every project group is listed by PGID and name.
                Case "Project Group"
                    ls_SqlStr = "SELECT PGID, PGName"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM ProjectGroup ORDER BY PGID;"
                ' The Reimbursable flag is read from ExpenseLog, even though the caption says Time
                ' Expense. There is no NULL filter.
                Case "Time Expense Reimbursable"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(Reimbursable=-1,'Yes (Reimbursable Expenses Only)'," &
                           "'No (Non-Reimbursable Expenses Only)') AS [Expense Is Reimbursable]" &
                           ",Reimbursable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY Reimbursable;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE Reimbursable " &
                            "WHEN -1 THEN 'Yes (Reimbursable Expenses Only)' " &
                            "ELSE 'No (Non-Reimbursable Expenses Only)' " &
                            "END AS [Expense Is Reimbursable],Reimbursable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY Reimbursable;"
                    End If
                ' This reads TEBill from TimeEntry. The Time Expense Billable case below reads a
                ' column of the same name from TimeExpense, with different label texts.
                Case "Time Entry Bill"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(TEBill=-1,'Yes (Billable Time Entries Only)'," &
                           "'No (Non-Billable Time Entries Only)') AS [TimeEntries Billable]" &
                           ",TEBill"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry ORDER BY TEBill;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEBill " &
                            "WHEN -1 THEN 'Yes (Billable Time Entries Only)' " &
                            "ELSE 'No (Non-Billable Time Entries Only)' " &
                            "END AS [TimeEntries Billable],TEBill"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry ORDER BY TEBill;"
                    End If
                ' The same TEBill column name as Time Entry Bill, but taken from TimeExpense, with
                ' labels that say Time Expense.
                Case "Time Expense Billable"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(TEBill=-1,'Yes (Billable Time Expense Only)'," &
                           "'No (Non-Billable Time Expense Only)') AS [TimeExpense Billable]" &
                           ",TEBill"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense ORDER BY TEBill;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEBill " &
                            "WHEN -1 THEN 'Yes (Billable Time Expense Only)' " &
                            "ELSE 'No (Non-Billable Time Expense Only)' " &
                            "END AS [TimeExpense Billable],TEBill"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense ORDER BY TEBill;"
                    End If
                ' The paid state comes from ELPaid in ExpenseLog. There is no WHERE clause, so
                ' NULLs appear as No.
                Case "Expense Paid to Employee"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(ELPaid=-1,'Yes (Expenses Paid)'," &
                           "'No (Expenses Not Paid)') AS [Expense Paid]" &
                           ",ELPaid"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY ELPaid;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                         "CASE ELPaid " &
                         "WHEN -1 THEN 'Yes (Expenses Paid)' " &
                         "ELSE 'No (Expenses Not Paid)' " &
                         "END AS [Expense Paid],ELPaid"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog ORDER BY ELPaid;"
                    End If

                ' The labels here are a bare Yes and No, not the longer phrasing other flag lists
                ' use.
                Case "Expense is Product"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(IsProduct=-1,'Yes','No') AS [Expense Is Product]" &
                            ",IsProduct"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' NOT ISNULL(x) uses Jet's one-argument IsNull function. The other branch
                        ' writes IS NOT NULL because SQL Server's ISNULL takes two arguments.
                        ls_SqlStr &= " FROM ExpenseLog " &
                            "WHERE NOT ISNULL(IsProduct) ORDER BY IsProduct"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                         "CASE IsProduct " &
                         "WHEN -1 THEN 'Yes' " &
                         "ELSE 'No' " &
                         "END AS [Expense Is Product],IsProduct"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM ExpenseLog " &
                            "WHERE IsProduct IS NOT NULL ORDER BY IsProduct"
                    End If

                ' This reads ExpBillable from the Expense master table, restricted to active
                ' expenses. Exp Log Billable, by contrast, reads the logged values.
                Case "Expense Billable"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(ExpBillable=-1,'Yes (Billable Expenses Only)'," &
                           "'No (Non-Billable Expenses Only)') AS [Expense Is Billable]" &
                           ",ExpBillable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' Only active expenses are considered, so the list shows only the billable
                        ' states present among active expenses.
                        ls_SqlStr &= " FROM Expense WHERE isInActive=0 ORDER BY ExpBillable;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE ExpBillable " &
                            "WHEN -1 THEN 'Yes (Billable Expenses Only)' " &
                            "ELSE 'No (Non-Billable Expenses Only)' " &
                            "END AS [Expense Is Billable],ExpBillable"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Expense WHERE isInActive=0 ORDER BY ExpBillable;"
                    End If

                ' Bill status is a text code, so the list shows one row per distinct non-NULL
                ' code. Only 'P' is labelled Billed.
                Case "Time Entry Bill Status"
                    li_CustomValues = -1
                    If lb_IsAccess Then
                        ' TEBillStatus is text, so only CustomValues is raised. 'P' is the only
                        ' code labelled Billed, and every other non-NULL code shows as Un-Billed,
                        ' one row per distinct code.
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(TEBillStatus='P','Billed Time Entries Only'," &
                           "'Un-Billed Time Entries Only') AS [TimeEntries Bill Status]" &
                           ",TEBillStatus"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' DESC ordering here mirrors Exp Log Billed, so the 'P' row comes ahead of
                        ' any code that sorts before it.
                        ls_SqlStr &= " FROM TimeEntry " &
                            "WHERE NOT ISNULL(TEBillStatus) ORDER BY TEBillStatus DESC;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEBillStatus " &
                            "WHEN 'P' THEN 'Billed Time Entries Only' " &
                            "ELSE 'Un-Billed Time Entries Only' " &
                            "END AS [TimeEntries Bill Status],TEBillStatus"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry WHERE TEBillStatus IS NOT NULL ORDER BY TEBillStatus DESC;"
                    End If

                ' Bill status read from TimeExpense. The labels use the text Time&Expense.
                Case "Time Expense Bill Status"
                    li_CustomValues = -1
                    If lb_IsAccess Then
                        ' The same 'P' rule applies here, read from TimeExpense rather than
                        ' TimeEntry, with IsNumericValue left at 0.
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(TEBillStatus='P','Billed Time&Expense Only'," &
                            "'Un-Billed Time&Expense Only') AS [TimeExpense Bill Status]" &
                            ",TEBillStatus"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense " &
                            "WHERE NOT ISNULL(TEBillStatus) ORDER BY TEBillStatus DESC;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEBillStatus " &
                            "WHEN 'P' THEN 'Billed Time&Expense Only' " &
                            "ELSE 'Un-Billed Time&Expense Only' " &
                            "END AS [TimeExpense Bill Status],TEBillStatus"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense WHERE TEBillStatus IS NOT NULL ORDER BY TEBillStatus DESC;"
                    End If


                ' Extra work comes from TimeEntry, with NULLs excluded in both branches. The -1
                ' row is ordered before 0.
                Case "Time Entry Extra Work"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(TEXtraWork=-1,'Yes (Time Entry Extra Time Only)'," &
                            "'No (Time Entry Regular Time Only)') AS [Time Entry Type]" &
                            ",TExtraWork"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry " &
                        "WHERE NOT ISNULL(TEXtraWork) ORDER BY TExtrawork;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEXtraWork " &
                            "WHEN -1 THEN 'Yes (Time Entry Extra Time Only)' " &
                            "ELSE 'No (Time Entry Regular Time Only)' " &
                            "END AS [Time Entry Type],TExtraWork"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry WHERE TEXtraWork IS NOT NULL ORDER BY TExtrawork;"
                    End If

                ' IsSub is read from TimeExpense. -1 is labelled as vendor entries and every other
                ' non-NULL value as employee entries.
                Case "Time Expense is Vendor"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                          "IIF(IsSub=-1,'Yes (Vendor Entries Only)'," &
                          "'No (Employee Entries Only)') AS [TimeExpense Type]" &
                          ",IsSub"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense " &
                        "WHERE NOT ISNULL(IsSub) ORDER BY IsSub;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE IsSub " &
                            "WHEN -1 THEN 'Yes (Vendor Entries Only)' " &
                            "ELSE 'No (Employee Entries Only)' " &
                            "END AS [TimeExpense Type],IsSub"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense WHERE IsSub IS NOT NULL ORDER BY IsSub;"
                    End If

                ' The same TEXtraWork flag as Time Entry Extra Work, but read from TimeExpense,
                ' with shorter label texts.
                Case "Time Expense Extra"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                         "IIF(TEXtraWork=-1,'Yes (Extra Time Only)'," &
                         "'No (Regular Time Only)') AS [Time Expense Type]" &
                            ",TExtraWork"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense " &
                        "WHERE NOT ISNULL(TEXtraWork) ORDER BY TExtrawork;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEXtraWork " &
                            "WHEN -1 THEN 'Yes (Extra Time Only)' " &
                            "ELSE 'No (Regular Time Only)' " &
                            "END AS [Time Expense Type],TExtraWork"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense WHERE TEXtraWork IS NOT NULL ORDER BY TExtrawork;"
                    End If

                ' Although the caption names Time Expense, both branches read TEMemoExists from
                ' TimeEntry.
                Case "Time Expense Memo Exists"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                            "IIF(TEMemoExists=-1,'Yes (Entries with memo Only)'," &
                            "'No (Entries without memo Only)') AS [TimeEntry Memo]" &
                            ",TEMemoExists"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry " &
                        "WHERE NOT ISNULL(TEMemoExists) ORDER BY TEMemoExists;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEMemoExists " &
                            "WHEN -1 THEN 'Yes (Entries with memo Only)' " &
                            "ELSE 'No (Entries without memo Only)' " &
                            "END  AS [TimeEntry Memo],TEMemoExists"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry WHERE TEMemoExists IS NOT NULL ORDER BY TEMemoExists;"
                    End If

                ' This list has no isInActive=0 filter, because the inactive flag itself is the
                ' value offered. Active and inactive expenses both contribute a row.
                Case "Expense Is Inactive"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(IsInActive=-1,'Yes (Inactive Expenses Only)'," &
                           "'No (Active Expenses Only)') AS [Expense Status]" &
                           ",IsInActive"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Expense " &
                        "WHERE NOT ISNULL(IsInActive) ORDER BY IsInActive;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE IsInActive " &
                            "WHEN -1 THEN 'Yes (Inactive Expenses Only)' " &
                            "ELSE 'No (Active Expenses Only)' " &
                            "END AS [Expense Status],IsInActive"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Expense WHERE IsInActive IS NOT NULL ORDER BY IsInActive;"
                    End If

                ' Likewise for Activity: both states appear, ordered with -1 (inactive) before 0.
                Case "Activity Is Inactive"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(IsInActive=-1,'Yes (Inactive Activities Only)'," &
                           "'No (Active Activities Only)') AS [Activity Status]" &
                           ",IsInActive"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Activity " &
                        "WHERE NOT ISNULL(IsInActive) ORDER BY IsInActive;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            " CASE IsInActive " &
                             "WHEN -1 THEN 'Yes (Inactive Activities Only)' " &
                             "ELSE 'No (Active Activities Only)' " &
                             "END AS [Activity Status],IsInActive"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM Activity WHERE IsInActive IS NOT NULL ORDER BY IsInActive;"
                    End If


                ' Numeric time-entry flag values with NULLs removed. CustomValues stays 0 because
                ' no label is computed.
                Case "Time Entry Flag 1"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT TEFlag1"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TimeEntry WHERE TEFlag1 IS NOT NULL;"
                ' This is the second time-entry flag, built the same way as Flag 1.
                Case "Time Entry Flag 2"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT TEFlag2"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TimeEntry WHERE TEFlag2 IS NOT NULL;"
                ' This is the third time-entry flag, built the same way.
                Case "Time Entry Flag 3"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT TEFlag3"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TimeEntry WHERE TEFlag3 IS NOT NULL;"

                ' The same TEFlag column names as the Time Entry flags, but read from TimeExpense.
                Case "Time Expense Flag 1"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT TEFlag1"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TimeExpense WHERE TEFlag1 IS NOT NULL;"
                ' This is the second time-expense flag, from TimeExpense.
                Case "Time Expense Flag 2"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT TEFlag2"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TimeExpense WHERE TEFlag2 IS NOT NULL;"
                ' This is the third time-expense flag, from TimeExpense.
                Case "Time Expense Flag 3"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT TEFlag3"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TimeExpense WHERE TEFlag3 IS NOT NULL;"

                ' ApprovalStatus is a numeric code, so both flags are raised. Codes 0 to 4 map to
                ' fixed labels, in the same order in both branches.
                Case "Time Expense Approval Status"
                    li_CustomValues = -1
                    li_IsNumericValue = -1

                    If lb_IsAccess Then
                        ' Switch returns NULL when ApprovalStatus is outside 0 to 4. Such values
                        ' are still listed, with an empty label, because only NULL statuses are
                        ' filtered out.
                        ls_SqlStr = "SELECT DISTINCT " &
                            "Switch(ApprovalStatus=0,'No Status'," &
                            "ApprovalStatus=1,'Submitted'," &
                            "ApprovalStatus=2,'Approved'," &
                            "ApprovalStatus=3,'Forwaded'," &
                            "ApprovalStatus=4,'Rejected')"
                        ls_SqlStr &= " AS [TimeExpense Approval Status],ApprovalStatus"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                     " as ComboOrder, " & li_CustomValues &
                                     " as CustomValues, " & li_IsNumericValue &
                                     " as IsNumericValue "
                        ' Rows with a NULL ApprovalStatus are excluded. Every remaining status
                        ' value appears once, paired with its label.
                        ls_SqlStr &= " FROM TimeExpense WHERE (ApprovalStatus Is Not NULL) "
                        ' The Jet branch sorts by code, 0 first. The CASE branch below has no
                        ' ORDER BY, so its row order is left to the database.
                        ls_SqlStr &= "ORDER BY ApprovalStatus;"
                    Else
                        ' The CASE has no ELSE, so a status outside 0 to 4 gets a NULL label,
                        ' matching the Switch form above.
                        ls_SqlStr = "Select DISTINCT " &
                                    "CASE ApprovalStatus "
                        ls_SqlStr &= "WHEN 0 THEN 'No Status' "
                        ls_SqlStr &= "WHEN 1 THEN 'Submitted' "
                        ls_SqlStr &= "WHEN 2 THEN 'Approved' "
                        ls_SqlStr &= "WHEN 3 THEN 'Forwaded' "
                        ls_SqlStr &= "WHEN 4 THEN 'Rejected' "
                        ls_SqlStr &= "END "
                        ls_SqlStr &= "AS [TimeExpense Approval Status],ApprovalStatus"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                     " as ComboOrder, " & li_CustomValues &
                                     " as CustomValues, " & li_IsNumericValue &
                                     " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense WHERE (ApprovalStatus Is Not NULL)"
                    End If


                ' The overtime flag TEOT is read from TimeEntry, with NULLs excluded and -1
                ' ordered first.
                Case "Time Entry OT"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(TEOT=-1,'Yes (Over Time Only)'," &
                           "'No (Regular Time Only)') AS [TimeEntry Type]" &
                           ",TEOT"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry " &
                        "WHERE NOT ISNULL(TEOT) ORDER BY TEOT;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                         "CASE TEOT " &
                         "WHEN -1 THEN 'Yes (Over Time Only)' " &
                         "ELSE 'No (Regular Time Only)' " &
                         "END AS [TimeEntry Type],TEOT"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeEntry WHERE TEOT IS NOT NULL ORDER BY TEOT;"
                    End If


                ' The same TEOT flag and labels, read from TimeExpense, with the label column
                ' named [TimeExpense Type].
                Case "Time Expense Overtime"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                         "IIF(TEOT=-1,'Yes (Over Time Only)'," &
                         "'No (Regular Time Only)') AS [TimeExpense Type]" &
                            ",TEOT"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense " &
                        "WHERE NOT ISNULL(TEOT) ORDER BY TEOT;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEOT " &
                            "WHEN -1 THEN 'Yes (Over Time Only)' " &
                            "ELSE 'No (Regular Time Only)' " &
                            "END AS [TimeExpense Type],TEOT"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= " FROM TimeExpense WHERE TEOT IS NOT NULL ORDER BY TEOT;"
                    End If


                ' The Jet branch here writes IS NOT NULL rather than NOT ISNULL(). Jet accepts
                ' both, so the two branches share the same filter text.
                Case "Time Entry Posted"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(TEPosted=-1,'Yes (Posted Time Entries Only)'," &
                           "'No (Un-Posted Time Entries Only)') AS [Time Entries Posted Status]" &
                           ",TEPosted"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "  FROM TimeEntry " &
                        "WHERE TEPosted IS NOT NULL ORDER BY TEPOSTED;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEPosted " &
                            "WHEN -1 THEN 'Yes (Posted Time Entries Only)' " &
                            "ELSE 'No (Un-Posted Time Entries Only)' " &
                            "END AS [Time Entries Posted Status],TEPosted"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "  FROM TimeEntry WHERE TEPosted IS NOT NULL ORDER BY TEPOSTED;"
                    End If

                ' This is built like Time Entry Posted but reads TimeExpense.
                Case "Time Expense Approved"
                    li_CustomValues = -1
                    li_IsNumericValue = -1
                    If lb_IsAccess Then
                        ' The Approved state for this list is read from TEPosted of TimeExpense,
                        ' with -1 as Yes.
                        ls_SqlStr = "SELECT DISTINCT " &
                           "IIF(TEPosted=-1,'Yes (Approved Time & Expense Only)'," &
                           "'No (Un-Approved Time & Expense Only)') AS [TimeExpense Approved Status]" &
                           ",TEPosted"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "  FROM TimeExpense " &
                        "WHERE TEPosted IS NOT NULL ORDER BY TEPOSTED;"
                    Else
                        ls_SqlStr = "SELECT DISTINCT " &
                            "CASE TEPosted " &
                            "WHEN -1 THEN 'Yes (Approved Time & Expense Only)' " &
                            "ELSE 'No (Un-Approved Time & Expense Only)' " &
                            "END AS [TimeExpense Approved Status],TEPosted"
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "  FROM TimeExpense WHERE TEPosted IS NOT NULL ORDER BY TEPOSTED;"
                    End If

                ' Distinct invoice numbers recorded in TransactionTable, NULL excluded, in
                ' TransactionInvNum order.
                Case "Transaction Inv Num"
                    ls_SqlStr = "SELECT DISTINCT TransactionInvNum"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TransactionTable WHERE TransactionInvNum IS NOT NULL ORDER BY TransactionInvNum;"
                ' Distinct PayID values that appear in TransactionTable. This list is drawn from
                ' transactions, unlike Payment ID, which reads the Payment table.
                Case "Transaction Pay ID"
                    ls_SqlStr = "SELECT DISTINCT PayID"
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM TransactionTable WHERE PayID IS NOT NULL ORDER BY PayID;"
                ' Both flags stay 0 for the custom-field lists, because the value column is the
                ' raw text and no label is computed.
                Case "Employee Custom1", "Employee Custom2", "Employee Custom3", "Employee Custom4", "Employee Custom5"
                    ' The column name is the prefix plus the last character of pCombo, so
                    ' "Employee Custom3" reads EmpOther3. Only the five listed captions reach this
                    ' line, so only EmpOther1 to EmpOther5 can be built.
                    labelFieldName = "EmpOther" & pCombo.Substring(pCombo.Length - 1, 1)
                    ' The derived column name goes into the select list without quoting. Only the
                    ' captions accepted by this Case can shape it, so the text built here is
                    ' limited to the five EmpOther names.
                    ls_SqlStr = "SELECT DISTINCT " & labelFieldName & " "
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM Employee "
                    ' Both NULL and empty-string values are excluded, so blank custom entries
                    ' never appear as choices.
                    ls_SqlStr &= "WHERE (" & labelFieldName & " IS NOT NULL) "
                    ls_SqlStr &= "AND (" & labelFieldName & " <> '');"
                Case "Client Custom1", "Client Custom2", "Client Custom3", "Client Custom4", "Client Custom5"
                    ' Same derivation as the employee fields: "Client Custom5" reads ClientOther5.
                    labelFieldName = "ClientOther" & pCombo.Substring(pCombo.Length - 1, 1)
                    ' The empty string appended here adds nothing. The next piece begins with a
                    ' comma, so the column name and ",0 As Sel" still join correctly.
                    ls_SqlStr = "SELECT DISTINCT " & labelFieldName & ""
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= " FROM Client "
                    ls_SqlStr &= "WHERE (" & labelFieldName & " IS NOT NULL) "
                    ls_SqlStr &= "AND (" & labelFieldName & " <> '');"
                Case "Project Custom1", "Project Custom2", "Project Custom3", "Project Custom4", "Project Custom5", "Project Custom6", "Project Custom7"
                    ' Project custom fields go up to 7, so "Project Custom7" reads ProjectOther7.
                    ' The single trailing digit is what keeps Substring(Length - 1, 1) correct.
                    labelFieldName = "ProjectOther" & pCombo.Substring(pCombo.Length - 1, 1)
                    ' None of the three custom-field lists has an ORDER BY, so values come back in
                    ' whatever order the database chooses.
                    ls_SqlStr = "SELECT DISTINCT " & labelFieldName & " "
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM Project "
                    ls_SqlStr &= "WHERE (" & labelFieldName & " IS NOT NULL) "
                    ls_SqlStr &= "AND (" & labelFieldName & " <> '');"
                ' Payment methods are stored as one-character text codes. The list pairs each
                ' distinct code with a readable name.
                Case "Payment Method"
                    li_CustomValues = -1
                    If lb_IsAccess Then
                        ' PayMethod is compared as text ('1' through '9' and 'A'), which is why
                        ' IsNumericValue stays 0. Switch returns NULL for any code it does not
                        ' list, so such codes appear with an empty label next to their raw value.
                        ls_SqlStr = "Select DISTINCT SWITCH(PayMethod='1','Check',PayMethod='2','Cash',PayMethod='3','Credit'," &
                                    "PayMethod='4','Write-Off',PayMethod='5','Other',"
                        ls_SqlStr &= "PayMethod='6','Debit',PayMethod='7','Credit-Card',PayMethod='8','EFT'," &
                                    "PayMethod='9','Money-Order',PayMethod='A','Used-Retainer') As  PaymentMethod,PayMethod "
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ' There is no WHERE clause, so a NULL PayMethod makes every Switch
                        ' condition Null. Switch then returns Null, and the row shows an empty
                        ' label with a NULL code. Neither branch sorts.
                        ls_SqlStr &= "FROM Payment "
                    Else
                        ' A CASE with no ELSE yields NULL for an unlisted code. With no WHERE
                        ' clause, a NULL PayMethod also produces its own row.
                        ls_SqlStr = "Select DISTINCT " &
                           "CASE PayMethod "
                        ls_SqlStr &= "WHEN '1' THEN 'Check' "
                        ls_SqlStr &= "WHEN '2' THEN 'Cash' "
                        ls_SqlStr &= "WHEN '3' THEN 'Credit' "
                        ls_SqlStr &= "WHEN '4' THEN 'Write-Off' "
                        ls_SqlStr &= "WHEN '5' THEN 'Other' "
                        ls_SqlStr &= "WHEN '6' THEN 'Debit' "
                        ls_SqlStr &= "WHEN '7' THEN 'Credit-Card' "
                        ls_SqlStr &= "WHEN '8' THEN 'EFT' "
                        ls_SqlStr &= "WHEN '9' THEN 'Money-Order' "
                        ls_SqlStr &= "WHEN 'A' THEN 'Used-Retainer' "
                        ls_SqlStr &= "END "
                        ls_SqlStr &= "As  PaymentMethod,PayMethod "
                        ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                    " as ComboOrder, " & li_CustomValues &
                                    " as CustomValues, " & li_IsNumericValue &
                                    " as IsNumericValue "
                        ls_SqlStr &= "FROM Payment"
                    End If


                ' Only IsNumericValue is raised for the rate lists. The raw rate is the value
                ' column.
                Case "Time Expense Bill Rate"
                    li_IsNumericValue = -1
                    ' Rates are flagged numeric and sorted by value, so 7.5 comes before 10
                    ' instead of following text order.
                    ls_SqlStr = "SELECT DISTINCT TEBillRate "
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM TimeExpense WHERE TEBillRate IS NOT NULL ORDER BY TEBillRate;"
                ' This is the cost-rate counterpart of the bill-rate list, read from TECostRate in
                ' TimeExpense with the same NULL filter and numeric ordering.
                Case "Time Expense Cost Rate"
                    li_IsNumericValue = -1
                    ls_SqlStr = "SELECT DISTINCT TECostRate "
                    ls_SqlStr &= ",0 As Sel, " & pComboOrder &
                                " as ComboOrder, " & li_CustomValues &
                                " as CustomValues, " & li_IsNumericValue &
                                " as IsNumericValue "
                    ls_SqlStr &= "FROM TimeExpense WHERE TECostRate IS NOT NULL ORDER BY TECostRate;"
            End Select

            ' The array is filled even when no Case matched. The caller then gets an empty SQL
            ' string, an empty table name and "0" in both flag slots, not Nothing.
            ls_ReturnArray(0) = ls_SqlStr
            ls_ReturnArray(1) = ls_TableName
            ' The Integer flags are stored in a String array, so callers read "-1" or "0" here.
            ' Because the same variables were concatenated into the query, slot 2 always matches
            ' the CustomValues column, and slot 3 always matches the IsNumericValue column.
            ls_ReturnArray(2) = li_CustomValues
            ls_ReturnArray(3) = li_IsNumericValue

            ' The result is set through the function name, not by Return, and this is the last
            ' statement in the Try. Any exception before it skips the assignment, which is how a
            ' failure surfaces as Nothing.
            fp_SetSQL = ls_ReturnArray
        Catch ex As Exception

        End Try
    End Function

End Class
