' Keeps per-project export settings and exports selected invoices as a LEDES 2000 XML file, for a
' wizard form whose other parts live elsewhere in the class. Lookup combos are bound to database
' queries, and the settings live in a "Project" table inside the dsMapping DataSet.
' fp_CreateProjectTable must have created that table before fp_GetSummarizedProjectSettings or
' fp_SaveSummarizedProjectSettings run, or their Catch blocks end them silently. Saving replaces
' the selected project's row from the form controls, persists the DataSet and reloads the
' controls. ExportLEDES2KXML builds one Client element per distinct ClientID among the selected
' grid rows under a FIRM element and saves the document.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinGrid
Imports System.Xml


Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the activity drop-down; the column keys must match the columns selected by the
    ''' Activity query in fp_fillClientCombo. The billable flag is drawn as a narrow checkbox
    ''' column, then the shared colour helper is applied to the combo.
    ''' </summary>
    Private Sub cmbActivityID_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbActivityID.InitializeLayout
        'Set visible column of combo
        With e.Layout.Bands(0)
            .Columns("ActivityID").Header.Caption = "ID"
            .Columns("ActivityID").Width = 150
            .Columns("ActivityID").Header.VisiblePosition = 1

            .Columns("ActivityDescription").Header.Caption = "Description"
            .Columns("ActivityDescription").Width = 250
            .Columns("ActivityDescription").Header.VisiblePosition = 2

            .Columns("ActivityBillable").Width = 30
            .Columns("ActivityBillable").Header.VisiblePosition = 3
            .Columns("ActivityBillable").Header.Caption = "B"
            .Columns("ActivityBillable").Style = ColumnStyle.CheckBox
        End With
        ''End of combo box layout design
        gp_SetColorScheme(sender, False, True, True, True, 10)
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' Persists dsMapping as it stands; copying control values into the Project table is done
        ' only by fp_SaveSummarizedProjectSettings.
        fp_savedataSet()
    End Sub

    ''' <summary>
    ''' Binds the four lookup combos. The client query is run twice, one call per client combo, so
    ''' each combo gets the result of its own call.
    ''' </summary>
    Private Sub fp_fillClientCombo()

        Dim strSQL As String = ""
        strSQL = "SELECT Client.ClientID, Client.ClientFName, Client.ClientLName, Client.ClientCompany FROM Client;"
        cmbClientID.DataSource = gf_genericQueryExecute(strSQL, gs_ConnectString)
        cmbExpClientID.DataSource = gf_genericQueryExecute(strSQL, gs_ConnectString)

        strSQL = "SELECT Activity.ActivityID, Activity.ActivityBillable, Activity.ActivityDescription FROM Activity;"
        cmbActivityID.DataSource = gf_genericQueryExecute(strSQL, gs_ConnectString)

        strSQL = "SELECT Expense.ExpID, Expense.ExpBillable, Expense.ExpDescription FROM Expense;"
        cmbExpenseID.DataSource = gf_genericQueryExecute(strSQL, gs_ConnectString)

    End Sub
    ''' <summary>
    ''' With FixedOnly True only projects whose ProjectConType is 'Fixed' are listed; otherwise all
    ''' projects are listed.
    ''' </summary>
    Private Sub fp_fillProjectCombo(ByVal FixedOnly As Boolean)
        'Fix for Bug 278

        Dim strSQL As String = ""
        strSQL = "SELECT ProjectID, ProjectName, ClientId, ProjectConType, DueDate FROM Project"
        If FixedOnly = True Then
            strSQL = strSQL + " WHERE ProjectConType='Fixed';"
        Else
            strSQL = strSQL + ";"
        End If

        ' Clears the old binding before binding the new result so the combo drops the rows of the
        ' previous query.
        cmbProjectID.DataSource = Nothing
        cmbProjectID.DataSource = gf_genericQueryExecute(strSQL, gs_ConnectString)

        ' The first project is selected before loading its settings, because the loader reads the
        ' project from cmbProjectID.SelectedRow. With no projects the settings controls keep
        ' whatever they showed before.
        If cmbProjectID.Rows.Count > 0 Then
            cmbProjectID.Rows(0).Selected = True
            fp_GetSummarizedProjectSettings("")
        End If
    End Sub
    ''' <summary>
    ''' Creates the settings table once; later calls leave it alone because of the Contains check.
    ''' Rows are matched by ProjectID through Select calls, not by a key constraint.
    ''' </summary>
    Private Sub fp_CreateProjectTable()
        'This function Will create the sub Table in Dataset for Project Tab
        Try
            If dsMapping.Tables.Contains("Project") Then Exit Sub
            dsMapping.Tables.Add("Project")

            dsMapping.Tables("Project").Columns.Add("ProjectID", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("ProjectName", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("ClientID", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("ProjectType", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("SuppressTE", System.Type.GetType("System.Boolean"))
            dsMapping.Tables("Project").Columns.Add("Category", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("Units", System.Type.GetType("System.Double"))
            dsMapping.Tables("Project").Columns.Add("Amount", System.Type.GetType("System.Double"))
            dsMapping.Tables("Project").Columns.Add("AdjustmentAmount", System.Type.GetType("System.Double"))
            dsMapping.Tables("Project").Columns.Add("TotAmount", System.Type.GetType("System.Double"))
            dsMapping.Tables("Project").Columns.Add("BillingDate", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("TaskCode", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("TimeKeeperID", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("Description", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("CustomProjectID", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("MapProjectIDTo", System.Type.GetType("System.String"))
            dsMapping.Tables("Project").Columns.Add("SalesTax", System.Type.GetType("System.Boolean"))
            dsMapping.Tables("Project").Columns.Add("DisplayTimeKeeperID", System.Type.GetType("System.Boolean"))
            dsMapping.Tables("Project").Columns.Add("TimeKeeperName", System.Type.GetType("System.String"))

            ' Writes the DataSet with its schema, so the file keeps the column types (Boolean,
            ' Double) for the next load. Any failure here is swallowed, leaving the table in
            ' memory but not on disk.
            dsMapping.WriteXml(dsMapping.SetPath, XmlWriteMode.WriteSchema)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the settings controls from the Project row of the selected project, or resets them to
    ''' defaults when none exists. Any exception, such as a missing table or no selected project,
    ''' ends the load silently and leaves the controls partly or wholly unchanged.
    ''' </summary>
    Private Sub fp_GetSummarizedProjectSettings(ByVal strCategory As String)
        Try
            Dim drResult() As DataRow = Nothing
            ' On an empty table drResult stays Nothing and the defaults branch runs; only the
            ' first matching row is ever used.
            If dsMapping.Tables("Project").Rows.Count > 0 Then
                drResult = dsMapping.Tables("Project").Select("ProjectID='" & cmbProjectID.SelectedRow.Cells("ProjectID").Value & "'")
            End If
            If drResult Is Nothing OrElse drResult.Length = 0 Then
                drResult = Nothing
            End If

            If drResult Is Nothing Then
                chkSuppressTE.Checked = False
                uchkCategory.Checked = True
                uchkUnits.Checked = False
                txtUnits.Value = "0"
                uchkAmount.Checked = False
                txtAmount.Value = "0"
                uchkAdjustmentAmount.Checked = False
                txtAdjustmentAmount.Value = "0"
                uchkTaskCode.Checked = False
                txtTaskCode.Text = ""
                uchkTimeKeeperID.Checked = False
                txtTimeKeeperID.Text = ""
                uchkDescription.Checked = False
                txtDescription.Text = ""
                cmbUseDate.Text = "Use Billing End Date"
                cmbCustomFields.Text = "ProjectID"
                chkSalesTax.Checked = False
                uchkDisplayTimeKeeper.Checked = False
                txtTKName.Text = ""
                txtTotalAmount.Value = 0
            Else
                Dim dr As DataRow = drResult(0)
                ' Category "E" selects the expense option; any other stored value selects the fee
                ' option.
                If dr("Category") = "E" Then
                    optExpense.Checked = True
                Else
                    optFee.Checked = True
                End If

                chkSuppressTE.Checked = dr("SuppressTE")
                uchkCategory.Checked = True
                ' The box is unchecked for DBNull or a zero value; under late binding a stored 0
                ' compares equal to "0.0". Example: Units 2.5 checks the box and shows 2.5, while
                ' Units 0 leaves it unchecked and shows 0.
                uchkUnits.Checked = IIf(dr("Units") Is DBNull.Value OrElse dr("Units") = "0.0", False, True)
                txtUnits.Value = IIf(dr("Units") Is DBNull.Value, "", dr("Units"))
                uchkAmount.Checked = IIf(dr("Amount") Is DBNull.Value OrElse dr("Amount") = "0.0", False, True)
                txtAmount.Value = IIf(dr("Amount") Is DBNull.Value, "", dr("Amount"))
                uchkAdjustmentAmount.Checked = IIf(dr("AdjustmentAmount") Is DBNull.Value OrElse dr("AdjustmentAmount") = "0.0", False, True)
                txtAdjustmentAmount.Value = IIf(dr("AdjustmentAmount") Is DBNull.Value, "", dr("AdjustmentAmount"))
                uchkDate.Checked = IIf(dr("BillingDate") Is DBNull.Value, False, True)
                ' With no stored billing date the combo text becomes the current date and time
                ' rather than the default "Use Billing End Date" text.
                cmbUseDate.Text = IIf(dr("BillingDate") Is DBNull.Value, Date.Now, dr("BillingDate"))
                uchkTaskCode.Checked = IIf(dr("TaskCode") Is DBNull.Value, False, True)
                txtTaskCode.Text = IIf(dr("TaskCode") Is DBNull.Value, "", dr("TaskCode"))
                uchkTimeKeeperID.Checked = IIf(dr("TimeKeeperID") Is DBNull.Value, False, True)
                txtTimeKeeperID.Text = IIf(dr("TimeKeeperID") Is DBNull.Value, "", dr("TimeKeeperID"))
                uchkDescription.Checked = IIf(dr("Description") Is DBNull.Value, False, True)
                'Fix for Bug#505 on 5-11-2009
                txtDescription.Text = IIf(dr("Description") Is DBNull.Value, "", dr("Description"))

                ' This state is overwritten below, where the checkbox follows whether the
                ' custom-field combo text is blank.
                uchkProjectId.Checked = IIf(dr("CustomProjectID") Is DBNull.Value, False, True)

                chkSalesTax.Checked = dr("SalesTax")
                uchkDisplayTimeKeeper.Checked = dr("DisplayTimeKeeperID")

                ' These three fields are read without a DBNull check; if one is null the
                ' conversion fails and the outer Catch ends the load, leaving later controls
                ' unchanged.
                cmbCustomFields.Text = dr("CustomProjectID")
                txtTotalAmount.Value = dr("TotAmount")
                txtTKName.Text = dr("TimeKeeperName")
                uchkProjectId.Checked = IIf(cmbCustomFields.Text.Trim = "", False, True)

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the selected project's settings row with one built from the controls, saves the
    ''' DataSet and reloads the controls from the new row.
    ''' </summary>
    Private Sub fp_SaveSummarizedProjectSettings(ByVal strCategory As String)
        Try
            Dim drResult() As DataRow
            Dim dr As DataRow

            Dim nUnits As Double = 0.0
            Dim nAmount As Double = 0.0
            Dim nAdjustmentAmount As Double = 0.0
            Dim strMapItemSelected As String = ""

            ' The old row is removed only when the table has rows and strCategory is not blank.
            ' With a blank category the old row stays and the new one is added beside it, and the
            ' loader then reads the first match.
            If dsMapping.Tables("Project").Rows.Count > 0 AndAlso strCategory.Trim <> "" Then
                drResult = dsMapping.Tables("Project").Select("ProjectID='" & _
                                                        cmbProjectID.SelectedRow.Cells("ProjectID").Value & "'")
                Dim lngCount As Integer = drResult.Length
                If lngCount > 0 Then

                    dsMapping.Tables("Project").Rows.Remove(drResult(0))
                End If

            End If

            ' The numeric boxes are converted to Double here; a value that will not convert
            ' throws, and the outer Catch skips the save and the confirmation message.
            nUnits = txtUnits.Value
            nAmount = txtAmount.Value
            nAdjustmentAmount = txtAdjustmentAmount.Value

            Try
                ' Looks up the mapped column's value for this project. Example: "Custom 2" gives
                ' SELECT MAX(ProjectOther2) FROM Project WHERE ProjectID='P1'. An unknown label
                ' maps to an empty column name, the query fails and the mapped value falls back to
                ' an empty string.
                strMapItemSelected = gf_genericScalarExecute("SELECT MAX(" & fp_MapItem(cmbCustomFields.Text.Trim) & ")" & _
                                                        " FROM Project WHERE ProjectID='" & _
                                                        Replace(Convert.ToString(cmbProjectID.SelectedRow.Cells("ProjectID").Value), "'", "''") & "'", _
                                                        gs_ConnectString)
            Catch ex As Exception
                strMapItemSelected = ""
            End Try

            ' Text fields are stored trimmed, so the reload below shows trimmed values.
            dr = dsMapping.Tables("Project").NewRow
            dr("ProjectID") = cmbProjectID.SelectedRow.Cells("ProjectID").Value
            dr("BillingDate") = cmbUseDate.Text.Trim
            dr("TaskCode") = txtTaskCode.Text.Trim
            dr("TimeKeeperID") = txtTimeKeeperID.Text.Trim
            dr("Description") = txtDescription.Text.Trim
            dr("CustomProjectID") = cmbCustomFields.Text.Trim
            dr("SalesTax") = chkSalesTax.Checked
            dr("DisplayTimeKeeperID") = uchkDisplayTimeKeeper.Checked
            dr("SuppressTE") = chkSuppressTE.Checked
            dr("Category") = IIf(optExpense.Checked = True, "E", "F")
            dr("Units") = nUnits
            dr("Amount") = nAmount
            dr("TotAmount") = txtTotalAmount.Value
            dr("AdjustmentAmount") = nAdjustmentAmount
            dr("MapProjectIDTo") = strMapItemSelected
            dr("TimeKeeperName") = txtTKName.Text.Trim
            dsMapping.Tables("Project").Rows.Add(dr)
            ' Persist first, then reload, so the controls reflect exactly what was stored; the
            ' success message appears only when every step before it succeeded.
            fp_savedataSet()

            fp_GetSummarizedProjectSettings(strCategory)
            MessageBox.Show("Changes saved successfully")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the XML document from the invoices selected in gridInvoices, showing progress on
    ''' msgForm. It saves to the path in txtLedesExportDatafile, offers one alternate path if the
    ''' folder is missing, and reports success or failure on the finish labels.
    ''' </summary>
    Private Sub ExportLEDES2KXML()
        Try
            Dim objLedes2kExportXML As clsLEDES2KXML
            Dim dt As DataTable
            Dim intCnt As Integer
            Dim j As Integer = 0
            Dim k As Integer
            Dim i As Integer
            Dim msg As String
            Dim mystr As String

            Dim Firm As clsLEDES2KXML.FIRM
            Dim rootElmnt As XmlElement
            Dim xmlDeclaration As XmlDeclaration
            Dim xmlDoc As XmlDocument
            Dim clientID, FilePath As String
            Dim nLevel As Integer
            Dim drResult() As DataRow
            Dim Client As clsLEDES2KXML.Client


            Try
                j = 0

                ' Every ".lds" in the path text becomes ".xml", and the box keeps the changed path
                ' for the later messages.
                txtLedesExportDatafile.Text = txtLedesExportDatafile.Text.Replace(".lds", ".xml")

                FilePath = txtLedesExportDatafile.Text

                objLedes2kExportXML = New clsLEDES2KXML()
                ' Connection and provider are set on the builder before any element is created
                ' from it.
                objLedes2kExportXML.SetConn = cnGlobal
                objLedes2kExportXML.SetProvider = gs_DataProvider
                Dim strPath As String = FilePath
                xmlDoc = New XmlDocument()
                ' Create the XML Declaration, and append it to XML document  
                xmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", DBNull.Value.ToString, "no")

                xmlDoc.AppendChild(xmlDeclaration)
                ' The root is appended to the document only after all children are built; FIRM is
                ' added first, so it precedes every Client element.
                rootElmnt = xmlDoc.CreateElement("LEDESXML", DBNull.Value.ToString)

                Firm = New clsLEDES2KXML.FIRM(xmlDoc)
                rootElmnt.AppendChild(Firm)

                dt = New DataTable

                ' One row per selected grid row, holding ClientID and invoice number; the row
                ' count sets the progress bar maximum.
                dt = setClient_Invoices(gridInvoices)
                intCnt = dt.Rows.Count

                msgForm.DefInstance.Visible = True
                msgForm.DefInstance.Text = "Converting to LEDES™ 2K XML Format...."
                msgForm.DefInstance.pbProg.Maximum = intCnt
                msgForm.DefInstance.cmdCancel.Visible = False
                k = intCnt

                i = 0
                ' dt.Select() returns a snapshot array, so removing rows from dt inside the loop
                ' does not disturb the iteration.
                For Each dtRow As DataRow In dt.Select()
                    ' Rows of a client built earlier have been removed; they are skipped.
                    If dtRow.RowState = DataRowState.Detached Then Continue For
                    Try
                        ' Collects every selected invoice of this row's client. Example: rows A/1,
                        ' B/2, A/3 give Client A with invoices 1 and 3 on the first pass, Client B
                        ' on the second, and the third row is skipped, for two Client elements.
                        drResult = dt.Select("ClientID='" & dtRow("ClientID") & "'")
                        Client = New clsLEDES2KXML.Client(xmlDoc, dtRow("ClientID"), drResult)
                        If drResult.Length > 1 Then
                            Dim dr As DataRow
                            ' Once a client with several invoices is built, its rows are removed.
                            ' Later rows then find no rows for it and build no second Client
                            ' element for the same ClientID.
                            For Each dr In drResult
                                dt.Rows.Remove(dr)
                            Next
                        End If
                        rootElmnt.AppendChild(Client)
                    Catch ex As Exception
                        Try
                            ' On failure only the invoice number is shown; that client is not
                            ' appended and the loop goes on with the next row.
                            System.Windows.Forms.MessageBox.Show(dtRow("Invoice").ToString)
                        Catch ex1 As Exception
                        End Try
                    End Try
                    ' Shows total over rows handled before this one, so the first pass displays
                    ' "3/0" for three rows. Skipped rows do not update it, so the bar may stop
                    ' short of its maximum.
                    msgForm.DefInstance.txtProg.Text = "" & k & "/" & j
                    msgForm.DefInstance.pbProg.Value = j
                    ' Lets the progress form repaint during the loop.
                    Application.DoEvents()
                    i = i + 1
                    j = i
                Next

                xmlDoc.AppendChild(rootElmnt)
                Try
                    xmlDoc.Save(strPath)
                Catch io As IO.IOException

                    ' Only this exact path-not-found message leads to the prompt. The document is
                    ' saved at the path chosen there, as ".xml". Any other IO error, or no path
                    ' chosen, goes on to the error screen.
                    If io.Message = "Could not find a part of the path '" & strPath & "'." Then
                        Dim msg1 As String = "The path you specified could not be found click " & vbNewLine
                        msg1 = msg1 & "yes to specify an alternate path or no to cancel."

                        If MessageBox.Show(msg1, "BillQuick", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                            Dim strPath1 As String = fnGetLedesExportDataFile()
                            If strPath1 <> String.Empty Then
                                ' The chosen path is kept unconverted in strBQExpFile, while the
                                ' text box gets the ".xml" form used for saving.
                                strBQExpFile = strPath1
                                txtLedesExportDatafile.Text = strPath1.Replace(".lds", ".xml")
                                xmlDoc.Save(txtLedesExportDatafile.Text)
                                ' Clearing strPath marks the retry as done, so the rethrow below
                                ' is skipped and the success path runs.
                                strPath = ""
                            End If

                        End If
                    End If
                    If strPath <> "" Then Throw
                End Try


                ' Reached only after a successful save; shows the finish texts, then passes the
                ' saved path to the open-file dialog.
                lblFinishMessage.Text = "Done!"
                lblDoneMessage.Text = "BillQuick Invoices has been exported sucessfully to LEDES 2000 XML Format. You can close the wizard by clicking on cancel button."
                lblDoneMessage.Visible = True
                lblFinishMessageBody.Visible = False
                lblBQExportDataFilePath.Visible = True
                mystr = "BillQuick Invoices has been exported sucessfully to LEDES Format. Export file is saved at " & vbNewLine & txtLedesExportDatafile.Text

                Application.DoEvents()
                msgForm.DefInstance.Visible = False
                frmOpenApp.DefInstance.strPath = txtLedesExportDatafile.Text
                frmOpenApp.DefInstance.lblOpenFile.Text = txtLedesExportDatafile.Text

                frmOpenApp.DefInstance.ShowDialog()
                Application.DoEvents()
                ' The wizard closes after the modal dialog returns.
                Me.Close()

            Catch ex As Exception
                ' Any error not handled above, including a rethrown save error, lands here; the
                ' message box shows the exception text and its stack trace.
                lblFinishMessage.Text = "Error!"
                lblDoneMessage.Text = "BillQuick Invoices has not been exported sucessfully."
                lblDoneMessage.Visible = False
                lblFinishMessageBody.Visible = True
                lblBQExportDataFilePath.Visible = False
                MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine)

            End Try
        Finally
            ' The progress form is closed on success and on failure.
            msgForm.DefInstance.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a two-column table from the grid's selected rows in selection order. The invoice
    ''' number is read from cell 0, so the grid's first column must hold it. With nothing selected
    ''' the table is empty and the export writes only the FIRM element.
    ''' </summary>
    Public Function setClient_Invoices(ByVal rSelected As UltraGrid) As DataTable

        Dim rowTemp As DataRow
        'Created temp table for clients invoices
        Dim Temp As DataTable
        Temp = New DataTable
        Temp.Columns.Add("ClientID", System.Type.GetType("System.String"))
        Temp.Columns.Add("Invoice", System.Type.GetType("System.String"))
        Dim row As UltraGridRow
        For Each row In rSelected.Selected.Rows

            rowTemp = Temp.NewRow
            rowTemp("ClientID") = row.Cells("ClientID").Value
            rowTemp("Invoice") = row.Cells(0).Value
            Temp.Rows.Add(rowTemp)
        Next

        setClient_Invoices = Temp
    End Function


    ''' <summary>
    ''' Returns SQL statement text, not a value. optClient chooses the Client or Project table;
    ''' quotes in the IDs are doubled before being placed in the statement. Labels here carry a
    ''' space ("Client ID", "Project ID") and stop at "Custom 5", and any other label returns an
    ''' empty string.
    ''' </summary>
    Private Function fp_MapClientItem(ByVal sSelectedItem As String, ByVal sClientID As String, _
                                        ByVal sProjectID As String) As String
        Dim strItem As String = ""

        sClientID = Replace(sClientID, "'", "''")
        sProjectID = Replace(sProjectID, "'", "''")

        If optClient.Checked = True Then
            Select Case sSelectedItem
                Case "Client ID"
                    strItem = " Select ClientID from Client where ClientID='" & sClientID & "'"
                Case "Custom 1"
                    strItem = "Select ClientOther1 from Client where ClientID='" & sClientID & "'"
                Case "Custom 2"
                    strItem = "Select ClientOther2 from Client where ClientID='" & sClientID & "'"
                Case "Custom 3"
                    strItem = "Select ClientOther3 from Client where ClientID='" & sClientID & "'"
                Case "Custom 4"
                    strItem = "Select ClientOther4 from Client where ClientID='" & sClientID & "'"
                Case "Custom 5"
                    strItem = "Select ClientOther5 from Client where ClientID='" & sClientID & "'"
            End Select
        Else
            Select Case sSelectedItem
                Case "Project ID"
                    strItem = "Select ProjectID from Project where ProjectID='" & sProjectID & "'"
                Case "Custom 1"
                    strItem = "Select ProjectOther1 from Project where ProjectID='" & sProjectID & "'"
                Case "Custom 2"
                    strItem = "Select ProjectOther2 from Project where ProjectID='" & sProjectID & "'"
                Case "Custom 3"
                    strItem = "Select ProjectOther3 from Project where ProjectID='" & sProjectID & "'"
                Case "Custom 4"
                    strItem = "Select ProjectOther4 from Project where ProjectID='" & sProjectID & "'"
                Case "Custom 5"
                    strItem = "Select ProjectOther5 from Project where ProjectID='" & sProjectID & "'"
            End Select
        End If

        Return strItem
    End Function


    ''' <summary>
    ''' Maps a custom-field combo label to a Project column name for the MAX query in
    ''' fp_SaveSummarizedProjectSettings. Labels have no space ("ClientID", "ProjectID") and run to
    ''' "Custom 7"; any other label returns an empty string, which makes that query fail.
    ''' </summary>
    Private Function fp_MapItem(ByVal sSelectedItem As String) As String
        Dim strItem As String = ""

        Select Case sSelectedItem
            Case "ClientID"
                strItem = "ClientID"
            Case "ProjectID"
                strItem = "ProjectID"
            Case "Custom 1"
                strItem = "ProjectOther1"
            Case "Custom 2"
                strItem = "ProjectOther2"
            Case "Custom 3"
                strItem = "ProjectOther3"
            Case "Custom 4"
                strItem = "ProjectOther4"
            Case "Custom 5"
                strItem = "ProjectOther5"
            Case "Custom 6"
                strItem = "ProjectOther6"
            Case "Custom 7"
                strItem = "ProjectOther7"
            Case Else
        End Select
        Return strItem
    End Function

End Class
