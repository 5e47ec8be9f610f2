''' <summary>
''' Collects a server, a login and a database name, then opens, creates or upsizes a SQL-side
''' database and reports the outcome through read-only properties. The OK tool chooses one of three
''' paths from upsize and fromOpen, and the caller's Type value steers validation and the open path.
''' Each path first calls ff_ValidateConnectivity, which opens a connection with no catalog to check
''' that the server is reachable, its version and its product flavor. On success a path copies the
''' trimmed entries into the private fields, writes connection settings under the BQ100 registry key
''' and closes the form. Closing always saves the entries and a comma-joined server list for the
''' next Load, and the populate flag is cleared whenever server or login text changes so the
''' database drop-down is queried again.
''' </summary>
Public Class frmSSDB
#Region "Private Variables"
    ''' <summary>
    ''' Shared instance handed out by DefInstance; it is replaced whenever it is Nothing or has been
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmSSDB
    ''' <summary>
    ''' True only while DefInstance is constructing a replacement form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' When True, OK runs the upsize path and ignores fromOpen.
    ''' </summary>
    Dim _upsize As Boolean
    ''' <summary>
    ''' Result read by the caller through success; cleared on Cancel and on every failed create or
    ''' upsize.
    ''' </summary>
    Dim _success As Boolean
    ''' <summary>
    ''' The four fields below are filled only by the open and create paths once they succeed.
    ''' </summary>
    Dim _serverName As String
    Dim _dataFileName As String
    Dim _userName As String
    Dim _passwd As String
    Dim _fromOpen As Boolean
    ''' <summary>
    ''' While False, the database drop-down rebuilds its list before opening; any edit to server,
    ''' user or password clears it.
    ''' </summary>
    Dim populate As Boolean
    ''' <summary>
    ''' Provider kind, compared upper-cased against SQL, MSDE, MYSQL and ORACLE.
    ''' </summary>
    Dim _Type As String
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because subInitializeForm touches the toolbar and the
    ''' tab control it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        subInitializeForm()
    End Sub

#Region "Public Properties"
    ''' <summary>
    ''' Lazily creates the form and creates it again if the previous one was disposed, so callers
    ''' always get a usable instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmSSDB
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSSDB()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmSSDB)
            m_vb6FormDefInstance = value
        End Set
    End Property

    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal value As String)
            _Type = value
        End Set
    End Property

    Public Property upsize() As Boolean
        Get
            Return _upsize
        End Get
        Set(ByVal value As Boolean)
            _upsize = value
        End Set
    End Property
    Public Property fromOpen() As Boolean
        Get
            Return _fromOpen
        End Get
        Set(ByVal Value As Boolean)
            _fromOpen = Value
        End Set
    End Property

    ReadOnly Property success() As Boolean
        Get
            Return _success
        End Get
    End Property

    ReadOnly Property ServerName() As String
        Get
            Return _serverName
        End Get
    End Property

    ''' <summary>
    ''' Holds the trimmed database (catalog) name from the combo, not a path on disk.
    ''' </summary>
    ReadOnly Property DataFileNameName() As String
        Get
            Return _dataFileName
        End Get
    End Property

    ReadOnly Property UserName() As String
        Get
            Return _userName
        End Get
    End Property

    ''' <summary>
    ''' The trimmed password as typed; only the registry copy goes through DoEncrypt.
    ''' </summary>
    ReadOnly Property Passwd() As String
        Get
            Return _passwd
        End Get
    End Property
#End Region

