''' <summary>
''' Opens the exported file at strPath with an executable the user picks. The chosen program and the
''' "use default" choice live under REGKEY as "LEDESDefApp" and "ChkDef". Load reads them to set
''' chkDefault and its caption, and cmdOpen_Click either reuses the stored program or asks for one,
''' offers to store it, then calls fp_OpenApp to launch it. DefInstance hands out one shared
''' instance and rebuilds it after disposal.
''' </summary>
Public Class frmOpenApp
    ''' <summary>
    ''' The file to open, passed in quotes as the program's only argument; it must be set before
    ''' opening.
    ''' </summary>
    Public strPath As String

    Public strApp As String

    Private Shared m_vb6FormDefInstance As frmOpenApp
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Creates a new form when none exists or the last one was disposed; otherwise it brings the
    ''' existing one to the front. m_InitializingDefInstance is True only while the constructor
    ''' runs.
    ''' </summary>
    Public Shared Property DefInstance() As frmOpenApp
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmOpenApp()
                m_InitializingDefInstance = False
            Else
                m_vb6FormDefInstance.BringToFront()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmOpenApp)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Control Events"
    ''' <summary>
    ''' With no stored program, the user picks one and may store it. With a stored program and
    ''' chkDefault ticked, that program is used directly. Otherwise the user picks again, may store
    ''' the choice and tick the box, and the caption then shows the new file name.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Dim strval As String
        Dim strMsg As String
        Dim strSplit As Object
        strval = gf_GetfromReg(REGKEY, "LEDESDefApp")
        If strval = "" Then
            strval = fnGetLedesExportApplication()
            If MessageBox.Show("Do you want to make this as default application to open LEDES Format", "Make Default", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                gp_WritetoReg(REGKEY, "LEDESDefApp", strval)
            End If
            strApp = strval
            fp_OpenApp()
        Else
            If chkDefault.Checked Then
                strApp = strval
                fp_OpenApp()
            Else
                strval = fnGetLedesExportApplication()
                If MessageBox.Show("Do you want to make this as default application to open LEDES Format", "Make Default", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                    gp_WritetoReg(REGKEY, "LEDESDefApp", strval)
                    gp_WritetoReg(REGKEY, "ChkDef", "1")
                    ' Setting Checked raises chkDefault_CheckedChanged, which writes "ChkDef" as
                    ' "1" again.
                    chkDefault.Checked = True
                End If
                strSplit = strval.Split(IO.Path.DirectorySeparatorChar)
                chkDefault.Text = "Open file using " & strSplit(strSplit.Length - 1)
                ' Lets the new caption repaint before the program starts.
                Application.DoEvents()
                strApp = strval
                fp_OpenApp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the dialog's FileName after it closes, starting from "Notepad" with an .exe filter.
    ''' If an exception is shown, the function returns Nothing.
    ''' </summary>
    Private Function fnGetLedesExportApplication() As String
        Try
            dlgOpen.FileName = "Notepad"
            dlgOpen.DefaultExt = ".exe"
            dlgOpen.Title = "Select Application to open with"
            dlgOpen.Filter = "(*.exe)|*.exe"
            dlgOpen.CheckFileExists = True
            dlgOpen.AddExtension = True
            dlgOpen.ShowDialog()
            fnGetLedesExportApplication = dlgOpen.FileName

        Catch excpt As Exception
            MessageBox.Show(excpt.Message, "Message")

        End Try
    End Function
    ''' <summary>
    ''' Starts the program only when FindWindow finds no window titled "Notepad". Both paths are
    ''' quoted so that spaces survive, and Finally restores the cursor even after Exit Sub.
    ''' </summary>
    Private Sub fp_OpenApp()
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim hwndVal As Integer
            Try
                hwndVal = FindWindow(vbNullString, "Notepad")
                If hwndVal <= 0 Then
                    Shell("""" & strApp & """ """ & strPath & """", AppWinStyle.MaximizedFocus)
                End If

            Catch excpt As Exception
                MessageBox.Show(excpt.Message, "INFORMATION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    Private Sub frmOpenApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSplit As Object
        Dim strval As String
        strval = gf_GetfromReg(REGKEY, "ChkDef")
        ' A "ChkDef" value other than "0" or "1" leaves the check box as designed.
        If strval = "0" Then

            chkDefault.Checked = False
        ElseIf strval = "1" Then
            chkDefault.Checked = True
        End If
        strApp = gf_GetfromReg(REGKEY, "LEDESDefApp")

        If strApp = String.Empty Then
            ' Appends " Notepad" to the designer caption when no program is stored.
            chkDefault.Text &= " Notepad"
        Else
            ' Shows only the file name after the last separator, e.g. "C:\Apps\view.exe" gives
            ' "view.exe".
            strSplit = strApp.Split(IO.Path.DirectorySeparatorChar)
            chkDefault.Text = "Open file using " & strSplit(strSplit.Length - 1)
        End If
    End Sub

    Private Sub chkDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefault.CheckedChanged
        If chkDefault.Checked Then
            gp_WritetoReg(REGKEY, "ChkDef", "1")
        Else

            gp_WritetoReg(REGKEY, "ChkDef", "0")
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking the label runs the same open logic as the button.
    ''' </summary>
    Private Sub lblOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOpenFile.Click
        cmdOpen_Click(sender, e)
    End Sub
#End Region

End Class
