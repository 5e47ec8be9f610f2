' Lets the user attach files to a record, list them in a grid, and save, open or remove the links
' held in the LinkedFiles table. The caller sets EntryType and LinkedRecordID before the form
' loads. Load then builds the dtNew columns, reads the matching LinkedFiles rows into dtNew and
' binds it to the grid. Files picked in a dialog or dropped on the grid become new rows marked
' IsDirty = -1, and are copied into the shared folder first when that option is on. Saving writes
' only dirty rows, inserting those without a LinkedFileID and updating the rest, while removal
' deletes from the table as soon as the user confirms.
Imports System.IO
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports BQInstrument100

Public Class frmFileAttachment
    ''' <summary>
    ''' Entry type and record key that select which LinkedFiles rows are loaded and that are stamped
    ''' on every row added. Both must be set before the form loads, since Load reads them.
    ''' </summary>
    Private _EntryType As Integer = 0
    Private _LinkedRecordID As String = ""
    Private _Callingform As String = ""
    ''' <summary>
    ''' Grid data source with one row per linked file. Its column order, fixed by
    ''' fp_DefineGridDataTable, is what the positional cell reads in the kRemove case rely on.
    ''' IsDirty is -1 for rows that need saving and 0 otherwise.
    ''' </summary>
    Dim dtNew As New DataTable
    Dim isGridDirty As Boolean = False
    ''' <summary>
    ''' Set to True by gridFileList_BeforeRowsDeleted only when the user confirms, so the kRemove
    ''' case can tell whether the delete went ahead.
    ''' </summary>
    Dim isRowsDeleteConfirmed As Boolean = False

    Public Property CallingForm() As String
        Get
            Return _Callingform
        End Get
        Set(ByVal value As String)
            _Callingform = value
        End Set
    End Property
    Public Property EntryType() As Integer
        Get
            Return _EntryType
        End Get
        Set(ByVal value As Integer)
            _EntryType = value
        End Set
    End Property
    ''' <summary>
    ''' Declared without a type, so it is Object; the setter stores the value into the String field
    ''' by implicit conversion.
    ''' </summary>
    Public Property LinkedRecordID()
        Get
            Return _LinkedRecordID
        End Get
        Set(ByVal value)
            _LinkedRecordID = value
        End Set
    End Property
    Private Sub TB_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kClose"
                Me.Close()
            Case "kHelp"
                cmdHelp_Click()
            Case "kAdd"
                fp_SelectFile()
            Case "kAutoFit"
                ' The state button's Checked value chooses between fitting all columns to the grid
                ' width and letting each column keep its own width.
                If (CType(TB.Tools("kAutofit"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked) Then
                    gridFileList.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                Else
                    gridFileList.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
                End If
            Case "kSave"
                fp_Save()
            Case "kRemove"
                gp_AutoSelectActiveRow(gridFileList)
                ' Log lines are built before the delete because the rows leave the grid once it
                ' runs. Cells(5) and Cells(2) are LinkedRecordID and Description by position in
                ' dtNew, so each detail reads like the save log, for example R1:File - a.txt.
                Dim r As Integer = gridFileList.Selected.Rows.Count
                Dim intX As Integer = 0
                Dim strID As String, strName As String
                Dim logLines As New List(Of String)
                For intX = 0 To (r - 1)
                    strID = gridFileList.Selected.Rows(intX).Cells(5).Value.ToString()
                    strName = gridFileList.Selected.Rows(intX).Cells(2).Value.ToString()
                    ' Fields are user id, area, action and detail, each pair joined by ~,
                    ' Chr(246), ~, the same layout used by the save log lines.
                    logLines.Add(gs_userid & "~" & Chr(246) & "~" & "Link Files " & "~" & Chr(246) & "~" & "Delete" & "~" & Chr(246) & "~" & strID & ":" & strName)
                Next
                ' This raises BeforeRowsDeleted, which asks for confirmation and deletes the rows
                ' from LinkedFiles at once. The log lines above are written only if that prompt is
                ' answered Yes.
                isRowsDeleteConfirmed = False
                gridFileList.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.DeleteRows)
                If isRowsDeleteConfirmed Then
                    For Each strLine As String In logLines
                        WriteToEventLogFile(strLine)
                    Next
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Walks dtNew and writes each row whose IsDirty is not 0, building SQL text for the provider
    ''' named in gs_DataProvider. A row whose statement throws keeps IsDirty -1, so it is tried
    ''' again on the next save or offered at close. The confirmation appears if at least one
    ''' statement ran without an exception.
    ''' </summary>
    Private Sub fp_Save()
        Dim strSQL As String
        Dim intX As Integer
        Dim strFileURL As String, strDesc As String, strEntryType As String, strNow As String
        Dim savedmsgshown As Boolean = False
        If Not dtNew Is Nothing Then
            If dtNew.Rows.Count > 0 Then
                For intX = 0 To dtNew.Rows.Count - 1
                    ' Rows loaded from the database and rows already saved carry 0 and are skipped
                    ' here.
                    If dtNew.Rows(intX).Item("IsDirty") = 0 Then Continue For
                    Dim isnew As Boolean = False
                    Dim strGUID As String = "", strRecordID As String = ""
                    strEntryType = "0"
                    strFileURL = ""
                    strDesc = ""
                    ' Rows added by fp_AddFiletoGrid get a LinkedFileID only once saved, while rows
                    ' loaded by fp_BuildDataset carry the database value, so DBNull here means the
                    ' row has never been saved.
                    If (dtNew.Rows(intX).Item("LinkedFileID") Is DBNull.Value) Then
                        isnew = True
                        strGUID = System.Guid.NewGuid().ToString()
                    Else
                        strGUID = dtNew.Rows(intX).Item("LinkedFileID").ToString()
                    End If

                    strRecordID = dtNew.Rows(intX).Item("LinkedRecordID") & ""
                    ' EntryType is Int16 in dtNew; assigning it to a String gives its digits, so 3
                    ' becomes "3".
                    strEntryType = dtNew.Rows(intX).Item("EntryType")
                    strFileURL = dtNew.Rows(intX).Item("FileURL") & ""
                    strFileURL = gf_CleanString(strFileURL)
                    strDesc = dtNew.Rows(intX).Item("Description") & ""
                    strDesc = gf_CleanString(strDesc)
                    ' The timestamp is taken once per row and then handed to the provider-specific
                    ' formatter below.
                    strNow = Now()

                    If isnew = True Then
                        strSQL = "INSERT INTO LinkedFiles(LinkedFileID,LinkedRecordID, EntryType, FileURL, Description,LastUpdated) VALUES("
                        strSQL = strSQL & "'" & strGUID & "',"
                        strSQL = strSQL & "'" & Replace(strRecordID, "'", "''") & "',"
                        ' strEntryType holds the number as text and is appended without quotes.
                        strSQL = strSQL & strEntryType & ","
                        strSQL = strSQL & "'" & strFileURL & "',"
                        strSQL = strSQL & "'" & strDesc & "',"
                        ' The "SQL" provider gets a quoted ISO date string; any other provider
                        ' gets the value of gf_GetDecimalDate appended without quotes.
                        If (gs_DataProvider = "SQL") Then
                            strSQL = strSQL & "'" & gf_ConvertDateToISOFormat(strNow) & "'"
                        Else
                            strSQL = strSQL & gf_GetDecimalDate(strNow)
                        End If
                        strSQL = strSQL & ");"
                        Try
                            gf_ExecuteQueryScalar(strSQL, Nothing)
                            WriteToEventLogFile(gs_userid & "~" & Chr(246) & "~" & "Link Files " & "~" & Chr(246) & "~" & "New" & "~" & Chr(246) & "~" & strRecordID & ":" & strDesc)
                            savedmsgshown = True
                            ' Clearing IsDirty and storing the GUID makes the next save of this
                            ' row take the UPDATE branch instead of inserting it again.
                            dtNew.Rows(intX).Item("IsDirty") = 0
                            dtNew.Rows(intX).Item("LinkedFileID") = strGUID
                        Catch ex As Exception
                            gp_ExceptionHandler(ex, False, False)
                        End Try
                    Else
                        ' Only Description and LastUpdated are written; FileURL, EntryType and
                        ' LinkedRecordID stay as they were inserted.
                        strSQL = "UPDATE LinkedFiles SET "
                        strSQL = strSQL & "Description = '" & strDesc & "',"
                        If (gs_DataProvider = "SQL") Then
                            strSQL = strSQL & "LastUpdated = '" & gf_ConvertDateToISOFormat(strNow) & "'"
                        Else
                            strSQL = strSQL & "LastUpdated = " & gf_GetDecimalDate(strNow)
                        End If
                        ' The key is matched as a brace-wrapped GUID string for the "SQL" provider
                        ' and as a {guid {...}} literal otherwise. The delete in
                        ' gridFileList_BeforeRowsDeleted uses the same two forms.
                        If (gs_DataProvider = "SQL") Then
                            strSQL = strSQL & " WHERE LinkedFileID = '{" & strGUID & "}';"
                        Else
                            strSQL = strSQL & " WHERE LinkedFileID = {guid {" & strGUID & "}};"
                        End If
                        Try
                            gf_ExecuteQueryScalar(strSQL, Nothing)
                            WriteToEventLogFile(gs_userid & "~" & Chr(246) & "~" & "Link Files " & "~" & Chr(246) & "~" & "Modify" & "~" & Chr(246) & "~" & strRecordID & ":" & strDesc)
                            savedmsgshown = True
                            dtNew.Rows(intX).Item("IsDirty") = 0
                        Catch ex As Exception
                            gp_ExceptionHandler(ex, False, False)
                        End Try

                    End If
                Next
            End If
        End If
        ' Shown once after all rows are processed, not once per row.
        If savedmsgshown Then gp_ShowConfirmMessage("File Links Saved Successfully!", True)
    End Sub

    Private Sub cmdHelp_Click()
        On Error GoTo ErrorHandler

        gp_ShowHelp((8420), Me)

        Exit Sub

ErrorHandler:
        gp_ErrHandler(Err.Number, Err.Description)
    End Sub

    ''' <summary>
    ''' Persists window placement for the next Load. When the window is not maximized, its bounds
    ''' are saved with State "0". When maximized, only State "2" is saved, so bounds saved in an
    ''' earlier session remain.
    ''' </summary>
    Private Sub frmFileAttachment_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Save the Form Size and Position
        If Not Me.WindowState = FormWindowState.Maximized Then
            gf_SaveRegSetting("BQ100", Me.Name, "Top", Me.Top)
            gf_SaveRegSetting("BQ100", Me.Name, "Height", Me.Height)
            gf_SaveRegSetting("BQ100", Me.Name, "Width", Me.Width)
            gf_SaveRegSetting("BQ100", Me.Name, "Left", Me.Left)
            gf_SaveRegSetting("BQ100", Me.Name, "State", "0")
        ElseIf Me.WindowState = FormWindowState.Maximized Then

            gf_SaveRegSetting("BQ100", Me.Name, "State", "2")
        End If

        ' Read back in Load, so the shared-folder choice carries across sessions.
        gf_SaveRegSetting("BQ100", Me.Name, "chkUseSharedFolder", chkUseSharedFolder.Checked)

        ' Ends the usage tracking that Load starts under the same form name.
        If Not objBQInstrumentGlobal Is Nothing Then
            objBQInstrumentGlobal.EndUsageTrack(Me.Name)
        End If


    End Sub

    ''' <summary>
    ''' Runs before FormClosed, and rows still marked IsDirty = -1 trigger a Yes/No prompt. Yes
    ''' saves through fp_Save and No discards the edits. In both cases the form still closes,
    ''' because e.Cancel is never set.
    ''' </summary>
    Private Sub frmFileAttachment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim DRows() As DataRow

        DRows = dtNew.Select("IsDirty = -1")
        If Not DRows Is Nothing Then
            If DRows.Length > 0 Then
                If (MsgBox(My.Resources.MsgSaveChanges, vbQuestion + vbYesNo, My.Resources.ApplicationName) = vbYes) Then
                    fp_Save()
                End If
            End If
        End If
    End Sub

    Private Sub frmFileAttachment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dTop As Integer, dLeft As Integer

        ' dLeft and dTop from gp_GetDefaultXY are used only when no Left or Top value has been
        ' saved; Width and Height fall back to 600 and 300.
        gp_GetDefaultXY(Me.Width, Me.Height, dLeft, dTop)
        ' State "2" is written by FormClosed for a maximized window, and restoring it maximizes
        ' without applying the saved bounds.
        If gf_GetRegSetting("BQ100", Me.Name, "State", "0") <> "2" Then
            Me.SetBounds(gf_GetRegSetting("BQ100", Me.Name, "Left", dLeft), gf_GetRegSetting("BQ100", Me.Name, "Top", dTop), gf_GetRegSetting("BQ100", Me.Name, "Width", "600"), gf_GetRegSetting("BQ100", Me.Name, "Height", "300"))
            Application.DoEvents()
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        chkUseSharedFolder.Checked = gf_GetRegSetting("BQ100", Me.Name, "chkUseSharedFolder", "0")
        ' The columns must exist before fp_GetData, since fp_BuildDataset fills rows by column
        ' name.
        fp_DefineGridDataTable()
        fp_GetData(_EntryType, _LinkedRecordID)

        If Not objBQInstrumentGlobal Is Nothing Then
            objBQInstrumentGlobal.StartUsageTrack(Me.Name)
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick several existing files and passes their full paths to fp_AddFiletoGrid. A
    ''' cancelled dialog yields an empty FileNames array, which fp_AddFiletoGrid ignores through its
    ''' length check.
    ''' </summary>
    Private Sub fp_SelectFile()
        Dim FileDialog As New OpenFileDialog
        Dim Filename() As String

        FileDialog.Filter = "All Files(*.*)|*.*"
        FileDialog.Multiselect = True
        FileDialog.Title = "Select File(s)"
        FileDialog.CheckFileExists = True
        FileDialog.ShowDialog()
        Filename = FileDialog.FileNames()

        fp_AddFiletoGrid(Filename)


        FileDialog.Dispose()

    End Sub

    ''' <summary>
    ''' Turns each path into a new dtNew row with IsDirty -1 and no LinkedFileID, so fp_Save will
    ''' insert it. Paths ending in .EXE, .COM, .BAT or .VBS, in any letter case, are skipped. With
    ''' the shared-folder option on and gs_SharedFolder set, the file is first copied there under a
    ''' free name. Otherwise, or if the copy throws, the row points at the original path.
    ''' </summary>
    Private Sub fp_AddFiletoGrid(ByVal pFileNames() As String)
        If pFileNames.Length > 0 Then
            Dim i As Integer
            Dim blnIsExe As Boolean, blnUseOriginalPath As Boolean
            Dim strFileName As String
            Dim drNew As DataRow
            For i = 0 To pFileNames.Length - 1
                drNew = dtNew.NewRow
                strFileName = pFileNames(i)
                If strFileName.ToUpper.EndsWith(".EXE") Or _
                   strFileName.ToUpper.EndsWith(".COM") Or _
                   strFileName.ToUpper.EndsWith(".BAT") Or _
                   strFileName.ToUpper.EndsWith(".VBS") Then

                    blnIsExe = True
                Else
                    Dim intCount As Integer
                    blnUseOriginalPath = True
                    If chkUseSharedFolder.Checked And Not gs_SharedFolder = "" Then
                        ' This appends to the global gs_SharedFolder itself, so later readers of
                        ' it see the trailing separator too.
                        If Not gs_SharedFolder.EndsWith(Path.DirectorySeparatorChar) Then gs_SharedFolder = gs_SharedFolder + Path.DirectorySeparatorChar
                        drNew("FileURL") = strFileName
                        If Not strFileName = "" Then
                            drNew("FileName") = strFileName.Substring(strFileName.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                            drNew("Location") = gs_SharedFolder
                            ' The description is set before the name-clash loop below, so it keeps
                            ' the original name even if FileName later gets a number.
                            drNew("Description") = "File - " & drNew("FileName")
                        End If
                        drNew("FileURL") = gs_SharedFolder & drNew("FileName")
                        Dim fileNextName As String = Path.GetFileNameWithoutExtension(CStr(drNew("FileName")))
                        ' Example: adding C:\Docs\a.txt when a.txt and a1.txt already exist in the
                        ' shared folder tries a1.txt, then a2.txt, and copies to a2.txt.
                        ' tempNextName restarts from the base name on each pass, so a new suffix
                        ' replaces the old one instead of stacking (a2, not a12).
                        Do While (File.Exists(drNew("FileURL")))
                            ' Append an increasing number to the name until no file with that name exists
                            Dim tempNextName As String = fileNextName
                            Dim fileNextExt As String = Path.GetExtension(CStr(drNew("FileURL")))
                            intCount += 1
                            tempNextName += CStr(intCount)
                            Dim tempNewFileName As String = tempNextName + fileNextExt
                            drNew("FileName") = tempNewFileName
                            drNew("FileURL") = gs_SharedFolder & drNew("FileName")
                        Loop
                        Try
                            'Copy the file to the shared folder to allow access on other machines.
                            If (strFileName <> drNew("FileURL")) Then
                                File.Copy(strFileName, drNew("FileURL"))
                            End If
                            ' Reached only when the copy succeeds. Otherwise blnUseOriginalPath stays
                            ' True and the row below is relinked to the original path.
                            blnUseOriginalPath = False
                        Catch ex As Exception

                        End Try

                    End If
                    If blnUseOriginalPath Then

                        drNew("FileURL") = strFileName
                        If Not strFileName = "" Then
                            drNew("FileName") = strFileName.Substring(strFileName.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                            ' For example, C:\Docs\a.txt gives FileName a.txt and Location
                            ' C:\Docs, without the trailing separator that the shared-folder
                            ' branch keeps.
                            drNew("Location") = strFileName.Substring(0, strFileName.LastIndexOf(Path.DirectorySeparatorChar))
                            drNew("Description") = "File - " & strFileName.Substring(strFileName.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                        End If
                    End If
                    ' LinkedFileID is left DBNull, which is what marks the row as new in fp_Save.
                    drNew.Item("LastUpdated") = Now()
                    drNew.Item("IsDirty") = -1
                    drNew.Item("EntryType") = _EntryType
                    ' An empty record ID leaves LinkedRecordID DBNull; fp_Save then reads it as an
                    ' empty string through & "".
                    If _LinkedRecordID <> "" Then drNew.Item("LinkedRecordID") = _LinkedRecordID
                    dtNew.Rows.Add(drNew)
                End If


            Next
            ' blnIsExe is only ever set to True inside the loop, so one message covers however
            ' many executables were in the batch.
            If blnIsExe Then
                MsgBox("You cannot attach an executable file", MsgBoxStyle.Information, My.Resources.ApplicationName)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Loads the LinkedFiles rows whose EntryType and LinkedRecordID equal the arguments, then
    ''' rebinds the grid to dtNew. The record ID has single quotes doubled inside its literal, while
    ''' EntryType is appended as a number. When gf_GetDataTable returns Nothing, the old rows in
    ''' dtNew are cleared so the grid shows none.
    ''' </summary>
    Private Sub fp_GetData(ByVal pEntryType As Integer, Optional ByVal pLinkedRecordID As String = "")
        Dim dt As DataTable
        Dim strSQL As String

        strSQL = "SELECT LinkedFileID, LinkedRecordID, EntryType, "
        strSQL = strSQL & "FileURL, Description, LastUpdated FROM LinkedFiles "
        strSQL = strSQL & "WHERE (EntryType = " & pEntryType & ") "
        strSQL = strSQL & "AND (LinkedRecordID = '" & Replace(pLinkedRecordID, "'", "''") & "');"
        dt = gf_GetDataTable(strSQL, cnGlobal)
        If Not dt Is Nothing Then
            fp_BuildDataset(dt)
        Else
            If Not dtNew Is Nothing Then
                If dtNew.Rows.Count > 0 Then
                    dtNew.Clear()
                End If
            End If
        End If
        ' dtNew is the same object on every call; assigning it again makes the grid rebind to its
        ' refreshed rows.
        gridFileList.DataSource = dtNew
    End Sub
    ''' <summary>
    ''' Replaces the rows of dtNew with copies of the query rows, marked IsDirty 0 so fp_Save skips
    ''' them until they are edited. FileName and Location are split from FileURL at its last
    ''' directory separator. EntryType comes from the form rather than the query, and the two agree
    ''' because fp_GetData filtered on that value.
    ''' </summary>
    Private Sub fp_BuildDataset(ByVal pdt As DataTable)
        If Not dtNew Is Nothing Then
            If dtNew.Rows.Count > 0 Then
                dtNew.Clear()
            End If
        End If
        Dim i As Integer
        Dim drTemp As DataRow

        For i = 0 To pdt.Rows.Count - 1
            Dim strFileName As String = ""
            drTemp = dtNew.NewRow
            'Description
            If Not IsDBNull(pdt.Rows(i).Item("Description")) Then drTemp("Description") = pdt.Rows(i).Item("Description") & ""
            'LastUpdated
            If Not IsDBNull(pdt.Rows(i).Item("LastUpdated")) Then drTemp("LastUpdated") = pdt.Rows(i).Item("LastUpdated")
            'LinkedFileID
            If Not IsDBNull(pdt.Rows(i).Item("LinkedFileID")) Then drTemp("LinkedFileID") = pdt.Rows(i).Item("LinkedFileID").ToString()
            'LinkedRecordID
            If Not IsDBNull(pdt.Rows(i).Item("LinkedRecordID")) Then drTemp("LinkedRecordID") = pdt.Rows(i).Item("LinkedRecordID") & ""
            'EntryType
            drTemp("EntryType") = _EntryType
            'FileURL
            If Not IsDBNull(pdt.Rows(i).Item("FileURL")) Then strFileName = pdt.Rows(i).Item("FileURL") & ""
            drTemp("FileURL") = strFileName
            If Not strFileName = "" Then
                drTemp("FileName") = strFileName.Substring(strFileName.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                drTemp("Location") = strFileName.Substring(0, strFileName.LastIndexOf(Path.DirectorySeparatorChar))
            End If
            drTemp("IsDirty") = 0
            dtNew.Rows.Add(drTemp)
        Next i
    End Sub
    ''' <summary>
    ''' Column order here decides the cell positions read in the kRemove case: Description is index
    ''' 2 and LinkedRecordID is index 5. Columns given no type hold strings, while IsDirty is Int16
    ''' and holds 0 or -1. Load runs this once; adding the same names again to this table would
    ''' throw.
    ''' </summary>
    Private Sub fp_DefineGridDataTable()
        dtNew.Columns.Add("FileName")
        dtNew.Columns.Add("Location")
        dtNew.Columns.Add("Description")
        dtNew.Columns.Add("LastUpdated", Type.GetType("System.DateTime"))
        dtNew.Columns.Add("LinkedFileID")
        dtNew.Columns.Add("LinkedRecordID")
        dtNew.Columns.Add("EntryType", Type.GetType("System.Int16"))
        dtNew.Columns.Add("FileURL")
        dtNew.Columns.Add("IsDirty", Type.GetType("System.Int16"))
    End Sub

    ''' <summary>
    ''' Only edits to Description mark a row for saving, since every other column is read-only.
    ''' Writing IsDirty raises this event again with key IsDirty, which matches no case, so it does
    ''' not recurse.
    ''' </summary>
    Private Sub gridFileList_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridFileList.AfterCellUpdate
        Select Case e.Cell.Column.Key
            Case "Description"
                e.Cell.Row.Cells("IsDirty").Value = -1
        End Select
    End Sub

    ''' <summary>
    ''' Answering No cancels the grid delete. Yes deletes each selected link from LinkedFiles at
    ''' once, without waiting for fp_Save, and passes any per-row failure to gp_ExceptionHandler.
    ''' The grid still removes all the selected rows. DisplayPromptMsg is turned off so the grid
    ''' does not ask a second time.
    ''' </summary>
    Private Sub gridFileList_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles gridFileList.BeforeRowsDeleted

        If (MessageBox.Show("Are you sure you want to remove the link?", My.Resources.ApplicationName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then
            e.Cancel = True
        Else
            Dim i As Integer
            For i = 0 To e.Rows.Length - 1
                Dim strGUID As String, strSQL As String
                strGUID = e.Rows(i).Cells("LinkedFileID").Value.ToString
                strSQL = "DELETE FROM LinkedFiles "
                strSQL = strSQL & "WHERE "
                If (gs_DataProvider = "SQL") Then
                    strSQL = strSQL & "LinkedFileID = '{" & strGUID & "}';"
                Else
                    strSQL = strSQL & "LinkedFileID = {guid {" & strGUID & "}};"
                End If
                Try
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                Catch ex As Exception
                    gp_ExceptionHandler(ex, False, False)
                End Try
            Next i
            isRowsDeleteConfirmed = True
            e.DisplayPromptMsg = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking the button-styled FileName cell opens the stored FileURL through the shell. If that
    ''' path no longer exists, a file of the same name in gs_SharedFolder is opened instead. If
    ''' neither exists, a message shows the stored path.
    ''' </summary>
    Private Sub gridFileList_ClickCell(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ClickCellEventArgs) Handles gridFileList.ClickCell
        Dim strFileName As String, strFile As String, strmsg As String
        Select Case e.Cell.Column.Key
            Case "FileName"
                strFileName = e.Cell.Row.Cells("FileURL").Text
                If Not System.IO.File.Exists(strFileName) Then
                    strFile = strFileName.Substring(strFileName.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                    If gs_SharedFolder <> "" Then
                        ' As in fp_AddFiletoGrid, this appends the separator to the global itself.
                        If Not gs_SharedFolder.EndsWith(Path.DirectorySeparatorChar) Then gs_SharedFolder = gs_SharedFolder + Path.DirectorySeparatorChar
                        If System.IO.File.Exists(gs_SharedFolder & strFile) Then
                            Try
                                System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(gs_SharedFolder & strFile))
                            Catch ex As Exception
                                gp_ExceptionHandler(ex, False, False)
                            End Try

                        Else
                            strmsg = My.Resources.ApplicationName + " is unable to locate this file:" & vbCrLf
                            strmsg = strmsg & strFileName & vbCrLf
                            MsgBox(strmsg, vbInformation + vbOKOnly, My.Resources.ApplicationName)
                        End If
                    Else

                        strmsg = My.Resources.ApplicationName + " is unable to locate this file:" & vbCrLf
                        strmsg = strmsg & strFileName & vbCrLf
                        MsgBox(strmsg, vbInformation + vbOKOnly, My.Resources.ApplicationName)
                    End If
                Else
                    Try
                        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(strFileName))
                    Catch ex As Exception
                        gp_ExceptionHandler(ex, False, False)
                    End Try
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Dropped files arrive as an array of full paths and go through the same extension checks and
    ''' copying as the file dialog; any exception here is swallowed.
    ''' </summary>
    Private Sub gridFileList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles gridFileList.DragDrop
        Try
            Dim astr_FileList() As String

            astr_FileList = CType(e.Data.GetData(DataFormats.FileDrop), String())

            fp_AddFiletoGrid(astr_FileList)
        Catch exc As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect and anything else is refused, so DragDrop receives only
    ''' FileDrop data.
    ''' </summary>
    Private Sub gridFileList_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles gridFileList.DragEnter
        If ((e.Data).GetDataPresent(DataFormats.FileDrop)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Sets the caption, display order and editing rule for each column. Description is the only
    ''' editable column and is capped at 255 characters. The key and flag columns stay in the data
    ''' for fp_Save and the delete handler but are hidden.
    ''' </summary>
    Private Sub gridFileList_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridFileList.InitializeLayout
        With e.Layout.Bands(0)
            .Columns("FileName").Header.Caption = "File Name"
            .Columns("FileName").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("FileName").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EmbeddableButton
            .Columns("FileName").Header.VisiblePosition = 1
            .Columns("FileName").CellAppearance.BackColorAlpha = Infragistics.Win.Alpha.Transparent
            .Columns("Location").Header.Caption = "Location"
            .Columns("Location").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("Location").Header.VisiblePosition = 4
            .Columns("Description").Header.Caption = "Description"
            .Columns("Description").MaxLength = 255
            .Columns("Description").CellAppearance.BackColor = Color.White
            .Columns("Description").Header.VisiblePosition = 2
            .Columns("LastUpdated").Header.Caption = "Date"
            .Columns("LastUpdated").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("LastUpdated").Header.VisiblePosition = 3
            .Columns("LinkedFileID").Header.Caption = "Linked File ID"
            .Columns("LinkedFileID").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("LinkedFileID").Hidden = True
            .Columns("LinkedRecordID").Header.Caption = "Linked Record ID"
            .Columns("LinkedRecordID").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("LinkedRecordID").Hidden = True
            .Columns("EntryType").Header.Caption = "Entry Type"
            .Columns("EntryType").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("EntryType").Hidden = True
            .Columns("FileURL").Header.Caption = "URL"
            .Columns("FileURL").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("FileURL").MaxLength = 255
            .Columns("FileURL").Hidden = True
            .Columns("IsDirty").Header.Caption = "IsDirty"
            .Columns("IsDirty").CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .Columns("IsDirty").Hidden = True

        End With

        'Enable immediate display of data changes to the grid
        gridFileList.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange

        gp_SetColorScheme(sender, True, False, True, True, 10, 0)
        ' Needed for gridFileList_DragEnter and gridFileList_DragDrop to receive file drops.
        gridFileList.AllowDrop = True

    End Sub
End Class