#Region "Click Event procedures"
    ''' <summary>
    ''' Leaves silently when the server is blank, or when SQL login is in use and the user ID is
    ''' blank.
    ''' </summary>
    Private Sub cmdOK_Click()
        If cmbServerName.Text.Trim = "" Then
            Exit Sub
        End If

        If chkUseWinAuth.Checked = False Then
            If txtUserID.Text.Trim = "" Then
                Exit Sub
            End If
        End If

        ' Only reachable with a blank user when Windows authentication is checked; the later paths
        ' and the registry then see sa.
        If txtUserID.Text = "" Then
            txtUserID.Text = "sa"
        End If

        If upsize = False Then
            Cursor.Current = Cursors.WaitCursor
            ' The Finally restores the cursor whether the open or create path returns normally or
            ' throws.
            Try
                If fromOpen = True Then
                    fp_openExistingDB()
                Else
                    Me.fp_CreateNewSQLFile()
                End If
            Catch Exep As Exception

            Finally
                Cursor.Current = Cursors.Default
            End Try
        Else
            Me.fp_UpsizeAccessToSQL()
        End If
    End Sub
    ''' <summary>
    ''' Closing still triggers FormClosing, so the entries are saved even on Cancel.
    ''' </summary>
    Private Sub cmdCancel_Click()
        _success = False
        Close()

    End Sub
#End Region

#Region "FormEvent procedures"
    Private Sub frmSSDB_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'We must check this on exit here. In sub Click Event on Ok
        'the variable is not yet loaded
        gf_SaveRegSetting("BQ100", Me.Name, "ServerName", cmbServerName.Text)
        gf_SaveRegSetting("BQ100", Me.Name, "UserID", txtUserID.Text)
        gf_SaveRegSetting("BQ100", Me.Name, "DatabaseName", cmbDatabaseName.Text)
        ' Read back by subInitializeForm, which docks the toolbar at the bottom only when the
        ' stored value is "1".
        gf_SaveRegSetting("BQ100", Me.Name, "DockedPosition", TB.Toolbars(0).DockedPosition)

        ' Rewrites ServerList with the current server first, after the individual values above.
        fp_SaveServerName()
    End Sub

    ''' <summary>
    ''' Restores the last server, fills the server list from the comma-separated ServerList value
    ''' and restores the user and database names.
    ''' </summary>
    Private Sub frmSSDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If fromOpen = True Then
            lblCaption.Text = "Open BillQuick SQL database"
        End If
        ' Appending "" turns a Nothing result into an empty string.
        cmbServerName.Text = gf_GetRegSetting("BQ100", Me.Name, "ServerName", "") & ""
        Dim found As Boolean
        Try
            Dim tempStr As String = gf_GetRegSetting("BQ100", Me.Name, "ServerList", "") & ""
            If tempStr <> "" Then
                ' Example: ServerList "A,B" with a saved server "C" gives the items A, B and C,
                ' because C is added when no item matches.
                Dim arrServers() As String = tempStr.Split(",")
                If arrServers.Length > 0 Then
                    Dim intLoop As Integer
                    For intLoop = 0 To arrServers.Length - 1
                        cmbServerName.Items.Add(arrServers(intLoop))
                        If arrServers(intLoop) = cmbServerName.Text Then
                            found = True
                        End If
                    Next
                    If found = False Then
                        cmbServerName.Items.Add(cmbServerName.Text)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
        txtUserID.Text = gf_GetRegSetting("BQ100", Me.Name, "UserID", "sa") & ""
        ' The password is never restored from the registry.
        txtPassword.Text = ""
        cmbDatabaseName.Text = gf_GetRegSetting("BQ100", Me.Name, "DatabaseName", "") & ""
    End Sub

    Private Sub cmbServerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbServerName.TextChanged
        populate = False
    End Sub
#End Region
#Region "Procedures"
    ''' <summary>
    ''' The fields are filled and the form closed only when isValidDB returns True, which may happen
    ''' after a conversion.
    ''' </summary>
    Private Sub fp_openExistingDB()
        If ff_ValidateConnectivity() = False Then
            Exit Sub
        End If
        If isValidDB() = True Then
            _success = True
            _serverName = cmbServerName.Text.Trim
            _dataFileName = cmbDatabaseName.Text.Trim
            _userName = txtUserID.Text.Trim
            _passwd = txtPassword.Text.Trim
            Me.Close()
        Else
            MessageBox.Show("The database name is not a valid name", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Builds a provider-specific connection string and reads Miscellaneous.VersionNum; returns
    ''' True when it is exactly "10.00" or after a successful conversion, and returns False on a
    ''' refused conversion or any exception.
    ''' </summary>
    Private Function isValidDB() As Boolean
        Dim Conn As OleDb.OleDbConnection
        Dim connSt As String
        Dim Version As String = Nothing
        Select Case _Type.ToUpper
            Case "SQL", "MSDE"
                ' Compares against Unchecked, so an Indeterminate box also selects integrated
                ' security.
                If chkUseWinAuth.CheckState <> CheckState.Unchecked Then
                    connSt = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & ";Initial Catalog=" & cmbDatabaseName.Text.Trim & ";Integrated Security = SSPI;"
                Else
                    connSt = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & _
                                                  ";Initial Catalog=" & cmbDatabaseName.Text.Trim & _
                                                  ";User ID=" & txtUserID.Text.Trim & _
                                                  ";Password=" & txtPassword.Text.Trim & ";"
                End If

            ' The MySQL string always carries port 3306 and option=3, with the server as Location
            ' and the database as Data Source.
            Case "MYSQL"
                connSt = "Provider=MySQLProv" & _
                            ";Location=" & cmbServerName.Text.Trim & _
                            ";Data Source=" & cmbDatabaseName.Text.Trim & _
                            ";User ID=" & txtUserID.Text.Trim & _
                            ";Password=" & txtPassword.Text.Trim & _
                            ";option=3;port=3306;"
            Case "ORACLE"

        End Select
        Dim DBN As String
        DBN = cmbDatabaseName.Text.Trim
        'attempt to open the database as an OleDB
        Try


            Conn = New OleDb.OleDbConnection(connSt)
            Conn.Open()

            Dim MyCmd As New OleDb.OleDbCommand("SELECT Miscellaneous.VersionNum From Miscellaneous", Conn)

            Version = CStr(MyCmd.ExecuteScalar)
            MyCmd.Dispose()

            Conn.Close()
            Conn = Nothing
            ' An exact string comparison: "9.00" and "10.0" both lead to the update prompt.
            If Version <> "10.00" Then
                'File has older version String and must be converted

                Dim errMessage As String
                Dim Answer As DialogResult
                errMessage = ""
                errMessage &= My.Resources.ApplicationName & " has detected that your database needs" & vbCrLf
                errMessage &= "to be updated to the current version. " & My.Resources.ApplicationName & " " & vbCrLf
                errMessage &= "cannot open this file unless the file is updated. " & vbCrLf
                errMessage &= vbCrLf
                errMessage &= "Would you like to update your database? " & vbCrLf & vbCrLf
                errMessage &= DBN.Trim & vbCrLf

                Answer = MessageBox.Show(errMessage, My.Resources.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If Answer = Windows.Forms.DialogResult.Yes Then
                    ' Lets pending paint messages run before the blocking converter launch.
                    Application.DoEvents()
                    Dim myBQUpdate As Process
                    Dim BinLoc As String
                    Dim ConversionResult As String
                    'Update the File


                    'launch the conversion process
                    DBN = DBN.Trim
                    ' MSDE is recorded as the SQL provider; other types are recorded upper-cased.
                    If _Type.ToUpper = "MSDE" Then
                        gp_WritetoReg("SOFTWARE\BQE\BQ100\", "DataProvider", "SQL")
                    Else
                        gp_WritetoReg("SOFTWARE\BQE\BQ100\", "DataProvider", _Type.ToUpper)
                    End If
                    ' The converter receives its inputs through these registry values rather than
                    ' through command-line arguments.
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "FiletoConvert", DBN)
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "DataSource", cmbServerName.Text.Trim)
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "InitialCatalog", cmbDatabaseName.Text.Trim)
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaID", txtUserID.Text.Trim)
                    If txtPassword.Text.Trim <> "" Then
                        ' A non-blank password is stored encrypted; a blank one is stored as an
                        ' empty string.
                        gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaPwd", DoEncrypt(txtPassword.Text.Trim))
                    Else
                        gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaPwd", "")
                    End If
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "UseWinAuth", chkUseWinAuth.CheckState)


                    ' Takes the folder of the running executable; for example ...\App\Main.exe
                    ' gives ...\App, and the converter is expected there.
                    BinLoc = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar))
                    myBQUpdate = Process.Start(BinLoc & "\BQConvert100.exe")
                    ' Blocks the UI thread until the converter exits; its outcome is then read
                    ' from ConversionResult.
                    myBQUpdate.WaitForExit()
                    myBQUpdate.Dispose()
                    ConversionResult = gf_GetfromReg("SOFTWARE\BQE\BQ100\", "ConversionResult")
                    Application.DoEvents()
                    ' Only "Failed" and "Aborted" stop the open; any other value, including empty,
                    ' is treated as success.
                    Select Case ConversionResult
                        Case "Failed"
                            MessageBox.Show("Database Conversion Failed Please contact your Software vendor", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        Case "Aborted"
                            MessageBox.Show("Database Conversion was aborted", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                    End Select

                    Me.Visible = False

                    Dim Initial_Catalog As String
                    Initial_Catalog = "Initial Catalog=" & cmbDatabaseName.Text.Trim

                    ' The converter may leave a different catalog name in InitialCatalog, so it is
                    ' read back and written into the combo.
                    gs_InitialCatalog = gf_GetfromReg("SOFTWARE\BQE\BQ100\", "InitialCatalog")
                    cmbDatabaseName.Text = gs_InitialCatalog

                    ' Example: "Initial Catalog=Old" becomes "Initial Catalog=New"; MYSQL strings
                    ' have no such part, so for them Replace leaves the string unchanged.
                    connSt = connSt.Replace(Initial_Catalog, "Initial Catalog=" & gs_InitialCatalog)
                    gs_ConnectString = connSt
                    gp_cnGlobal(True)

                    'in SQL the standard roles must be created to propagate rights
                    Try
                        ' A failure while creating the accounts does not stop the open from
                        ' succeeding.
                        gf_CreateSQLAccounts(cnGlobal)
                    Catch ex As Exception
                    End Try
                    Return (True)
                Else
                    'Conversion is aborted  by the user
                    Return (False)
                End If
            End If
            Return (True)
        Catch Exep As Exception
            ' Closes the connection if the failure happened after it was opened.
            If Conn IsNot Nothing AndAlso Conn.State = ConnectionState.Open Then
                Conn.Close()
                Conn = Nothing
            End If
            Return (False)
        End Try
    End Function
    ''' <summary>
    ''' Creates the database through gf_CreateSQLDatabase, records the settings, then fetches the
    ''' resulting connection string and sets up the accounts on it.
    ''' </summary>
    Private Sub fp_CreateNewSQLFile()
        'close the connection if any open one existing
        If cnGlobal.State = ConnectionState.Open Then
            cnGlobal.Close()
            Num_of_open_Cn = 0
        End If
        If ff_ValidateConnectivity() = False Then
            Exit Sub
        End If
        Dim Msg As String
        ' Msg is passed in pre-filled with 255 spaces and trimmed only after GetDBConnectString
        ' has also written to it.
        Msg = Space(255)
        Try
            Dim Cn As OleDb.OleDbConnection
            Dim Resp As Integer
            Dim ConnectionString, Initial_Catalog As String
            Dim Server_Path, Device_Path As String
            ' Checkbox flags become 0 or 1: CInt(True) is -1 and Math.Abs makes it 1, while False
            ' stays 0; Windows authentication is passed as the string "1" or "0".
            Resp = gf_CreateSQLDatabase("BQ100", Trim(Me.cmbServerName.Text), Trim(txtUserID.Text), Trim(txtPassword.Text), Trim(cmbDatabaseName.Text), Msg, Application.StartupPath, Math.Abs(CInt(chkUseWinAuth.Checked)).ToString, 1, Math.Abs(CInt(chkUseSQLDMO.Checked)))

            ' A nonzero response shows the code and message and leaves the form open for another
            ' try.
            If Resp <> 0 Then
                MessageBox.Show(Resp & vbNewLine & Msg, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _success = False
            Else
                _success = True
                'Store the filename for the chosen database to be returned
                _serverName = cmbServerName.Text.Trim
                _dataFileName = cmbDatabaseName.Text.Trim
                _userName = txtUserID.Text.Trim
                _passwd = txtPassword.Text.Trim
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "DataSource", cmbServerName.Text.Trim)
                ' DataProvider is fixed to SQL here, whatever Type holds.
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "DataProvider", "SQL")
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "InitialCatalog", cmbDatabaseName.Text.Trim)
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaID", txtUserID.Text.Trim)
                If txtPassword.Text.Trim <> "" Then
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaPwd", DoEncrypt(txtPassword.Text.Trim))
                Else
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaPwd", "")
                End If
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "UseWinAuth", chkUseWinAuth.CheckState)


                ' Space-filled buffers that GetDBConnectString writes into; each is trimmed
                ' afterwards.
                ConnectionString = Space(255)
                Initial_Catalog = Space(255)
                Server_Path = Space(255)
                Device_Path = Application.StartupPath


                Resp = GetDBConnectString("BQ100", Device_Path, ConnectionString, Initial_Catalog, Msg, Server_Path)

                ConnectionString = ConnectionString.Trim
                Cn = New OleDb.OleDbConnection(ConnectionString)
                ' The Finally closes and disposes Cn even if account creation throws; the outer
                ' Catch then reports the error and Me.Close is skipped.
                Try
                    Cn.Open()
                    gf_CreateSQLAccounts(Cn)
                Finally
                    Cn.Close()
                    Cn.Dispose()
                End Try

                Initial_Catalog = Initial_Catalog.Trim
                Msg = Msg.Trim
                Server_Path = Server_Path.Trim
                ' The global connect string and provider change only when GetDBConnectString
                ' returned 0.
                If Resp = 0 Then
                    gs_ConnectString = ConnectionString
                    gs_DataProvider = "SQL"
                End If


                Me.Close()
            End If
        Catch Exp As Exception
            gp_ExceptionHandler(Exp, False, True)
        End Try
    End Sub

    ''' <summary>
    ''' Upsizes the database behind the current gs_ConnectString into a new SQL database, then sets
    ''' up accounts and registry settings for it.
    ''' </summary>
    Private Sub fp_UpsizeAccessToSQL()
        'upsize the Access Database as SQL database
        If ff_ValidateConnectivity() = False Then
            Exit Sub
        End If
        Dim ReturnCode As Long
        Dim Msg As String 'Message to be returned by the function

        ' A blank database name is refused here, before the upsize call.
        If cmbDatabaseName.Text.Trim = "" Then
            Msg = "Please specify name for the " & My.Resources.ApplicationName & " database."
            MessageBox.Show(Msg, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            _success = False
            Exit Sub
        End If


        Msg = Space(255)


        ReturnCode = gf_upsizeSqlDatabase("BQ100", cmbServerName.Text.Trim, txtUserID.Text.Trim, txtPassword.Text.Trim, cmbDatabaseName.Text.Trim, gs_ConnectString, Msg, Math.Abs(CInt(chkUseWinAuth.Checked)).ToString)

        If ReturnCode <> 0 Then
            ' 880003 is shown as a name that already exists and 880013 as a missing name; any
            ' other code shows both the returned message and the number.
            If ReturnCode = 880003 Then
                Msg = "Database ( " & cmbDatabaseName.Text.Trim & " ) already exits on your server."
                Msg += (vbCrLf & "Please specify another name for the " & My.Resources.ApplicationName & " database.")
                MessageBox.Show(Msg, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf ReturnCode = 880013 Then
                Msg = "Please specify name for the " & My.Resources.ApplicationName & " database."
                MessageBox.Show(Msg, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Err Message : " & Msg, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MessageBox.Show("Err No= :" & ReturnCode, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            _success = False
        Else

            _success = True
            Try
                Dim CN As OleDb.OleDbConnection
                Dim ConnectionString As String
                ' Connects to the newly created database, using integrated security or SQL login
                ' to match the checkbox.
                If chkUseWinAuth.Checked Then
                    ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & ";Initial Catalog=" & cmbDatabaseName.Text.Trim & ";Integrated Security = SSPI;"
                Else

                    ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & _
                                                    ";Initial Catalog=" & cmbDatabaseName.Text.Trim & _
                                                    ";User ID=" & txtUserID.Text.Trim & _
                                                    ";Password=" & txtPassword.Text.Trim & ";"
                End If
                CN = New OleDb.OleDbConnection
                CN.ConnectionString = ConnectionString
                CN.Open()

                ' The connection is closed even when account creation throws; the exception then
                ' reaches the Catch, which clears _success.
                Try
                    gf_CreateSQLAccounts(CN)
                Finally
                    CN.Close()
                End Try
                CN = Nothing

                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "DataSource", cmbServerName.Text.Trim)
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "InitialCatalog", cmbDatabaseName.Text.Trim)
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaID", txtUserID.Text.Trim)
                If txtPassword.Text.Trim <> "" Then
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaPwd", DoEncrypt(txtPassword.Text.Trim))
                Else
                    gp_WritetoReg("SOFTWARE\BQE\BQ100\", "SQLsaPwd", "")
                End If
                gp_WritetoReg("SOFTWARE\BQE\BQ100\", "UseWinAuth", chkUseWinAuth.CheckState)

            Catch Exp As Exception
                _success = False
                gp_ExceptionHandler(Exp, False, True)
            End Try
        End If
        ' Reached after both success and failure, so a failed upsize also closes the form once
        ' validation and the name check have passed.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a connection with no Initial Catalog only to test the server; On Error Resume Next
    ''' lets Open fail and the error is then inspected through Err.
    ''' </summary>
    Private Function ff_ValidateConnectivity() As Boolean
        Dim Cn As New OleDb.OleDbConnection
        On Error Resume Next
        With Cn
            Select Case _Type.ToUpper
                Case "MYSQL"
                    .ConnectionString = "Provider=MySQLProv" & _
                                   ";Location=" & cmbServerName.Text.Trim & _
                                   ";Data Source=;User ID=" & txtUserID.Text.Trim & _
                                    ";Password=" & txtPassword.Text.Trim & _
                                     ";option=3;port=3306;"
                Case "ORACLE"

                Case Else
                    If chkUseWinAuth.Checked = True Then
                        .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & _
                                        ";Initial Catalog=" & _
                                        ";Integrated Security = SSPI;"
                    Else
                        .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & _
                                        ";Initial Catalog=" & _
                                       ";User ID=" & txtUserID.Text.Trim & _
                                        ";Password=" & txtPassword.Text.Trim & ";"
                    End If
            End Select

            .Open()
        End With
        If Err.Number <> 0 Then
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' The exact provider message for an unreachable server gets a friendlier text; other
            ' errors are shown as reported.
            If Err.Description = "[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied." Then
                MessageBox.Show("Cannot open connection to the specified server. Please make sure the server name is correct.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                MessageBox.Show("Error Occurred: " & Err.Description, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Cn.Close()
            Cn = Nothing
            ff_ValidateConnectivity = False
            Exit Function
        End If

        ' Applies only to Type SQL, not MSDE, and is a string comparison: "06.50.0201" sorts below
        ' "07" and is rejected, while "08.00.2039" and "10.00.1600" pass.
        If _Type.ToUpper = "SQL" And Cn.ServerVersion < "07" Then
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show(My.Resources.ApplicationName & " requires SQL Server version 7.0 or better", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Cn.Close()
            Cn = Nothing
            ff_ValidateConnectivity = False
            Exit Function
        End If

        ' When a product flavor is set and is not ENT, a server whose flavor reads "SQL" is
        ' rejected; an empty flavor skips the check.
        If gs_ProdFlavor <> "ENT" And gs_ProdFlavor <> "" Then
            If gf_GetSQLFlavor(Cn) = "SQL" Then
                MessageBox.Show("The sever name you provided is not a SQL Express server.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cn.Close()
                Cn = Nothing
                ff_ValidateConnectivity = False
                Exit Function
            End If
        End If


        Cn.Close()
        Cn = Nothing


        ff_ValidateConnectivity = True
    End Function
    Private Sub cmdHelp_Click()
        Try
            gp_ShowHelp(237, Me)


        Catch Exp As Exception
            gp_ExceptionHandler(Exp, False, True)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the saved toolbar dock position and tab styling once the form is built.
    ''' </summary>
    Private Sub subInitializeForm()
        If gf_GetRegSetting("BQ100", Me.Name, "DockedPosition", "0") = "1" Then TB.Toolbars(0).DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        gp_SetTabs(tcBack)

    End Sub

    ''' <summary>
    ''' Example: text "B" with items A, B, C saves "B,A,C"; the current server always comes first
    ''' and is not repeated.
    ''' </summary>
    Private Sub fp_SaveServerName()
        Try
            Dim ServerList As String

            Dim intLoop As Integer
            ServerList = cmbServerName.Text

            If Me.cmbServerName.Items.Count > 0 Then
                For intLoop = 0 To Me.cmbServerName.Items.Count - 1
                    If cmbServerName.Items(intLoop).ToString <> cmbServerName.Text Then
                        ServerList &= "," & cmbServerName.Items(intLoop).ToString
                    End If
                Next
            End If
            gf_SaveRegSetting("BQ100", Me.Name, "ServerList", ServerList)
        Catch Exp As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Routes the toolbar keys kHelp, kCancel and kOK; any other key is ignored.
    ''' </summary>
    Private Sub TB_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kHelp"
                cmdHelp_Click()
            Case "kCancel"
                cmdCancel_Click()
            Case "kOK"
                cmdOK_Click()
        End Select
    End Sub

    ''' <summary>
    ''' Disables the user and password boxes under Windows authentication, keeping their text.
    ''' </summary>
    Private Sub chkUseWinAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseWinAuth.CheckedChanged

        If chkUseWinAuth.Checked Then
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        Else
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' The list is rebuilt only while populate is False.
    ''' </summary>
    Private Sub cmbDatabaseName_BeforeDropDown(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbDatabaseName.BeforeDropDown
        If populate = False Then
            fp_populateDBNames()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the password and the user ID boxes.
    ''' </summary>
    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged, txtUserID.TextChanged
        populate = False
    End Sub
    ''' <summary>
    ''' Repeats the OK preconditions and the connectivity checks on its own connection, then lists
    ''' the databases that contain a BQSTable table.
    ''' </summary>
    Private Sub fp_populateDBNames()
        If cmbServerName.Text.Trim = "" Then
            Exit Sub
        End If

        If chkUseWinAuth.Checked = False Then
            If txtUserID.Text.Trim = "" Then
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New OleDb.OleDbConnection
        Dim dt As DataTable
        Dim SchemaTable As DataTable
        Dim rw As DataRow

        ' Resume Next stays in force for the rest of the procedure, so later errors, including
        ' those in the loop, are skipped as well.
        On Error Resume Next
        With cn
            If chkUseWinAuth.Checked = True Then
                .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & ";Initial Catalog=" & ";Integrated Security = SSPI;"
            Else
                .ConnectionString = "Provider=SQLOLEDB;Data Source=" & cmbServerName.Text.Trim & _
                        ";Initial Catalog=" & ";User ID=" & txtUserID.Text.Trim & _
                        ";Password=" & txtPassword.Text.Trim & ";"
            End If
            .Open()
        End With

        If Err.Number <> 0 Then
            'this is an error in 2000 that may show when you try to access a database
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Cursor = Cursors.Default
            MessageBox.Show("Error Occurred:" & Err.Number & vbCrLf & Err.Description, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cn.Close()
            cn = Nothing
            Exit Sub
        End If

        If cn.ServerVersion < "07" Then
            Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Cursor = Cursors.Default
            MessageBox.Show(My.Resources.ApplicationName & " requires server version 7.0 or better", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            cn.Close()
            cn = Nothing
            Exit Sub
        End If

        If gs_ProdFlavor <> "ENT" And gs_ProdFlavor <> "" Then
            If gf_GetSQLFlavor(cn) = "SQL" Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("The sever name you provided is not a SQL Express server.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                cn.Close()
                cn = Nothing
                Exit Sub
            End If
        End If

        ' A single Nothing restriction returns every catalog on the server.
        SchemaTable = cn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Catalogs, New Object() {Nothing})

        Dim CatalogName As String
        Dim i As Int16
        dt = New DataTable
        dt.Columns.Add("Database")
        For i = 0 To SchemaTable.Rows.Count - 1
            CatalogName = SchemaTable.Rows(i)("CATALOG_NAME").ToString
            CatalogName = CatalogName.ToUpper
            ' Skips MASTER, MSDB, MODEL, PUBS, NORTHWIND and names ending in ARK, comparing
            ' upper-cased names; for example "msdb" is skipped and "Acme" is checked.
            If CatalogName.Substring(CatalogName.Length - 3) <> "ARK" And CatalogName <> "MASTER" And CatalogName <> "MSDB" And CatalogName <> "MODEL" And CatalogName <> "PUBS" And CatalogName <> "NORTHWIND" Then
                Dim TblSchema As DataTable
                ' Restrictions are catalog, schema, table name and table type; a database is
                ' listed only if BQSTable exists in it.
                TblSchema = cn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, _
                                New Object() {CatalogName, Nothing, "BQSTable", Nothing})

                If TblSchema.Rows.Count > 0 Then
                    rw = dt.NewRow
                    ' The original case of the name is shown, not the upper-cased copy used for
                    ' filtering.
                    rw.Item("Database") = SchemaTable.Rows(i)("CATALOG_NAME").ToString
                    dt.Rows.Add(rw)
                End If
                TblSchema = Nothing
            End If
        Next

        ' Unbinds the old table before binding the new one.
        If Not cmbDatabaseName.DataSource Is Nothing Then
            cmbDatabaseName.DataSource = Nothing
        End If

        cmbDatabaseName.DataSource = dt
        cmbDatabaseName.DisplayMember = "Database"
        cmbDatabaseName.ValueMember = "Database"

        dt = Nothing
        SchemaTable = Nothing
        cn.Close()
        cn = Nothing
        Me.Cursor = Cursors.Default
        ' The server list is saved only once a list of databases has been fetched.
        fp_SaveServerName()
    End Sub

    ''' <summary>
    ''' Hides the column header and widens the only column to the combo's width.
    ''' </summary>
    Private Sub cmbDatabaseName_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbDatabaseName.InitializeLayout
        gp_SetColorScheme(sender, False, False, True, True, 10, 0)
        With e.Layout.Bands(0)
            .Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
            .ColHeadersVisible = False
            .Columns(0).Width = cmbDatabaseName.Width
        End With
        e.Layout.Override.HeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Left
    End Sub

    Private Sub lblRefreshServerList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRefreshServerList.Click
        Cursor.Current = Cursors.WaitCursor
        Dim s As String
        ' Enumerates the SQL Server instances visible on the network.
        Dim dataTable As DataTable = Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
        If Not (dataTable Is Nothing) Then
            Dim i As Integer
            For i = 0 To dataTable.Rows.Count - 1
                s = dataTable.Rows(i)("ServerName")
                If Not IsDBNull(dataTable.Rows(i)("InstanceName")) Then
                    ' A named instance is added as server\instance, for example HOST with
                    ' SQLEXPRESS gives HOST\SQLEXPRESS.
                    s = s + "\" + dataTable.Rows(i)("InstanceName")
                End If
                ' FindStringExact keeps names that are already in the list from being added twice.
                If cmbServerName.FindStringExact(s) < 0 Then
                    cmbServerName.Items.Add(s)
                End If
            Next
        End If
        Cursor.Current = Cursors.Default
    End Sub
End Class
