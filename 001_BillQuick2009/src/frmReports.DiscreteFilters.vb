' Handles the discrete filters of the report form, plus report-template lookup, the archive
' database connection, the report-list source toggle and a one-time column change. Each discrete
' editor txtDiscrete1–4 drops down Grid1, a checkbox grid over a table from the query that
' fp_SetSQL returns. The table is kept in the shared ds_Filters dataset as
' _SelectItem1–_SelectItem4, so checks survive between drop-downs. fp_MakeDiscreteFilterString
' turns the checked rows into a comma list. fp_HandleRangeorDiscreteFilters and
' fp_SetDiscreteFilters rebuild the checks from a saved string. Closing an editor with nothing
' checked drops its table, so the next drop-down queries again and the filter string comes back as
' Nothing.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Collections.Generic
Imports System.Data.SqlClient

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a comma list of every row in the selection table for pFilterNum, whether checked or
    ''' not. Each value is wrapped in single quotes unless fp_SetSQL flags the field as an else
    ''' condition. The field is taken from cmbField1.
    ''' </summary>
    Private Sub fp_MakeSQL_SelectItems(ByVal pFilterNum As String)

        Dim programName As String = "frmReports_fp_MakeSQL_ArrayFilter"
        Dim strArrayValues As String
        Dim drSelected() As DataRow
        Dim returnVal As StreamReader
        Dim DelimitChar As String
        Dim arrReportSQL(4) As String
        Dim strAdditionalCriteria As String
        Dim loopCtr As Integer


        ' pFilterNum is used directly as the table suffix, so the caller passes 1–4 here, not the
        ' 3–6 field numbers used by the drop-down handlers.
        Dim strArraySelectionTable As String = "_SelectItem" & pFilterNum
        If Not (ds_Filters.Tables(strArraySelectionTable) Is Nothing) Then
            arrReportSQL = fp_SetSQL(cmbField1.Text.Trim, "")
            strAdditionalCriteria = arrReportSQL(0)

            ' fp_SetSQL returns its flags as strings in slots 2 and 3. With Option Strict Off they
            ' convert implicitly, so anything other than a Boolean text such as "True" or "False"
            ' throws an InvalidCastException.
            Dim IsNonStringField As Boolean = arrReportSQL(2) 'Checks if the field is numeric 
            Dim IsReportElse As Boolean = arrReportSQL(3)
            drSelected = ds_Filters.Tables(strArraySelectionTable).Select()
            Dim intArrayValuesColumnNumber As Integer
            ' String fields take their value from column 0 and numeric fields from column 1, the
            ' same choice fp_MakeDiscreteFilterString makes.
            If IsNonStringField = False Then
                intArrayValuesColumnNumber = 0
            Else
                intArrayValuesColumnNumber = 1
            End If

            If IsReportElse = False Then
                DelimitChar = "'"
            Else
                DelimitChar = String.Empty
            End If

            ' For a string field with rows X and Y the result is 'X','Y'; with an empty delimiter
            ' it is X,Y.
            For ctr As Integer = 0 To drSelected.GetUpperBound(0)
                If ctr <> 0 Then
                    strArrayValues += "," + DelimitChar & drSelected(ctr)(intArrayValuesColumnNumber) & DelimitChar
                Else
                    strArrayValues = DelimitChar & drSelected(ctr)(intArrayValuesColumnNumber) & DelimitChar
                End If
            Next


        End If

    End Sub


    ''' <summary>
    ''' Opens cnAR3 against the archive database that matches the current connection.
    ''' chkUseArchiveFile is enabled only if that open succeeds.
    ''' </summary>
    Private Sub fp_SetArchiveFunction()
        Try
            ' For file databases the archive is the same path with the .mdb extension swapped for
            ' the archive extension, and the password is replaced with a fixed one.
            If gs_DataProvider <> "SQL" Then
                fs_connectstring2 = gs_ConnectString.Replace(".mdb", ".ar10")
                fs_connectstring2 = fs_connectstring2.Replace("Password=" & gs_DBPwd, "Password=admin")
            Else
                Dim fs_Builder As New OleDbConnectionStringBuilder(gs_ConnectString)
                ' For SQL the archive is a catalog named after the current one with ARK appended,
                ' for example Billing becomes BillingARK; all other connection settings are kept.
                fs_Builder("Initial Catalog") = gs_InitialCatalog & "ARK"
                fs_connectstring2 = fs_Builder.ConnectionString
            End If

            ' A missing archive file or catalog makes Open throw, which lands in the Catch and
            ' disables the checkbox.
            cnAR3 = New OleDbConnection(fs_connectstring2) 'Initialize ADO connection library
            If cnAR3.State = ConnectionState.Closed Then cnAR3.Open()
            If Err.Number = 5 Then
                chkUseArchiveFile.Enabled = False
            Else
                chkUseArchiveFile.Enabled = True
            End If
        Catch
            'Gets executed if no archive db

            chkUseArchiveFile.Enabled = False

        End Try
    End Sub


    ''' <summary>
    ''' Finds the full path of a report file. The search root comes from the Reports registry
    ''' setting, or gs_ReportDir if that setting is empty. Returns Nothing when the file is not
    ''' found or when the search fails.
    ''' </summary>
    Private Function fp_GetTemplatepath(ByVal pReportFileName As String, ByVal pIsSystemReport As Boolean) As String
        Dim rptReportFiles() As String
        Dim rptSysReportFiles() As String
        Dim strPath As String

        Try

            Dim sRegSection As String = "Reports"
            Dim returnVal As String = GetRegistrySettings.gf_GetRegistryPrefs("", sRegSection) 'Get the Registry settings

            If returnVal = Nothing Then
                returnVal = gs_ReportDir
            End If

            ' Only first-level subfolders are searched; .rpt files lying directly in the root are
            ' never matched. A missing root throws and goes to the message in the Catch.
            Dim strReports() As String = Directory.GetDirectories(returnVal)

            If pIsSystemReport = True Then

                For Each strDirectoryPath As String In strReports
                    Dim strDirName As String = strDirectoryPath.Substring(strDirectoryPath.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                    ' System reports are looked for only in folders whose names appear in the
                    ' standard-folders array. Array.BinarySearch gives correct answers only if
                    ' that array is sorted in the same order its default comparer uses.
                    If Array.BinarySearch(BillQuick_StandardFolders, strDirName) >= 0 AndAlso Directory.Exists(strDirectoryPath) Then
                        For Each StrFileName As String In Directory.GetFiles(strDirectoryPath & "\", "*.rpt")
                            ' The match ignores case, but the returned path uses pReportFileName
                            ' as passed. For example, inv.rpt found as INV.RPT in the Invoices
                            ' subfolder returns the root plus \Invoices\inv.rpt.
                            If StrFileName.Substring(StrFileName.LastIndexOf(Path.DirectorySeparatorChar) + 1).ToUpper = pReportFileName.ToUpper Then
                                strPath = strDirectoryPath & "\" & pReportFileName
                                Return strPath
                            End If

                        Next
                    End If

                Next

            Else
                ' A custom report name that already contains a backslash is treated as a full path
                ' and returned without checking that the file exists.
                If pReportFileName.Contains("\") = True Then
                    strPath = pReportFileName
                    Return strPath
                Else

                    For Each strDirectoryPath As String In strReports
                        Dim StrDirName As String = strDirectoryPath.Substring(strDirectoryPath.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                        If Array.BinarySearch(BillQuick_StandardFolders, StrDirName) < 0 AndAlso Directory.Exists(strDirectoryPath) Then
                            For Each StrFileName As String In Directory.GetFiles(strDirectoryPath & "\", "*.rpt")
                                ' Custom reports are searched only in folders not in the standard
                                ' list, and unlike the system search this match is case-sensitive.
                                If StrFileName.Substring(StrFileName.LastIndexOf(Path.DirectorySeparatorChar) + 1) = pReportFileName Then
                                    strPath = strDirectoryPath & "\" & pReportFileName
                                    Return strPath
                                End If

                            Next
                        End If

                    Next
                End If
            End If

            ' Reached only when no folder held the file, so the result is Nothing.
            Return strPath
        Catch ex As Exception
            ' After the message the function ends without a Return, so callers receive Nothing
            ' here as well.
            MessageBox.Show(My.Resources.ApplicationName & " could not locate the report set." & _
                            "Please check the reports folder has not been moved," & _
                            "renamed or deleted from the disk", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Function


    Private Sub chkLegacyView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLegacyView.CheckedChanged

        ' *************************************************************************
        ' DESCRIPTION:In any report file, if the legacy button is clicked then report
        '             misc descriptors are read back from Report directory
        '             and pushed onto a dataset to be displayed in a grid
        Try

            '_____Reset the bound data source of the grid

            gridFileList.DataSource = Nothing

            ' Checked lists report files from gs_ReportDir and allows browsing; unchecked lists
            ' reports from the database. Errors in either fill are reported.
            If chkLegacyView.Checked = True Then
                g_ListfromDB = False ''Pushes the reportlist into grid from the file system
                f_subFillReportGrps(gs_ReportDir)

                ' Browsing for report files is offered only while the list comes from the file
                ' system.
                cmdBrowse.Enabled = True
            Else
                g_ListfromDB = True 'Reads report contents from database 
                ''Fills the Grid from DB 
                f_subFillReportGrps_From_DB()
                cmdBrowse.Enabled = False
            End If

            '______ This subroutine is necessary to identify which row to highlight in report grid
            '       by finding out which report was processed last time
            f_subFindRow()
        Catch ex As Exception
            gp_ErrHandler(Err.Number, ex.Message, "frmReports_chkLegacyView_CheckedChanged", False, True)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when any of the four discrete editors closes its drop-down. It sets the editor's text
    ''' to the number of checked rows in its selection table, or drops the table when nothing is
    ''' checked.
    ''' </summary>
    Private Sub txtDiscrete1_AfterEditorButtonCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtDiscrete4.AfterEditorButtonCloseUp, txtDiscrete3.AfterEditorButtonCloseUp, txtDiscrete2.AfterEditorButtonCloseUp, txtDiscrete1.AfterEditorButtonCloseUp
        'Shows how many items were checked in the filter list, or removes the list if none
        Dim drSelected1() As DataRow
        Dim drSelected2() As DataRow
        Dim drSelected3() As DataRow
        Dim drSelected4() As DataRow

        Select Case sender.Name
            Case "txtDiscrete1"
                If Not (ds_Filters Is Nothing) AndAlso Not (ds_Filters.Tables("_SelectItem1") Is Nothing) Then
                    ' Any nonzero Sel counts as checked; fp_SetDiscreteFilters sets checked rows
                    ' to -1.
                    drSelected1 = ds_Filters.Tables("_SelectItem1").Select("Sel <> 0")
                    If drSelected1.Length > 0 Then
                        txtDiscrete1.Text = drSelected1.Length & " Items Selected"
                    Else
                        txtDiscrete1.Text = "Select Items"
                        ' Removing the table makes the next drop-down rebuild it from the
                        ' database, and makes fp_MakeDiscreteFilterString return Nothing for this
                        ' filter.
                        ds_Filters.Tables.Remove("_SelectItem1")
                    End If
                End If
            Case "txtDiscrete2"
                If Not (ds_Filters Is Nothing) AndAlso Not (ds_Filters.Tables("_SelectItem2") Is Nothing) Then
                    drSelected2 = ds_Filters.Tables("_SelectItem2").Select("Sel <> 0")
                    If drSelected2.Length > 0 Then
                        txtDiscrete2.Text = drSelected2.Length & " Items Selected"
                    Else
                        txtDiscrete2.Text = "Select Items"
                        ds_Filters.Tables.Remove("_SelectItem2")
                    End If
                End If
            Case "txtDiscrete3"
                If Not (ds_Filters Is Nothing) AndAlso Not (ds_Filters.Tables("_SelectItem3") Is Nothing) Then
                    drSelected3 = ds_Filters.Tables("_SelectItem3").Select("Sel <> 0")
                    If drSelected3.Length > 0 Then
                        txtDiscrete3.Text = drSelected3.Length & " Items Selected"
                    Else
                        txtDiscrete3.Text = "Select Items"
                        ds_Filters.Tables.Remove("_SelectItem3")
                    End If
                End If
            Case "txtDiscrete4"
                If Not (ds_Filters Is Nothing) AndAlso Not (ds_Filters.Tables("_SelectItem4") Is Nothing) Then
                    drSelected4 = ds_Filters.Tables("_SelectItem4").Select("Sel <> 0")
                    If drSelected4.Length > 0 Then
                        txtDiscrete4.Text = drSelected4.Length & " Items Selected"
                    Else
                        txtDiscrete4.Text = "Select Items"
                        ds_Filters.Tables.Remove("_SelectItem4")
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Lays out the selection grid: Sel becomes a checkbox in the first position, three helper
    ''' columns are hidden, and Sel is the only editable column.
    ''' </summary>
    Private Sub Grid1_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Grid1.InitializeLayout

        Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand
        Dim i As Integer

        gp_SetColorScheme(sender, True, False, False, True, 10, 0) 'Set the color scheme of the form
        'Set the band.
        band = e.Layout.Bands(0)


        With band
            .Columns("Sel").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            .Columns("sel").Width = 10
            .Columns("sel").Header.VisiblePosition = 0
            .Columns("ComboOrder").Hidden = True
            .Columns("CustomValues").Hidden = True
            .Columns("IsNumericValue").Hidden = True
            ' Every column is first locked, and only then is Sel unlocked; reversing these two
            ' steps would leave the checkbox read-only.
            For i = 0 To .Columns.Count - 1
                .Columns(i).CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Next i
            .Columns("Sel").CellActivation = Infragistics.Win.UltraWinGrid.Activation.AllowEdit

        End With

        band = Nothing

    End Sub

    ''' <summary>
    ''' Before an editor drops down, Grid1 is placed under it and bound to that filter's selection
    ''' table. The table is reused if it exists, otherwise it is built from the query fp_SetSQL
    ''' gives for the chosen field.
    ''' </summary>
    Private Sub txtDiscrete1_BeforeEditorButtonDropDown(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.BeforeEditorButtonDropDownEventArgs) Handles txtDiscrete1.BeforeEditorButtonDropDown, txtDiscrete2.BeforeEditorButtonDropDown, txtDiscrete3.BeforeEditorButtonDropDown, txtDiscrete4.BeforeEditorButtonDropDown
        '***********************************************************************
        ' DESCRIPTION:Sets up the items in a report filter array to be displayed in 
        '             an array for selection 
        '
        'RETURNS    : Nothing
        '***********************************************************************
        Dim programName As String = "frmReports_fp_OpenFilterGrid"
        Dim tableName As String
        Dim strFields As String
        Dim strArraySelectionTable As String
        Dim arrReportSQL(4) As String
        Dim IsNonStringField As Boolean 'Numeric or string field
        Dim IsReportElse As Boolean 'Special condition by which else filter is given in query
        Dim pField As String
        Dim pFilterNum As String
        Dim pComboName As String
        Dim pEntityValue As String
        Dim dtEntityValue As DataTable
        Dim pFromCmb As Infragistics.Win.UltraWinGrid.UltraCombo
        Dim pToCmb As Infragistics.Win.UltraWinGrid.UltraCombo

        'As we have embedded the grid inside the form,we need to bring it on top of 
        'other items when invoked
        Grid1.Top = sender.Top + sender.Height
        ' Aligns the grid's right edge with the editor's. For example, an editor at Left 300,
        ' Width 100 with a grid 250 wide puts the grid at Left 150, so both right edges are at
        ' 400.
        Grid1.Left = sender.Left - (Grid1.Width - sender.Width)

        'As we will set the new data source of the grid everytime, set it to nothing here
        Grid1.DataSource = Nothing

        ' The last character of the editor name picks the filter. txtDiscrete2 gives "2", which
        ' maps to field number 4, cmbField4, the cmbFrom4/cmbTo4 range pair and table
        ' _SelectItem2.
        pFilterNum = sender.Name.Substring(sender.Name.Length - 1, 1)

        Select Case pFilterNum
            Case "1" 'If Query folder is selected

                pFilterNum = "3"
                pEntityValue = cmbField3.Text.Trim
                pComboName = cmbField3.Name
                strArraySelectionTable = "_SelectItem1"
                If Not (ds_Filters Is Nothing) Then
                    If Not (ds_Filters.Tables("_SelectItem1") Is Nothing) Then
                        ' Rebinding the stored table keeps the user's earlier checks, and the
                        ' query is not run again.
                        Grid1.DataSource = ds_Filters.Tables("_SelectItem1") 'Pops up the data saved in dataset for selected items
                        Exit Sub
                    End If
                End If

            Case "2"

                pFilterNum = "4"
                pEntityValue = cmbField4.Text.Trim
                pComboName = cmbField4.Name
                strArraySelectionTable = "_SelectItem2"
                If Not (ds_Filters Is Nothing) Then
                    If Not (ds_Filters.Tables("_SelectItem2") Is Nothing) Then
                        Grid1.DataSource = ds_Filters.Tables("_SelectItem2") 'Pops up the data saved in dataset for selected items
                        Exit Sub
                    End If
                End If

            Case "3"

                pFilterNum = "5"
                pEntityValue = cmbField5.Text.Trim
                pComboName = cmbField5.Name
                strArraySelectionTable = "_SelectItem3"

                If Not (ds_Filters Is Nothing) Then
                    If Not (ds_Filters.Tables("_SelectItem3") Is Nothing) Then
                        Grid1.DataSource = ds_Filters.Tables("_SelectItem3") 'Pops up the data saved in dataset for selected items
                        Exit Sub
                    End If
                End If

            Case "4"

                pFilterNum = "6"
                pEntityValue = cmbField6.Text.Trim
                pComboName = cmbField6.Name
                strArraySelectionTable = "_SelectItem4"

                If Not (ds_Filters Is Nothing) Then
                    If Not (ds_Filters.Tables("_SelectItem4") Is Nothing) Then
                        Grid1.DataSource = ds_Filters.Tables("_SelectItem4") 'Pops up the data saved in dataset for selected items
                        Exit Sub
                    End If
                End If

        End Select

        Try

            ' With no field chosen, the grid stays unbound and no table is created.
            If pEntityValue = "" Then Exit Sub
            arrReportSQL = fp_SetSQL(pEntityValue, pFilterNum)
            strFields = arrReportSQL(0)
            tableName = arrReportSQL(1)
            IsNonStringField = arrReportSQL(2) 'Returns true if its a numeric field 
            IsReportElse = arrReportSQL(3)
            ' A combo name other than these four leaves pFromCmb as Nothing; the next line then
            ' throws and the error is reported by the Catch.
            Select Case pComboName.ToUpper
                Case "CMBFIELD3"
                    pFromCmb = cmbFrom3
                    pToCmb = cmbTo3
                Case "CMBFIELD4"
                    pFromCmb = cmbFrom4
                    pToCmb = cmbTo4
                Case "CMBFIELD5"
                    pFromCmb = cmbFrom5
                    pToCmb = cmbTo5
                Case "CMBFIELD6"
                    pFromCmb = cmbFrom6
                    pToCmb = cmbTo6
            End Select

            '_______ Disable the range fields

            pFromCmb.Enabled = False
            pToCmb.Enabled = False
            ' A discrete filter replaces any range, so both range boxes are disabled and cleared.
            pFromCmb.Text = ""
            pToCmb.Text = ""
            '_______ Add the filter items on the enduser screen
            pField = gf_GetReportFieldName(cmbField3.Text.Trim, "NA")
            ' fp_SetSQL's slot 0 is the full select statement, run on cnGlobal. The result must
            ' carry Sel, ComboOrder, CustomValues and IsNumericValue columns for Grid1's layout.
            dtEntityValue = gf_GetDataTable(strFields, cnGlobal)
            dtEntityValue.TableName = strArraySelectionTable

            If ds_Filters Is Nothing Then
                ds_Filters = New DataSet
            End If

            ' Adding a table whose name already exists in ds_Filters throws, so this path depends
            ' on the early exits above having caught any existing table.
            ds_Filters.Tables.Add(dtEntityValue)
            Grid1.DataSource = ds_Filters.Tables(strArraySelectionTable)

            ' For numeric fields column 1 holds the value used in the filter string; it is hidden
            ' so the grid shows only column 0.
            If IsNonStringField Then
                Grid1.DisplayLayout.Bands(0).Columns(1).Hidden = True
            End If

        Catch
            Dim ErrNumber As Integer = Err.Number
            Dim ErrDescription As String = ErrorToString()
            gp_ErrHandler(ErrNumber, ErrDescription, "frmReports_fp_OpenFilterGrid", False, True)

        End Try
    End Sub


    ''' <summary>
    ''' Returns the checked values of selection table _SelectItem plus pFilterNum (1–4) as a
    ''' comma-separated list without quotes. Returns Nothing when that table is absent. If
    ''' ds_Filters is Nothing, or the table has no rows, the error goes to gp_ErrHandler and the
    ''' result is also Nothing.
    ''' </summary>
    Public Function fp_MakeDiscreteFilterString(ByVal pFilterNum As String) As String
        Dim intCheckCol As Integer
        Dim DelimitChar As String
        Dim ctr As Integer
        Dim strArrayValues As String
        Dim drSelected() As DataRow
        Dim programName As String = "frmReports_fp_MakeDiscreteFilterString"
        Dim arrReportSQL(4) As String
        Dim strArraySelectionTable As String
        Dim dt1 As DataTable
        Dim strAdditionalCriteria As String

        dt1 = New DataTable
        strArraySelectionTable = "_SelectItem" & pFilterNum

        ''Loops through the filter string for each discrete filter
        Try
            If Not (ds_Filters.Tables(strArraySelectionTable) Is Nothing) Then
                ' The numeric and else flags are read from the last two columns of the first row,
                ' so every row of the query must carry them in that order.
                Dim IsNonStringField As Boolean = ds_Filters.Tables(strArraySelectionTable).Rows(0)(ds_Filters.Tables(strArraySelectionTable).Columns.Count - 2).ToString
                Dim IsReportElse As Boolean = ds_Filters.Tables(strArraySelectionTable).Rows(0)(ds_Filters.Tables(strArraySelectionTable).Columns.Count - 1).ToString

                Dim dv1 As DataView
                dv1 = ds_Filters.Tables(strArraySelectionTable).DefaultView  'Set the row filter only those objects 

                ' Only checked rows are copied to dt1, so the list follows the same Sel <> 0 rule
                ' the close-up handler counts by.
                dv1.RowFilter = "Sel <> 0" 'which are checked in the grid need to be loop through
                dt1 = dv1.ToTable() 'The datatable which needs to be quried against

                If IsNonStringField = False Then
                    intCheckCol = 0
                Else
                    intCheckCol = 1
                End If

                If IsReportElse = False Then
                    DelimitChar = "'"
                Else
                    DelimitChar = String.Empty
                End If
                ' With checked numeric rows whose column 1 holds 12 and 40, the result is 12,40;
                ' if no row is checked the result is Nothing.
                For ctr = 0 To dt1.Rows.Count - 1
                    If ctr <> 0 Then
                        strArrayValues += "," & dt1.Rows(ctr)(intCheckCol)
                    Else
                        strArrayValues = dt1.Rows(ctr)(intCheckCol)
                    End If
                Next

                ' Grid1 displays this same DefaultView, so the filter must be cleared or unchecked
                ' rows would vanish from the grid.
                dv1.RowFilter = Nothing 'Reset the RowFilter property,so it restores the dataview back to its original
                Return strArrayValues
            End If
        Catch
            Dim ErrNumber As Integer = Err.Number
            Dim ErrDescription As String = ErrorToString()
            gp_ErrHandler(ErrNumber, ErrDescription, "frmReports_fp_MakeDiscreteFilterString", False, True)
        End Try
    End Function

    ''' <summary>
    ''' Restores a saved discrete filter. It selects the filter's option button, loads the field's
    ''' item table into ds_Filters, and checks every row whose value appears in the comma list
    ''' pFilterString(1). The editor whose name ends in 1–4 selects the field, combos and table
    ''' exactly as the drop-down handler does.
    ''' </summary>
    Private Sub fp_SetDiscreteFilters(ByRef pFilterString() As String, ByRef pTxtEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor, ByRef pDR As String, ByVal pOpt As System.Windows.Forms.RadioButton)
        Dim ctr As Integer
        Dim isNumericField As Integer
        Dim pComboName As String
        Dim pEntityValue As String
        Dim strFields As String
        Dim strArraySelectionTable As String
        Dim returnVal As Object
        Dim arrReportSQL(4) As String
        Dim arrSplitted() As String
        Dim tableName As String
        Dim IsNonStringField, IsreportElse As Boolean
        Dim pFilterNum As String
        Dim pFromCmb As Infragistics.Win.UltraWinGrid.UltraCombo
        Dim pToCmb As Infragistics.Win.UltraWinGrid.UltraCombo

        ' Setting Checked raises the option button's CheckedChanged event if it was not already
        ' checked, and that happens before the table is loaded.
        pOpt.Checked = True 'This will eventually fire opt events

        Dim dtEntityValue As DataTable
        ' An editor name ending in anything other than 1–4 leaves pEntityValue empty, and the Exit
        ' Sub below then skips the restore.
        Select Case pTxtEditor.Name.Substring(pTxtEditor.Name.Length - 1, 1)
            Case "1" 'If Query folder is selected

                pFilterNum = "3"
                pEntityValue = cmbField3.Text.Trim
                pComboName = cmbField3.Name
                strArraySelectionTable = "_SelectItem1"
            Case "2"

                pFilterNum = "4"
                pEntityValue = cmbField4.Text.Trim
                pComboName = cmbField4.Name
                strArraySelectionTable = "_SelectItem2"

            Case "3"

                pFilterNum = "5"
                pEntityValue = cmbField5.Text.Trim
                pComboName = cmbField5.Name
                strArraySelectionTable = "_SelectItem3"

            Case "4"

                pFilterNum = "6"
                pEntityValue = cmbField6.Text.Trim
                pComboName = cmbField6.Name
                strArraySelectionTable = "_SelectItem4"

        End Select


        Try

            If pEntityValue = "" Then Exit Sub
            arrReportSQL = fp_SetSQL(pEntityValue, pFilterNum)
            strFields = arrReportSQL(0)
            tableName = arrReportSQL(1)
            IsNonStringField = arrReportSQL(2)
            IsreportElse = arrReportSQL(3)
            Select Case pComboName.ToUpper
                Case "CMBFIELD3"
                    pFromCmb = cmbFrom3
                    pToCmb = cmbTo3
                Case "CMBFIELD4"
                    pFromCmb = cmbFrom4
                    pToCmb = cmbTo4
                Case "CMBFIELD5"
                    pFromCmb = cmbFrom5
                    pToCmb = cmbTo5
                Case "CMBFIELD6"
                    pFromCmb = cmbFrom6
                    pToCmb = cmbTo6
            End Select

            pFromCmb.Enabled = False
            pToCmb.Enabled = False

            pFromCmb.Text = ""
            pToCmb.Text = ""

            dtEntityValue = gf_GetDataTable(strFields, cnGlobal)
            dtEntityValue.TableName = strArraySelectionTable

            If ds_Filters Is Nothing Then
                ds_Filters = New DataSet
            End If

            ds_Filters.Tables.Add(dtEntityValue)
            ' Saved values are split on commas only, so a single value that itself contains a
            ' comma cannot be matched.
            arrSplitted = pFilterString(1).Split(",")

            ' The numeric flag is re-read from the loaded table and overrides the one from
            ' fp_SetSQL, matching the column choice in fp_MakeDiscreteFilterString.
            IsNonStringField = ds_Filters.Tables(strArraySelectionTable).Rows(0)(ds_Filters.Tables(strArraySelectionTable).Columns.Count - 2).ToString
            If IsNonStringField = False Then
                isNumericField = 0
            Else
                isNumericField = 1
            End If

            For ctr = 0 To ds_Filters.Tables(strArraySelectionTable).Rows.Count - 1

                For ctr1 As Integer = 0 To arrSplitted.Length - 1

                    ' Late-bound comparison of the cell against the saved text. With Option Strict
                    ' Off a numeric cell is compared as a number, so a saved "5" matches a cell
                    ' value of 5.
                    If ds_Filters.Tables(strArraySelectionTable).Rows(ctr)(isNumericField) = arrSplitted(ctr1) Then
                        ds_Filters.Tables(strArraySelectionTable).Rows(ctr)("Sel") = -1
                        Exit For
                    End If
                Next
            Next
            ' The count shown is the number of saved entries, not the number of rows actually
            ' checked. For example, "A,B,Z" shows 3 even if Z has no matching row.
            pTxtEditor.Text = arrSplitted.Length & " Items Selected"
        Catch
            Dim ErrNumber As Integer = Err.Number
            Dim ErrDescription As String = ErrorToString()
            gp_ErrHandler(ErrNumber, ErrDescription, "frmReports_fp_SetDiscreteFilters", False, True)
        End Try

    End Sub
    ''' <summary>
    ''' Applies one saved query filter to the form. pFilterNum 3–6 selects the matching From combo,
    ''' discrete editor and option button. A pFilterString(0) of BQE_RANGE restores a range; any
    ''' other value restores a discrete list. Another number leaves the controls as Nothing, and the
    ''' resulting error is reported.
    ''' </summary>
    Private Sub fp_HandleRangeorDiscreteFilters(ByRef pFilterString() As String, ByRef pFilterNum As String, ByRef pDR As String)
        Dim tmpFromCmbBox As Infragistics.Win.UltraWinGrid.UltraCombo
        Dim pOptName As System.Windows.Forms.RadioButton
        Dim pFilterName As Infragistics.Win.UltraWinEditors.UltraTextEditor

        Try
            Select Case pFilterNum
                Case "3"
                    tmpFromCmbBox = cmbFrom3
                    pFilterName = txtDiscrete1
                    pOptName = optDiscrete1
                Case "4"
                    tmpFromCmbBox = cmbFrom4
                    pFilterName = txtDiscrete2
                    pOptName = optDiscrete2
                Case "5"
                    tmpFromCmbBox = cmbFrom5
                    pFilterName = txtDiscrete3
                    pOptName = optDiscrete3
                Case "6"
                    tmpFromCmbBox = cmbFrom6
                    pFilterName = txtDiscrete4
                    pOptName = optDiscrete4
            End Select

            ' For a range only the From box is set here, from slot 1; an empty value still yields
            ' a string because of the appended "".
            If pFilterString(0).ToUpper = "BQE_RANGE" Then
                tmpFromCmbBox.Text = pFilterString(1) & ""

            Else
                fp_SetDiscreteFilters(pFilterString, pFilterName, pDR, pOptName)
            End If
        Catch
            Dim ErrNumber As Integer = Err.Number
            Dim ErrDescription As String = ErrorToString()
            gp_ErrHandler(ErrNumber, ErrDescription, "frmReports_fp_HandleRangeorDiscreteFilters", False, True)
        End Try
    End Sub

    ''' <summary>
    ''' One-time widening of the Q3From–Q6From columns of the Query table so they can hold long
    ''' discrete lists: MEMO on Jet, TEXT on other providers. Once it succeeds, a flag row stops it
    ''' from running again.
    ''' </summary>
    Private Sub fp_DBChangeFieldsToMemo()
        Dim ParamValue As String
        Dim strSQL As String

        Try
            Dim pIniSection As String = ""
            Dim sRegSection As String = "FRMREPORTS_CHANGE_FIELDS_DB_TYPE"


            ParamValue = GetRegistrySettings.gf_GetSettings(pIniSection, sRegSection, "String")

            ' Any value other than the exact upper-case TRUE, including an empty result, runs the
            ' changes again.
            If ParamValue <> "TRUE" Then
                If gs_DataProvider.ToUpper = "JET" Then

                    strSQL = "ALTER TABLE Query ALTER COLUMN Q3From MEMO;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                    strSQL = "ALTER TABLE Query ALTER COLUMN Q4From MEMO;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                    strSQL = "ALTER TABLE Query ALTER COLUMN Q5From MEMO;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                    strSQL = "ALTER TABLE Query ALTER COLUMN Q6From MEMO;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                Else
                    strSQL = "ALTER TABLE Query ALTER COLUMN Q3From TEXT;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                    strSQL = "ALTER TABLE Query ALTER COLUMN Q4From TEXT;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                    strSQL = "ALTER TABLE Query ALTER COLUMN Q5From TEXT;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                    strSQL = "ALTER TABLE Query ALTER COLUMN Q6From TEXT;"
                    gf_ExecuteQueryScalar(strSQL, Nothing)
                End If

                ' The flag row is written only if all four ALTER statements succeed, because any
                ' error jumps to the empty Catch. A failed run is therefore silently retried on
                ' the next call.
                strSQL = "INSERT INTO BQSTable(ParamName,ParamValue) VALUES('FRMREPORTS_CHANGE_FIELDS_DB_TYPE','TRUE');"
                gf_ExecuteQueryScalar(strSQL, Nothing)
            End If
        Catch
        End Try
    End Sub

End Class
