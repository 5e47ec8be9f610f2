Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Xunit
Imports BQInitialSetupWizard100

''' <summary>
''' The initial setup checklist over a database made from the schema: each link's wizard adds its
''' record and unlocks the next link; the wizards refuse an empty or existing ID.
''' </summary>
Public Class ChecklistTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own folder under the temp path, since xUnit makes a new instance of the
    ''' class for each test; Dispose deletes the folder with its contents.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqsetup" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connect As String
    ''' <summary>What the user does in each wizard form as it opens, in order.</summary>
    Private ReadOnly steps As New Queue(Of Action(Of frmRecordWiz))
    Private ReadOnly messages As New List(Of String)
    ''' <summary>Started on the test's own thread, where the forms run.</summary>
    Private WithEvents tmr As Timer

    Public Sub New()
        Directory.CreateDirectory(dir)
        Dim db As String = Path.Combine(dir, "setup.mdb")
        File.Create(db).Close()
        connect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db
        ' Splits the schema script at each semicolon that ends a line (Multiline lets $ match at
        ' every line end), so a semicolon inside a line stays in its statement; blank pieces, such
        ' as the one after the last semicolon, are skipped.
        For Each sStatement As String In Regex.Split(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BillQuick.sql")), ";\s*$", RegexOptions.Multiline)
            If sStatement.Trim <> "" Then Query(sStatement)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If tmr IsNot Nothing Then tmr.Dispose()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Runs a statement; a query gives its first row as "a|b|c".</summary>
    Private Function Query(ByVal sql As String) As String
        Using cn As New OleDbConnection(connect), cmd As New OleDbCommand(sql, cn)
            cn.Open()
            Using dr As OleDbDataReader = cmd.ExecuteReader()
                ' A statement that returns no rows, such as an INSERT or a CREATE, gives an empty
                ' string.
                If Not dr.Read() Then Return ""
                ' A Null field shows as nothing between its bars, because DBNull.ToString gives an
                ' empty string.
                Return String.Join("|", Enumerable.Range(0, dr.FieldCount).Select(Function(i) dr(i).ToString()))
            End Using
        End Using
    End Function

    ''' <summary>Types the values into the wizard's boxes (named as their columns) and clicks Finish.</summary>
    Private Shared Function Finish(ByVal ParamArray columnValues As String()) As Action(Of frmRecordWiz)
        Return Sub(f)
                   ' Takes the arguments as name, value pairs: Finish("ExpID", "TRAVEL",
                   ' "ExpDescription", "Travel") fills two boxes; the lookup by name finds only
                   ' controls placed directly on the form.
                   For i As Integer = 0 To columnValues.Length - 1 Step 2
                       If TypeOf f.Controls(columnValues(i)) Is ComboBox Then
                           CType(f.Controls(columnValues(i)), ComboBox).SelectedItem = columnValues(i + 1)
                       Else
                           f.Controls(columnValues(i)).Text = columnValues(i + 1)
                       End If
                   Next
                   f.cmdFinish.PerformClick()
               End Sub
    End Function

    ''' <summary>Answers the message box or the wizard form that is open; the wizard's step runs after the
    ''' tick, so that the ticks go on while a message box it opens is up.</summary>
    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        ' The open forms are copied first, because closing one changes Application.OpenForms
        ' during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A message box is recognised by its type name, and its text is read from a private
            ' field; Exit Sub answers one message box per tick and keeps the next wizard step from
            ' starting while it is up.
            If f.GetType().Name = "MessageBoxForm" Then
                messages.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.Close()
                Exit Sub
            End If
        Next
        Dim fWiz As frmRecordWiz = Application.OpenForms.OfType(Of frmRecordWiz).FirstOrDefault()
        ' BeginInvoke lets the tick return before the step runs; a step that opens a message box
        ' then waits in that box's modal loop, where the timer keeps ticking and closes it. One
        ' step is dequeued per tick.
        If fWiz IsNot Nothing AndAlso steps.Count > 0 Then fWiz.BeginInvoke(steps.Dequeue(), fWiz)
    End Sub

    Private Shared Sub Click(ByVal lnk As LinkLabel)
        ' Calls the protected OnLinkClicked with the label's first link, raising LinkClicked as a
        ' user's click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lnk, {New LinkLabelLinkClickedEventArgs(lnk.Links(0))})
    End Sub

    <Fact>
    Public Sub EachLink_AddsItsRecordAndUnlocksTheNext()
        tmr = New Timer With {.Interval = 100, .Enabled = True}
        Using fList As New frmBQInitialSetupWizard
            fList.gs_ConnectString = connect
            fList.LaunchMe(False)
            Assert.False(fList.lnkClient.Enabled)

            ' The step is queued before the click because the click returns only after the wizard
            ' has closed, which is also why the record can be queried right after it.
            steps.Enqueue(Finish("EmployeeID", "JS", "EmpFName", "John", "EmpLName", "Smith"))
            Click(fList.lnkEmployee)
            Assert.Equal("JS|John|Smith|0", Query("SELECT EmployeeID, EmpFName, EmpLName, IsSub FROM Employee"))
            Assert.True(fList.lnkClient.Enabled)
            Assert.False(fList.lnkProject.Enabled)

            steps.Enqueue(Finish("ClientID", "CITY", "ClientCompany", "City Hospital"))
            Click(fList.lnkClient)
            Assert.Equal("CITY|City Hospital", Query("SELECT ClientID, ClientCompany FROM Client"))
            Assert.True(fList.lnkProject.Enabled)

            ' The project refers to the client and the employee added above, so the links must be
            ' followed in this order.
            steps.Enqueue(Finish("ProjectID", "P1", "ProjectName", "New wing", "ClientID", "CITY", "EmployeeID", "JS"))
            Click(fList.lnkProject)
            ' Active and 0 are values the test does not type.
            Assert.Equal("P1|New wing|CITY|JS|Active|0", Query("SELECT ProjectID, ProjectName, ClientID, EmployeeID, ProjectStatus, ProjectIsPhase FROM Project"))
            Assert.True(fList.lnkActivity.Enabled)

            steps.Enqueue(Finish("ActivityID", "DESIGN", "ActivityDescription", "Design"))
            Click(fList.lnkActivity)
            Assert.Equal("DESIGN|Design|-1|0", Query("SELECT ActivityID, ActivityDescription, ActivityBillable, IsInActive FROM Activity"))
            Assert.True(fList.lnkExpenses.Enabled)

            steps.Enqueue(Finish("ExpID", "TRAVEL", "ExpDescription", "Travel"))
            Click(fList.lnkExpenses)
            Assert.Equal("TRAVEL|Travel|-1|0", Query("SELECT ExpID, ExpDescription, ExpBillable, IsInActive FROM Expense"))
            Assert.Empty(messages)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyOrExistingID_IsRefused()
        Query("INSERT INTO Expense (ExpID, ExpDescription) VALUES ('GEN:MISC', 'General')")
        tmr = New Timer With {.Interval = 100, .Enabled = True}
        Dim cExpenses As New BQExpenseWiz100.ExpenseWiz With {.ConnectString = connect, .ShowAsModal = True}
        ' The form stays open after each refusal, so the second step changes only the ID and keeps
        ' the description typed in the first; the ID of two spaces is refused as empty.
        steps.Enqueue(Finish("ExpID", "  ", "ExpDescription", "Mileage"))
        steps.Enqueue(Finish("ExpID", "GEN:MISC"))
        steps.Enqueue(Sub(f) f.cmdCancel.PerformClick())
        cExpenses.LaunchMe()
        Assert.Equal({"Enter the Expense ID.", "Expense GEN:MISC already exists."}, messages)
        ' One row, the seeded one, shows that neither refused attempt was saved.
        Assert.Equal("1", Query("SELECT COUNT(*) FROM Expense"))
    End Sub

End Class
