' Fills the paired "from" and "to" range combos of a report filter with candidate values for
' whichever field a field combo currently shows. The field's display text picks one of three
' sources: a SQL query run through OLE DB, a two-row Yes/No style table built in memory, or a
' fixed payment-method table. Some queries can be limited to the current user's assigned records
' by joining EmployeeControl and binding gs_UserID to each ? placeholder. The field combo's name
' then picks which From/To pair to rebind. Both combos get the same table, member names, column
' captions and drop-down widths.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.Windows.Forms

Partial Public Class frmReports
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' comboname's Text gives the selected field, which picks the list source, and its Name gives
	''' which From/To pair to load. Every Case only sets local settings and at most one table. The
	''' shared code after the Select does all binding, so a new field needs only a new Case that
	''' sets the same variables.
	''' </summary>
	Private Sub fp_FillCombos(ByRef comboname As UltraCombo)
		
		' Column used as ValueMember. For queried lists it is also the DisplayMember, so it must
		' match a column name or alias that the query returns.
		Dim DisplayHeader As String
		' Caption for the second grid column. It is only used when FieldType is -1.
		Dim fmt As String
		' -1 means a two-column list (code plus description) with the second column shown and a
		' fixed 220 drop-down width. 0 means one visible column sized to the combo's own width.
		Dim FieldType As Short
		Dim FieldFormat As Short
		' Set only for the employee lists, whose query returns a "Sub" column that is then shown
		' as a checkbox.
		Dim SubTotal As Boolean
		' Holds the in-memory two-row tables: text in column 0, stored code in column 1.
		Dim rsData As DataTable
		' Holds the in-memory payment-method table. It is checked before rsData when the list
		' source is chosen.
		Dim TempData As DataTable
		' The table finally bound to both range combos, whichever source it came from.
		Dim ListData As DataTable
		Dim DropBoxFrom As UltraCombo
		Dim DropBoxTo As UltraCombo
		Dim SearchStr As String
		Dim ColName As String
		Dim EmpField As String
		Dim ClientField As String
		Dim ProjectField As String
		' Number of ? placeholders in SearchStr. It stays 0 unless a user-restricted query is
		' chosen, and the fill loop adds that many gs_UserID parameters.
		Dim UserParams As Short
		Dim ParamIndex As Short
		
		Dim aRow As DataRow
		Dim PayRow As DataRow
		'comboname is passed by reference still holding the name
		'of the combo box requesting the list
		Dim TagData As String
		
		' A blank field selection leaves the range combos unchanged.
		If comboname.Text.Trim = "" Then Exit Sub
		If comboname.Value Is Nothing Then Exit Sub 'This should NEVER happen, but just in case
		
		' Any runtime error from here on jumps to GetComboListError, skipping the rest of the
		' binding.
		On Error GoTo GetComboListError
		
		rsData = New DataTable
		TempData = New DataTable
		' Text is compared exactly, including case and spacing, so a label with no matching Case
		' leaves every setting at its default and falls through to a query with an empty
		' SearchStr.
		Select Case comboname.Text
			Case "Time Expense Item"
				' The restricted list applies only when the employee-control skip is off, security
				' is on, and the user ID is not SUPERVISOR in any letter case. ToUpper makes the
				' comparison case-insensitive.
				If fb_SkipEmployeeControl = False And gb_SecurityOn = True And Not (gs_UserID.ToUpper = "SUPERVISOR") Then
					' The UNION has one placeholder in each half, so UserParams is 2. ControlType
					' 2 marks activity rows and 3 marks expense rows in EmployeeControl. The
					' second column keeps the name ActivityDescription.
					SearchStr = "SELECT ActivityID as ID, ActivityDescription FROM Activity "
					SearchStr = SearchStr & " INNER JOIN EmployeeControl ON Activity.ActivityID = EmployeeControl.ControlID "
					SearchStr = SearchStr & " WHERE ((EmployeeControl.EmployeeID=?) AND (EmployeeControl.ControlType=2)) "
					SearchStr = SearchStr & " AND (isInActive = 0 OR isInActive IS NULL) "
					SearchStr = SearchStr & " UNION "
					SearchStr = SearchStr & "SELECT ExpID as ID, ExpDescription FROM Expense "
					SearchStr = SearchStr & " INNER JOIN EmployeeControl ON Expense.ExpID = EmployeeControl.ControlID "
					SearchStr = SearchStr & " WHERE ((EmployeeControl.EmployeeID=?) AND (EmployeeControl.ControlType=3)) "
					SearchStr = SearchStr & " AND (isInActive = 0 OR isInActive IS NULL) "
					SearchStr = SearchStr & " ORDER BY ID;"
					UserParams = 2
				Else
					' Both halves alias to ID and Description, so DisplayHeader "ID" matches
					' either branch.
					SearchStr = "SELECT ActivityID as ID, ActivityDescription as Description FROM Activity WHERE (isInActive=0 OR isInActive IS NULL) "
					SearchStr = SearchStr & "UNION "
					SearchStr = SearchStr & "SELECT ExpID AS ID, ExpDescription as Description FROM Expense WHERE (isInActive=0 OR isInActive IS NULL) ORDER BY ID;"
				End If
				
				DisplayHeader = "ID"
				TagData = "Description"
				ColName = "ID"
				fmt = "Description"
				FieldType = -1
			Case "Activity ID", "Time Entry Activity ID"
				If fb_SkipEmployeeControl = False And gb_SecurityOn = True And Not (gs_UserID.ToUpper = "SUPERVISOR") Then
					SearchStr = "SELECT ActivityID, ActivityDescription FROM Activity "
					SearchStr = SearchStr & " INNER JOIN EmployeeControl ON Activity.ActivityID = EmployeeControl.ControlID "
					SearchStr = SearchStr & " WHERE ((EmployeeControl.EmployeeID=?) AND (EmployeeControl.ControlType=2)) "
					SearchStr = SearchStr & " AND (isInActive = 0 OR isInActive IS NULL) "
					SearchStr = SearchStr & " ORDER BY ActivityID "
					UserParams = 1
				Else
					SearchStr = "SELECT ActivityID, ActivityDescription FROM Activity WHERE (isInActive=0 OR isInActive IS NULL) ORDER BY ActivityID;"
				End If
				
				DisplayHeader = "ActivityID"
				TagData = "ActivityDescription"
				ColName = "Activity ID"
				fmt = "Activity Description"
				FieldType = -1
			Case "Activity Billable"
				' Boolean fields store -1 for true and 0 for false, held here as strings. Binding
				' later shows BoolText and stores BoolDBvalue, so the user picks "Yes" and the
				' filter value is "-1".
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Billable"
				FieldFormat = 0
				FieldType = 0
			Case "Activity Group"
				SearchStr = "SELECT AGID, AGDesc FROM ActivityGroup ORDER BY AGID;"
				DisplayHeader = "AGID"
				TagData = "AGDesc"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Budget ID", "Project Budget ID"
				SearchStr = "SELECT BudgetID, BudgetGroupDesc FROM Budget ORDER BY BudgetID;"
				DisplayHeader = "BudgetID"
				TagData = "BudgetGroupDesc"
				ColName = "ID"
				fmt = "Desc"
				FieldType = -1
			Case "Client ID", "Payment Client ID", "Project Client ID"
				SearchStr = "SELECT ClientID, ClientCompany FROM Client ORDER BY ClientID;"
				DisplayHeader = "ClientID"
				TagData = "ClientCompany"
				ColName = "ID"
				fmt = "Company"
				FieldType = -1
			Case "Client Zip Code"
				' Single-column DISTINCT lists use FieldType 0, so the one column is both shown
				' and stored, and empty strings are filtered out here.
				SearchStr = "SELECT DISTINCT ClientZip FROM Client WHERE ClientZip IS NOT NULL AND ClientZip <> '' ORDER BY ClientZip;"
				DisplayHeader = "ClientZip"
				ColName = "Zip Code"
				FieldFormat = 0
				FieldType = 0
			Case "Client Group"
				SearchStr = "SELECT CGID, CGName FROM ClientGroup ORDER BY CGID;"
				DisplayHeader = "CGID"
				TagData = "CGName"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Employee ID", "Exp Log Employee ID", "Project Manager", "Time Entry Employee ID", "Time Expense Employee ID"
				' IsSub is aliased to "Sub" because the SubTotal step looks up that exact column
				' name. This query yields three columns, and only the first two get custom
				' captions.
				SearchStr = "SELECT EmployeeID, EmpLName,IsSub AS Sub FROM Employee ORDER BY EmployeeID;"
				DisplayHeader = "EmployeeID"
				TagData = "EmpLName"
				ColName = "ID"
				fmt = "Last Name"
				FieldType = -1
				SubTotal = True
			Case "Employee Department"
				SearchStr = "SELECT DISTINCT EmpDepartment FROM Employee WHERE EmpDepartment IS NOT NULL ORDER BY EmpDepartment;"
				DisplayHeader = "EmpDepartment"
				ColName = "Department"
				FieldFormat = 0
				FieldType = 0
			Case "Employee Title"
				SearchStr = "SELECT DISTINCT EmpTitle FROM Employee EmpTitle WHERE EmpTitle IS NOT NULL ORDER BY EmpTitle"
				DisplayHeader = "EmpTitle"
				ColName = "Title"
				FieldFormat = 0
				FieldType = 0
			Case "Employee Group"
				SearchStr = "SELECT EGID, EGName FROM EmployeeGroup ORDER BY EGID;"
				DisplayHeader = "EGID"
				TagData = "EGName"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Expense ID", "Exp Log Expense ID"
				' Restricted expenses use ControlType 3 with one placeholder, so UserParams is 1.
				If fb_SkipEmployeeControl = False And gb_SecurityOn = True And Not (gs_UserID.ToUpper = "SUPERVISOR") Then
					SearchStr = "SELECT ExpID, ExpDescription FROM Expense "
					SearchStr = SearchStr & " INNER JOIN EmployeeControl ON Expense.ExpID = EmployeeControl.ControlID "
					SearchStr = SearchStr & " WHERE ((EmployeeControl.EmployeeID=?) AND (EmployeeControl.ControlType=3)) "
					SearchStr = SearchStr & " ORDER BY ExpID "
					UserParams = 1
				Else
					SearchStr = "SELECT ExpID, ExpDescription FROM Expense ORDER BY ExpID;"
				End If
				
				DisplayHeader = "ExpID"
				TagData = "ExpDescription"
				ColName = "ID"
				fmt = "Description"
				FieldType = -1
			Case "Expense Group"
				SearchStr = "SELECT XGID, XGName FROM ExpenseGroup ORDER BY XGID;"
				DisplayHeader = "XGID"
				TagData = "XGName"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Exp Log Billable"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Billable"
				FieldFormat = 0
				FieldType = 0
			Case "Exp Log Billed"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				' Billed state is stored as letters, not -1/0. "Yes" maps to P and "No" maps to N.
				aRow("BoolDBvalue") = "P"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "N"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Billed"
				FieldFormat = 0
				FieldType = 0
			Case "Exp Log Expense ID"
				SearchStr = "SELECT ExpID, ExpDescription FROM Expense ORDER BY ExpID;"
				DisplayHeader = "ExpID"
				TagData = "ExpDescription"
				ColName = "ID"
				fmt = "Description"
				FieldType = -1
			Case "Exp Log Flag 1"
				SearchStr = "SELECT DISTINCT ELFlag1 FROM ExpenseLog WHERE ELFlag1 IS NOT NULL;"
				DisplayHeader = "ELFlag1"
				ColName = "Flag 1"
				FieldFormat = 2
				FieldType = 0
			Case "Exp Log Flag 2"
				SearchStr = "SELECT DISTINCT ELFlag2 FROM ExpenseLog WHERE ELFlag2 IS NOT NULL;"
				DisplayHeader = "ELFlag2"
				ColName = "Flag 2"
				FieldFormat = 2
				FieldType = 0
			Case "Exp Log Flag 3"
				SearchStr = "SELECT DISTINCT ELFlag3 FROM ExpenseLog WHERE ELFlag3 IS NOT NULL;"
				DisplayHeader = "ELFlag3"
				ColName = "Flag 3"
				FieldFormat = 2
				FieldType = 0
			Case "Exp Log Posted"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Posted"
				FieldFormat = 0
				FieldType = 0
			Case "Exp Log Project ID", "Project ID", "Time Entry Project ID", "Transaction Project ID", "Project ID (PC)", "Time Expense Project ID"
				' One placeholder bound to the user ID, keeping only projects linked to that
				' employee with ControlType 1.
				If fb_SkipEmployeeControl = False And gb_SecurityOn = True And Not (gs_UserID.ToUpper = "SUPERVISOR") Then
					SearchStr = "SELECT ProjectID, ProjectName "
					SearchStr = SearchStr & "FROM Project INNER JOIN EmployeeControl ON Project.ProjectID = EmployeeControl.ControlID "
					SearchStr = SearchStr & " WHERE (EmployeeControl.EmployeeID=?) AND (EmployeeControl.ControlType=1) "
					UserParams = 1
				Else
					SearchStr = "SELECT ProjectID, ProjectName FROM Project ORDER BY ProjectID;"
				End If
				DisplayHeader = "ProjectID"
				TagData = "ProjectName"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Parent Project ID"
				' Phases are excluded, so only projects whose ProjectIsPhase is 0 or null can be
				' chosen as a parent.
				SearchStr = "SELECT ProjectID, ProjectName FROM Project WHERE (ProjectIsPhase = 0 OR ProjectIsPhase IS NULL) ORDER BY ProjectID;"
				DisplayHeader = "ProjectID"
				TagData = "ProjectName"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Fee Schedule ID", "Project Fee Schedule"
				' Fee schedules with a null status count as active along with those marked
				' 'Active'.
				SearchStr = "SELECT FSID, FSName FROM FeeSchedule  WHERE (status IS NULL OR status = 'Active') ORDER BY FSID;"
				DisplayHeader = "FSID"
				TagData = "FSName"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Payment ID"
				' The second column here is the paying ClientID rather than a description, with
				' the caption "Client ID".
				SearchStr = "SELECT PayID, ClientID FROM Payment ORDER BY PayID;"
				DisplayHeader = "PayID"
				TagData = "ClientID"
				ColName = "ID"
				fmt = "Client ID"
				FieldType = -1
			Case "Payment Retainer"
				SearchStr = "SELECT DISTINCT PayRetainer FROM Payment WHERE PayRetainer IS NOT NULL ORDER BY PayRetainer;"
				DisplayHeader = "PayRetainer"
				ColName = "Retainer"
				FieldFormat = 2
				FieldType = 0
			Case "Project Contract Type"
				SearchStr = "SELECT DISTINCT ProjectConType FROM Project WHERE ProjectConType IS NOT NULL ORDER BY ProjectConType;"
				DisplayHeader = "ProjectConType"
				ColName = "Contract Type"
				FieldFormat = 0
				FieldType = 0
			Case "Project Status"
				SearchStr = "SELECT DISTINCT ProjectStatus FROM Project WHERE ProjectStatus IS NOT NULL ORDER BY ProjectStatus;"
				DisplayHeader = "ProjectStatus"
				ColName = "Status"
				FieldFormat = 0
				FieldType = 0
			Case "Project Group"
				SearchStr = "SELECT PGID, PGName FROM ProjectGroup ORDER BY PGID;"
				DisplayHeader = "PGID"
				TagData = "PGName"
				ColName = "ID"
				fmt = "Name"
				FieldType = -1
			Case "Time Expense Reimbursable"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Reimbursable"
				FieldFormat = 0
				FieldType = 0
			Case "Time Entry Bill", "Time Expense Billable", "Expense Paid to Employee", "Expense is Product", "Expense Billable"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Billable"
				FieldFormat = 0
				FieldType = 0
			Case "Time Entry Bill Status", "Time Expense Bill Status"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Billed"
				aRow("BoolDBvalue") = "P"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "UnBilled"
				aRow("BoolDBvalue") = "N"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Status"
				FieldFormat = 0
				FieldType = 0
			Case "Time Entry Extra Work", "Time Expense is Vendor", "Time Expense Extra", "Time Expense Memo Exists", "Activity Is Inactive", "Expense Is Inactive", "Expense Billable"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				' The column caption is the field label itself, since these flags share this one
				' Case.
				ColName = comboname.Text
				FieldFormat = 0
				FieldType = 0
			Case "Time Entry Flag 1", "Time Expense Flag 1"
				' Time Entry and Time Expense flag labels both read the TimeEntry table.
				SearchStr = "SELECT DISTINCT TEFlag1 FROM TimeEntry WHERE TEFlag1 IS NOT NULL;"
				DisplayHeader = "TEFlag1"
				ColName = "Flag 1"
				FieldFormat = 2
				FieldType = 0
			Case "Time Entry Flag 2", "Time Expense Flag 2"
				SearchStr = "SELECT DISTINCT TEFlag2 FROM TimeEntry WHERE TEFlag2 IS NOT NULL;"
				DisplayHeader = "TEFlag2"
				ColName = "Flag 2"
				FieldFormat = 2
				FieldType = 0
			Case "Time Entry Flag 3", "Time Expense Flag 3"
				SearchStr = "SELECT DISTINCT TEFlag3 FROM TimeEntry WHERE TEFlag3 IS NOT NULL;"
				DisplayHeader = "TEFlag3"
				ColName = "Flag 3"
				FieldFormat = 2
				FieldType = 0
			Case "Time Expense Approval Status"
				' Distinct approval statuses already present in TimeExpense become the choices.
				SearchStr = "SELECT DISTINCT TimeExpense.ApprovalStatus FROM TimeExpense WHERE TimeExpense.ApprovalStatus IS NOT NULL;"
				DisplayHeader = "ApprovalStatus"
				ColName = "Approval Status"
				FieldFormat = 2
				FieldType = 0
			Case "Time Entry OT", "Time Expense Overtime"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Over Time"
				FieldFormat = 0
				FieldType = 0
			Case "Time Entry Posted", "Time Expense Approved"
				rsData.Columns.Add("BoolText")
				rsData.Columns.Add("BoolDBvalue")
				aRow = rsData.NewRow
				aRow("BoolText") = "Yes"
				aRow("BoolDBvalue") = "-1"
				rsData.Rows.Add(aRow)
				aRow = rsData.NewRow
				aRow("BoolText") = "No"
				aRow("BoolDBvalue") = "0"
				rsData.Rows.Add(aRow)
				DisplayHeader = "BoolDBvalue"
				TagData = "BoolText"
				ColName = "Posted"
				FieldFormat = 0
				FieldType = 0
			Case "Transaction Inv Num"
				SearchStr = "SELECT DISTINCT TransactionInvNum FROM TransactionTable WHERE TransactionInvNum IS NOT NULL ORDER BY TransactionInvNum;"
				DisplayHeader = "TransactionInvNum"
				ColName = "Inv #"
				FieldFormat = 0
				FieldType = 0
			Case "Transaction Pay ID"
				SearchStr = "SELECT DISTINCT PayID FROM TransactionTable WHERE PayID IS NOT NULL ORDER BY PayID;"
				DisplayHeader = "PayID"
				ColName = "ID"
				FieldFormat = 0
				FieldType = 0
				'the UDF's come out of one column in the data base but we will be
				'generating all the values in a manner that will facilitate using the
				'existing code as well as being dynamically generated
			Case "Employee Custom1", "Employee Custom2", "Employee Custom3", "Employee Custom4", "Employee Custom5"
				' The column name is built from the label's last character. For example, "Employee
				' Custom3" yields "EmpOther3", giving SELECT DISTINCT EmpOther3 FROM Employee
				' WHERE (EmpOther3 IS NOT NULL) AND (EmpOther3 <> ''). Only single-digit suffixes
				' map correctly.
				EmpField = "EmpOther" & comboname.Text.Substring(comboname.Text.Length - 1, 1)
				SearchStr = "SELECT DISTINCT " & EmpField & " FROM Employee "
				SearchStr = SearchStr & "WHERE (" & EmpField & " IS NOT NULL) "
				SearchStr = SearchStr & "AND (" & EmpField & " <> '');"
				DisplayHeader = EmpField
				ColName = "Value"
				FieldFormat = 0
				FieldType = 0
			Case "Client Custom1", "Client Custom2", "Client Custom3", "Client Custom4", "Client Custom5"
				' Same scheme for clients: "Client Custom5" becomes ClientOther5.
				ClientField = "ClientOther" & comboname.Text.Substring(comboname.Text.Length - 1, 1)
				SearchStr = "SELECT DISTINCT " & ClientField & " FROM Client "
				SearchStr = SearchStr & "WHERE (" & ClientField & " IS NOT NULL) "
				SearchStr = SearchStr & "AND (" & ClientField & " <> '');"
				DisplayHeader = ClientField
				ColName = "Value"
				FieldFormat = 0
				FieldType = 0
			Case "Project Custom1", "Project Custom2", "Project Custom3", "Project Custom4", "Project Custom5", "Project Custom6", "Project Custom7"
				' Same scheme for projects over seven fields: "Project Custom7" becomes
				' ProjectOther7.
				ProjectField = "ProjectOther" & comboname.Text.Substring(comboname.Text.Length - 1, 1)
				SearchStr = "SELECT DISTINCT " & ProjectField & " FROM Project "
				SearchStr = SearchStr & "WHERE (" & ProjectField & " IS NOT NULL) "
				SearchStr = SearchStr & "AND (" & ProjectField & " <> '');"
				DisplayHeader = ProjectField
				ColName = "Value"
				FieldFormat = 0
				FieldType = 0
			Case "Payment Method"
				'hard coded dropdown
				TempData.Columns.Add("PayMethodText")
				TempData.Columns.Add("PayMethodValue")
				
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Check"
				PayRow("PayMethodValue") = "1"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Cash"
				PayRow("PayMethodValue") = "2"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Credit"
				PayRow("PayMethodValue") = "3"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Write Off"
				PayRow("PayMethodValue") = "4"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Other"
				PayRow("PayMethodValue") = "5"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Debit"
				PayRow("PayMethodValue") = "6"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Credit Card"
				PayRow("PayMethodValue") = "7"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "EFT"
				PayRow("PayMethodValue") = "8"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "Money Order"
				PayRow("PayMethodValue") = "9"
				TempData.Rows.Add(PayRow)
				
				PayRow = TempData.NewRow
				PayRow("PayMethodText") = "User Retainer"
				PayRow("PayMethodValue") = "A"
				TempData.Rows.Add(PayRow)
				
				
				DisplayHeader = "PayMethodValue"
				TagData = "PayMethodText"
				ColName = "Payment Method"
				FieldFormat = 0
				FieldType = 0
			Case "Time Expense Bill Rate"
				SearchStr = "SELECT DISTINCT TEBillRate FROM TimeExpense WHERE TEBillRate IS NOT NULL ORDER BY TEBillRate;"
				DisplayHeader = "TEBillRate"
				ColName = "TimeExpenseBillRate"
				FieldFormat = 0
				FieldType = 0
			Case "Time Expense Cost Rate"
				SearchStr = "SELECT DISTINCT TECostRate FROM TimeExpense WHERE TECostRate IS NOT NULL ORDER BY TECostRate;"
				DisplayHeader = "TECostRate"
				ColName = "TimeExpenseCostRate"
				FieldFormat = 0
				FieldType = 0
		End Select
		
		' The Name is upper-cased, so "cmbField4" selects cmbFrom4 and cmbTo4. Any other name
		' leaves both variables Nothing, and the next line raises an error that goes to the
		' handler.
		Select Case comboname.Name.ToUpper
			Case "CMBFIELD3"
				DropBoxFrom = cmbFrom3
				DropBoxTo = cmbTo3
			Case "CMBFIELD4"
				DropBoxFrom = cmbFrom4
				DropBoxTo = cmbTo4
			Case "CMBFIELD5"
				DropBoxFrom = cmbFrom5
				DropBoxTo = cmbTo5
			Case "CMBFIELD6"
				DropBoxFrom = cmbFrom6
				DropBoxTo = cmbTo6
		End Select
		
		' The range pair is enabled here, before any data is loaded.
		DropBoxFrom.Enabled = True
		DropBoxTo.Enabled = True
		
		'load rs with the new values
		ListData = New DataTable
		' Each Case fills at most one of TempData and rsData, so this order just finds the table
		' that was built. If neither has rows, SearchStr is run instead.
		If TempData.Rows.Count > 0 Then
			ListData = TempData
		ElseIf rsData.Rows.Count > 0 Then
			ListData = rsData
		Else
			' dAdapter and cnGlobal come from outside this method. OLE DB placeholders are
			' positional, and every one gets the same gs_UserID, so their order cannot mismatch.
			' If Fill fails, the handler runs and the combos stay enabled but empty.
			dAdapter = New OleDbDataAdapter(SearchStr, cnGlobal)
			For ParamIndex = 1 To UserParams
				dAdapter.SelectCommand.Parameters.AddWithValue("?", gs_UserID)
			Next ParamIndex
			dAdapter.Fill(ListData)
			dAdapter.Dispose()
		End If
		
		' The old source and typed text are cleared before member names change, so neither combo
		' keeps a selection from the previously chosen field.
		DropBoxFrom.DataSource = Nothing
		DropBoxTo.DataSource = Nothing
		DropBoxFrom.Text = ""
		DropBoxTo.Text = ""
		
		' In-memory tables show the readable text but store the code. Queried lists show and store
		' the same column.
		If TempData.Rows.Count > 0 Or rsData.Rows.Count > 0 Then
			DropBoxFrom.DisplayMember = TagData
			DropBoxFrom.ValueMember = DisplayHeader
			DropBoxTo.DisplayMember = TagData
			DropBoxTo.ValueMember = DisplayHeader
		Else
			DropBoxFrom.DisplayMember = DisplayHeader
			DropBoxFrom.ValueMember = DisplayHeader
			DropBoxTo.DisplayMember = DisplayHeader
			DropBoxTo.ValueMember = DisplayHeader
		End If
		
		' Both combos share one DataTable instance, so they always offer identical values.
		DropBoxFrom.DataSource = ListData
		DropBoxTo.DataSource = ListData
		
		' Only the employee lists get here. Columns("Sub") would not exist for any other query.
		If SubTotal = True Then
			' The Sub column is shown as a checkbox in both combos.
			Dim catColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn
			catColumn = DropBoxFrom.DisplayLayout.Bands(0).Columns("Sub")
			catColumn.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
			
			catColumn = DropBoxTo.DisplayLayout.Bands(0).Columns("Sub")
			catColumn.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
			
		End If
		
		Dim GridBand As UltraGridBand
		GridBand = DropBoxFrom.DisplayLayout.Bands(0)
		
		' Column 0 takes ColName. For in-memory tables that is the text column, because it was
		' added first.
		GridBand.Columns(0).Header.Caption = ColName
		
		' Every FieldType -1 case queries at least two columns, so column 1 exists. Otherwise
		' column 1, the stored code of an in-memory table, is hidden when present, leaving only
		' the readable text visible.
		If FieldType = -1 Then
			GridBand.Columns(1).Hidden = False
			GridBand.Columns(1).Header.Caption = fmt
			DropBoxFrom.DropDownWidth = 220
		Else
			If GridBand.Columns.Count > 1 Then
				GridBand.Columns(1).Hidden = True
			End If
			' Single-column lists match the combo's width and stretch all columns to fill it.
			DropBoxFrom.DropDownWidth = DropBoxFrom.Width
			DropBoxFrom.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
		End If
		
		GridBand = Nothing
		
		' The To combo gets the same caption and width rules as the From combo.
		GridBand = DropBoxTo.DisplayLayout.Bands(0)
		GridBand.Columns(0).Header.Caption = ColName
		
		' Same FieldType rule as above, with column 1's existence checked before it is shown.
		If FieldType = -1 Then
			If GridBand.Columns.Count > 1 Then
				GridBand.Columns(1).Hidden = False
				GridBand.Columns(1).Header.Caption = fmt
			End If
			DropBoxTo.DropDownWidth = 220
		Else
			If GridBand.Columns.Count > 1 Then
				GridBand.Columns(1).Hidden = True
			End If
			DropBoxTo.DropDownWidth = DropBoxTo.Width
			DropBoxTo.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
		End If
		GridBand = Nothing
		Exit Sub
' Reached from any runtime error after On Error. It resets the mouse cursor and ends the method
' without any message, leaving the combos as far as binding got.
GetComboListError:
		
		System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
End Class
