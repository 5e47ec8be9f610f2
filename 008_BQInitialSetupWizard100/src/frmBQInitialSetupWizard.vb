' A setup form that leads the user through a fixed chain of sub-wizards: employee, then client,
' project, activity and expenses, each opened with this form's connection string. fp_Load disables
' the client, project, activity and expenses links before the form is shown, and leaves the
' employee link alone. Each link handler enables the next link in its Finally block, so the chain
' advances even when a sub-wizard throws. Hover handlers enlarge and recolour the links while
' keeping their current style.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmBQInitialSetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sub-wizards read this connection string only when a link is clicked, so it must be
    ''' assigned before the user clicks any link.
    ''' </summary>
    Friend gs_ConnectString As String

    Friend Sub LaunchMe(ByVal pShowAsDialog As Boolean)

        ' The link states are set here, before Show or ShowDialog raises the Load event.
        Call fp_Load()

        ' ShowDialog blocks until the form closes, so in that case BringToFront runs only
        ' afterwards. Show returns at once.
        If pShowAsDialog Then
            Me.ShowDialog()
        Else
            Me.Show()
        End If

        Me.BringToFront()

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmBQInitialSetupWizard
    Private Shared m_InitializingDefInstance As Boolean

    Public Shared Property DefInstance() As frmBQInitialSetupWizard
        Get
            ' A new default instance is created on first use and again after the old one is
            ' disposed, so callers never get a disposed form back.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' This flag is true only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmBQInitialSetupWizard()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBQInitialSetupWizard)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub fp_Load()

        '-- Disable all wizard links
        lnkClient.Enabled = False
        ' Each of these links is re-enabled by the handler of the step before it: employee, then
        ' client, project, activity, expenses.
        lnkProject.Enabled = False
        lnkActivity.Enabled = False
        lnkExpenses.Enabled = False

    End Sub

    Private Sub TB_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick

        ' Keys other than these two are ignored.
        Select Case e.Tool.Key

            Case "kHelp"
                cmdHelp()

            Case "kClose"
                cmdClose()

        End Select

    End Sub

    Private Sub cmdHelp()

        Try

            Dim strWorking As String
            ' The executable path is cut at its last backslash to get its folder. For example,
            ' C:\App\bq.exe becomes C:\App, and the help file name is appended to that.
            strWorking = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\"))
            strWorking = strWorking & "\BILLQUICK10.chm"

            Help.ShowHelp(Me.ActiveControl, strWorking, HelpNavigator.TopicId, "11")

        Catch ex As Exception
            ' Any failure to open the help file is reported in a message box rather than raised.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cmdClose()

        Dispose()
        Close()

    End Sub

    Private Sub lnkClient_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClient.LinkClicked

        ' Bold marks the step as visited. The hover handlers keep the font style when they resize
        ' the link, so the bold stays.
        lnkClient.Font = New Font("Arial", 8.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Dim cClient As BQClientWiz100.ClientWiz
        Try

            cClient = New BQClientWiz100.ClientWiz
            cClient.ConnectString = Me.gs_ConnectString
            cClient.ParentMDIForm = Me
            cClient.ShowAsModal = True
            cClient.LaunchMe()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' This runs whether the wizard finished or threw, so the project step unlocks in both
            ' cases.
            lnkProject.Enabled = True
            cClient = Nothing
        End Try

        ' Exceptions are caught above, so this control is shown after every attempt, not only
        ' after a successful one.
        B.Visible = True

    End Sub

    Private Sub lnkEmployee_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEmployee.LinkClicked

        lnkEmployee.Font = New Font("Arial", 8.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Dim cEmployee As BQEmployeeWiz100.EmployeeWiz
        Try

            cEmployee = New BQEmployeeWiz100.EmployeeWiz
            cEmployee.ConnectString = Me.gs_ConnectString
            cEmployee.ParentMDIForm = Me
            cEmployee.ShowAsModal = True
            cEmployee.LaunchMe()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' The employee step is the first in the chain and unlocks the client step.
            lnkClient.Enabled = True
            cEmployee = Nothing
        End Try

        C.Visible = True

    End Sub

    Private Sub lnkProject_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkProject.LinkClicked

        lnkProject.Font = New Font("Arial", 8.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Dim cProject As BQProjectWiz100.ProjectWiz
        Try

            cProject = New BQProjectWiz100.ProjectWiz
            cProject.ConnectString = Me.gs_ConnectString
            cProject.ParentMDIForm = Me
            cProject.ShowAsModal = True
            cProject.LaunchMe()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' Finishing the project step unlocks the activity step.
            lnkActivity.Enabled = True
            cProject = Nothing
        End Try

        D.Visible = True

    End Sub

    Private Sub lnkActivity_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkActivity.LinkClicked

        lnkActivity.Font = New Font("Arial", 8.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Dim cActivity As BQActivityWiz100.ActivityWiz
        Try

            cActivity = New BQActivityWiz100.ActivityWiz
            cActivity.ConnectString = Me.gs_ConnectString
            cActivity.ParentMDIForm = Me
            cActivity.ShowAsModal = True
            cActivity.LaunchMe()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' Finishing the activity step unlocks expenses, the final step.
            lnkExpenses.Enabled = True
            cActivity = Nothing
        End Try

        E2.Visible = True

    End Sub

    Private Sub lnkExpenses_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExpenses.LinkClicked

        lnkExpenses.Font = New Font("Arial", 8.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        Dim cExpenses As BQExpenseWiz100.ExpenseWiz
        Try

            cExpenses = New BQExpenseWiz100.ExpenseWiz
            cExpenses.ConnectString = Me.gs_ConnectString
            cExpenses.ParentMDIForm = Me
            cExpenses.ShowAsModal = True
            cExpenses.LaunchMe()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' Expenses is the last step, so no further link is enabled here.
            cExpenses = Nothing
        End Try

        F.Visible = True

    End Sub

    Private Sub lnkFinish_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Me.Close()

    End Sub

    Private Sub frmBQInitialSetupWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Tab setup runs on each Load, after fp_Load has already set the link states.
        mdlGProc.gp_SetTabs(tabInitialSetup)

    End Sub

    ''' <summary>
    ''' One handler serves all five links, so the sender is cast to the LinkLabel that raised the
    ''' event. The size grows to 9 pt and the existing style is kept.
    ''' </summary>
    Private Sub lnkExpenses_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkExpenses.MouseHover, lnkActivity.MouseHover, lnkClient.MouseHover, lnkEmployee.MouseHover, lnkProject.MouseHover
        Dim lnkWorking As LinkLabel
        lnkWorking = DirectCast(sender, LinkLabel)
        lnkWorking.LinkColor = Drawing.Color.DarkBlue
        lnkWorking.Font = New Font(lnkWorking.Font.FontFamily, 9, lnkWorking.Font.Style)
    End Sub

    Private Sub lnkExpenses_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkExpenses.MouseLeave, lnkActivity.MouseLeave, lnkClient.MouseLeave, lnkEmployee.MouseLeave, lnkProject.MouseLeave
        Dim lnkWorking As LinkLabel
        lnkWorking = DirectCast(sender, LinkLabel)
        lnkWorking.LinkColor = Drawing.Color.Blue
        ' This restores 8.5 pt, the same size the click handlers set, so hovering over a link
        ' leaves its size unchanged afterwards.
        lnkWorking.Font = New Font(lnkWorking.Font.FontFamily, 8.5, lnkWorking.Font.Style)
    End Sub
End Class
