Option Strict Off
Option Explicit On
Imports System.Data.OleDb

''' <summary>
''' What the checklist's five record wizards share: the host's settings, the form that asks for the
''' record (frmRecordWiz) and the insert into the record's table. Each wizard names its table, the
''' columns it asks for (the ID first) and the columns every new record of it holds.
''' </summary>
Public MustInherit Class clsRecordWiz

    Public ConnectString As String
    Public ParentMDIForm As Form
    Public ShowAsModal As Boolean

    Friend ReadOnly RecordName As String
    Friend ReadOnly TableName As String
    Friend ReadOnly Columns As String()
    Friend ReadOnly Captions As String()
    ''' <summary>
    ''' Per column, the query of the IDs it is chosen from, or Nothing for a typed value.
    ''' </summary>
    Friend ReadOnly Lookups As String()
    Private ReadOnly FixedColumns As String()
    Private ReadOnly FixedValues As Object()

    Protected Sub New(ByVal pRecordName As String, ByVal pTableName As String, ByVal pColumns As String(), ByVal pCaptions As String(), _
                      ByVal pLookups As String(), ByVal pFixedColumns As String(), ByVal pFixedValues As Object())
        RecordName = pRecordName
        TableName = pTableName
        Columns = pColumns
        Captions = pCaptions
        Lookups = If(pLookups, New String(pColumns.Length - 1) {})
        FixedColumns = pFixedColumns
        FixedValues = pFixedValues
    End Sub

    ''' <summary>
    ''' Shows the wizard: a dialog over ParentMDIForm when ShowAsModal is set, else a child of it.
    ''' </summary>
    Public Sub LaunchMe()
        Dim fWiz As New frmRecordWiz(Me)
        If ShowAsModal Then
            fWiz.ShowDialog(ParentMDIForm)
        Else
            fWiz.MdiParent = ParentMDIForm
            fWiz.Show()
        End If
    End Sub

    ''' <summary>
    ''' The values of the first column a query returns.
    ''' </summary>
    Friend Function gf_GetList(ByVal pSQL As String) As String()
        Dim lsItems As New List(Of String)
        Using cn As New OleDbConnection(ConnectString), cmd As New OleDbCommand(pSQL, cn)
            cn.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                While dr.Read()
                    lsItems.Add(dr(0) & "")
                End While
            End Using
        End Using
        Return lsItems.ToArray()
    End Function

    ''' <summary>
    ''' Adds the record from the values of Columns (a blank value is left null). Returns why it was
    ''' refused, an empty or existing ID, or "" once it is added.
    ''' </summary>
    Friend Function gf_AddRecord(ByVal Values As String()) As String
        Dim sID As String = Trim(Values(0))
        If sID = "" Then Return "Enter the " & Captions(0) & "."
        Using cn As New OleDbConnection(ConnectString)
            cn.Open()
            Using cmd As New OleDbCommand("SELECT COUNT(*) FROM " & TableName & " WHERE " & Columns(0) & " = ?", cn)
                cmd.Parameters.AddWithValue(Columns(0), sID)
                If CInt(cmd.ExecuteScalar()) > 0 Then Return RecordName & " " & sID & " already exists."
            End Using
            Dim lsColumns As String() = Columns.Concat(FixedColumns).Concat({"LastUpdated"}).ToArray()
            Using cmd As New OleDbCommand("INSERT INTO " & TableName & " (" & Join(lsColumns, ", ") & ") VALUES (" & _
                                          String.Join(", ", Enumerable.Repeat("?", lsColumns.Length)) & ")", cn)
                For i As Integer = 0 To Columns.Length - 1
                    cmd.Parameters.AddWithValue(Columns(i), If(Trim(Values(i)) = "", CObj(DBNull.Value), Trim(Values(i))))
                Next
                For i As Integer = 0 To FixedColumns.Length - 1
                    cmd.Parameters.AddWithValue(FixedColumns(i), FixedValues(i))
                Next
                cmd.Parameters.AddWithValue("LastUpdated", Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Return ""
    End Function

End Class

Namespace Global.BQEmployeeWiz100
    ''' <summary>
    ''' Adds an employee of the company (IsSub 0: not a vendor).
    ''' </summary>
    Public Class EmployeeWiz
        Inherits BQInitialSetupWizard100.clsRecordWiz
        Public Sub New()
            MyBase.New("Employee", "Employee", {"EmployeeID", "EmpFName", "EmpLName", "EmpTitle"}, _
                       {"Employee ID", "First Name", "Last Name", "Title"}, Nothing, {"IsSub"}, {0})
        End Sub
    End Class
End Namespace

Namespace Global.BQClientWiz100
    ''' <summary>
    ''' Adds a client.
    ''' </summary>
    Public Class ClientWiz
        Inherits BQInitialSetupWizard100.clsRecordWiz
        Public Sub New()
            MyBase.New("Client", "Client", {"ClientID", "ClientCompany", "ClientFName", "ClientLName"}, _
                       {"Client ID", "Company", "First Name", "Last Name"}, Nothing, {}, {})
        End Sub
    End Class
End Namespace

Namespace Global.BQProjectWiz100
    ''' <summary>
    ''' Adds an active project (not a phase) of a client, with its project manager.
    ''' </summary>
    Public Class ProjectWiz
        Inherits BQInitialSetupWizard100.clsRecordWiz
        Public Sub New()
            MyBase.New("Project", "Project", {"ProjectID", "ProjectName", "ClientID", "EmployeeID"}, _
                       {"Project ID", "Project Name", "Client", "Project Manager"}, _
                       {Nothing, Nothing, "SELECT ClientID FROM Client ORDER BY ClientID", "SELECT EmployeeID FROM Employee WHERE IsSub = 0 ORDER BY EmployeeID"}, _
                       {"ProjectStatus", "ProjectIsPhase"}, {"Active", 0})
        End Sub
    End Class
End Namespace

Namespace Global.BQActivityWiz100
    ''' <summary>
    ''' Adds an active, billable activity code.
    ''' </summary>
    Public Class ActivityWiz
        Inherits BQInitialSetupWizard100.clsRecordWiz
        Public Sub New()
            MyBase.New("Activity", "Activity", {"ActivityID", "ActivityDescription"}, {"Activity ID", "Description"}, Nothing, _
                       {"ActivityBillable", "IsInActive"}, {-1, 0})
        End Sub
    End Class
End Namespace

Namespace Global.BQExpenseWiz100
    ''' <summary>
    ''' Adds an active, billable expense code.
    ''' </summary>
    Public Class ExpenseWiz
        Inherits BQInitialSetupWizard100.clsRecordWiz
        Public Sub New()
            MyBase.New("Expense", "Expense", {"ExpID", "ExpDescription"}, {"Expense ID", "Description"}, Nothing, _
                       {"ExpBillable", "IsInActive"}, {-1, 0})
        End Sub
    End Class
End Namespace
