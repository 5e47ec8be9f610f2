' Lets the user browse drives and folders for Peachtree company data and pick one. The chosen
' company's path is written into the combo box passed by the caller. On load, the folder list
' starts at the application's data path and the company list is filled from it. After that, each
' folder change refills the list through LoadCompanyList. The pApplicaion object is typed Object,
' so its DataPath and GetCompanyInfoList members are resolved at run time.
#Region "Imports Statments"
Imports PeachtreeAccounting
#End Region

Public Class frmCompany
    Inherits System.Windows.Forms.Form
#Region "Global Variable "
    Private pApplicaion As Object
    ''' <summary>
    ''' cmdOk_Click writes the selected path into this control's Text, which is how the choice
    ''' reaches the caller.
    ''' </summary>
    Private objCombo As ComboBox
    ''' <summary>
    ''' Stays True until frmCompany_Load has set DirList.Path and DriveList.Drive, so those
    ''' assignments do not trigger the change handlers.
    ''' </summary>
    Dim Loading As Boolean = True
#End Region
#Region "Initializing Method"
    Sub New(ByRef pApplication As Object, ByRef txtCoName As ComboBox)
        MyBase.New()
        Me.pApplicaion = pApplication
        Me.objCombo = txtCoName
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "Private Method to Load company"
    ''' <summary>
    ''' Lists companies under dirPath, or under the application's data path when dirPath is empty,
    ''' adding one row per company with its name and path. The list and its columns are reset only
    ''' when at least one company is found.
    ''' </summary>
    Private Sub LoadCompanyList(Optional ByVal dirPath As String = "")
        Dim a_Company As PeachtreeAccounting.CompanyInfo
        Dim col_Companys As PeachtreeAccounting.CompanyInfoList
        Dim lng_Count As Long
        Dim a_Item As New ListViewItem("Parent")
        If dirPath = "" Then
            col_Companys = pApplicaion.GetCompanyInfoList(pApplicaion.DataPath)
        Else
            col_Companys = pApplicaion.GetCompanyInfoList(dirPath)
        End If

        If col_Companys.Count > 0 Then
            lstCompanies.Clear()
            lstCompanies.Columns.Add("Company Name", 150, HorizontalAlignment.Left)
            lstCompanies.Columns.Add("Path", 250, HorizontalAlignment.Left)
        End If
        For lng_Count = 0 To col_Companys.Count - 1
            a_Company = col_Companys.Item(lng_Count)
            a_Item = New ListViewItem(a_Company.Name)
            a_Item.SubItems.Add(a_Company.Path)
            lstCompanies.Items.Add(a_Item)
        Next
    End Sub
#End Region

#Region "Controls Event"
    ''' <summary>
    ''' Any failure here is reported and Loading is still cleared, so later drive and folder changes
    ''' reload the list.
    ''' </summary>
    Private Sub frmCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DirList.Path = pApplicaion.DataPath
            DriveList.Drive = DirList.Path
            LoadCompanyList()
            Loading = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Loading = False
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a path one segment at a time, appending the name Dir returns for each prefix. For
    ''' example, C:\PROGRA~1 becomes C:\PROGRA~1\ with its only separator after the drive at
    ''' position 12. Dir is called on C:\PROGRA~1, and the result is C: followed by a backslash and
    ''' that returned name. Any segment Dir cannot find makes the result empty.
    ''' </summary>
    Public Function GetLongFileName(ByVal ShortName As String) As String

        Dim I As Integer '// Counter.
        Dim Chr As String '// Temporary Character Holder.
        Dim Result As String '// Result String.
        Dim LongName As String '// Temporary String Holder.
        LongName = ""
        ' The added backslash ends the last segment too, so the loop visits it.
        ShortName = ShortName & ("\")
        ' Starting at position 4 skips the backslash after the drive, as in C:\.
        I = InStr(4, ShortName, "\")
        Do While I <> 0

            Chr = Dir(Strings.Left(ShortName, I - 1), vbHidden + vbSystem + vbDirectory)
            If Chr = "" Then
                Result = ""
                Return Result
            Else
                LongName = LongName & ("\") & Chr
            End If
            I = InStr(I + 1, ShortName, "\")
        Loop
        Result = Strings.Left(ShortName, 2) & LongName
        '// LeftSet the Result to the LongName With C:\ at the beginning.
        GetLongFileName = Result
    End Function

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub lstCompanies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCompanies.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Setting DirList.Path raises DirList_Change, which reloads the company list.
    ''' </summary>
    Private Sub DriveList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveList.SelectedIndexChanged
        Try
            If Loading = False Then
                DirList.Path = DriveList.Drive
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub DirList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirList.SelectedIndexChanged

    End Sub

    Private Sub DirList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirList.Click
    End Sub

    Private Sub DirList_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirList.Change
        Try
            If Loading = False Then
                Cursor.Current = Cursors.WaitCursor

                ' Columns are rebuilt here because LoadCompanyList adds them only when companies
                ' exist. Without this, an empty folder would leave a list with no columns.
                lstCompanies.Clear()
                lstCompanies.Columns.Add("Company Name", 150, HorizontalAlignment.Left)
                lstCompanies.Columns.Add("Path", 250, HorizontalAlignment.Left)
                LoadCompanyList(DirList.Path)
                Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Cursor.Current = Cursors.Default
        End Try


    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            Dim selectedPath As String
            ' Sub-item 1 is the Path column. With nothing selected, SelectedItems(0) throws and
            ' the Catch asks the user to pick a company.
            selectedPath = lstCompanies.SelectedItems(0).SubItems(1).Text
            objCombo.Text = selectedPath
            Me.Close()
        Catch Ex As Exception
            MessageBox.Show("Please select a company from List ", "Peachree Integration 2006")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
#End Region
End Class
