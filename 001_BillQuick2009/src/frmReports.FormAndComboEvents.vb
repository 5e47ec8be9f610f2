' Runs the report form's lifecycle and its saved-query picker. On load it fills the filter combos,
' restores the expand toggle from the registry, checks the user's messages and starts usage
' tracking. On close it writes the window bounds and state, the toolbar dock position, the toggles
' and the last search, query and append choice to the registry, releases its data objects and
' closes the connection. Choosing a query in cmbQueryName reads that query's row from the "Qry"
' table of dSet into the six filter rows of controls. The remaining handlers pass key presses to
' gp_ddkeyup and size the dropdown columns.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmReports
  Inherits System.Windows.Forms.Form

#Region "Unload Methods"
  ''' <summary>
  ''' Settings go under key "BQ100" with the form's Name as the section, which is the same pair
  ''' frmReports_Load reads "kExpand" from.
  ''' </summary>
  Private Sub frmReports_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Any error up to the cleanup block jumps to Form_Unload_Error, which reports it through
    ' gp_ErrHandler and resets the cursor, so the later settings and the cleanup are skipped for
    ' that close.
    On Error GoTo Form_Unload_Error

    Dim l_Value1 As String
    Dim l_Value2 As String
    Dim l_value3 As Object
    Dim l_value4 As String

    ' Restoring a minimized form first makes it take the Normal branch, so its restored bounds are
    ' saved rather than minimized coordinates, and "State" is never saved for a minimized window.
    If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Me.WindowState = System.Windows.Forms.FormWindowState.Normal

    If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then

      l_Value1 = "BQ100"
      l_Value2 = Me.Name
      l_value3 = "Top"
      ' l_value4 is a String, so the integer position is stored as text, and CInt turns it back
      ' when it is assigned to the form.
      l_value4 = Me.Top


      ' Assigning l_value4 and l_Value2 back after each save changes the form only if the call
      ' altered those variables; the same pattern repeats for each key below.
      Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
      Me.Top = CInt(l_value4)
      Me.Name = l_Value2


      l_Value1 = "BQ100"
      l_Value2 = Me.Name
      l_value3 = "Height"
      l_value4 = Me.Height
      Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
      Me.Height = CInt(l_value4)
      Me.Name = l_Value2

      l_Value1 = "BQ100"
      l_Value2 = Me.Name
      l_value3 = "Width"
      l_value4 = Me.Width
      Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
      Me.Width = CInt(l_value4)
      Me.Name = l_Value2

      l_Value1 = "BQ100"
      l_Value2 = Me.Name
      l_value3 = "Left"
      l_value4 = Me.Left
      Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
      Me.Left = CInt(l_value4)
      Me.Name = l_Value2


      ' "0" marks a normal window and "2" marks a maximized one; in the maximized case the bounds
      ' are not written, so the last saved normal bounds remain.
      l_Value1 = "BQ100"
      l_Value2 = Me.Name
      l_value3 = "State"
      l_value4 = "0"
      Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
      Me.Name = l_Value2
    ElseIf Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
      l_Value1 = "BQ100"
      l_Value2 = Me.Name
      l_value3 = "State"
      l_value4 = "2"
      Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
      Me.Name = l_Value2

    End If
    ' The dock position and the toggles below are saved whatever the window state was.
    l_Value1 = "BQ100"
    l_Value2 = Me.Name
    l_value3 = "DockedPosition"
    ' The DockedPosition enum value is stored as text and assigned back through an implicit
    ' conversion, which Option Strict Off allows.
    l_value4 = TB.Toolbars(0).DockedPosition
    Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
    TB.Toolbars(0).DockedPosition = l_value4
    Me.Name = l_Value2

    l_Value1 = "BQ100"
    l_Value2 = Me.Name
    l_value3 = "kExpand"
    ' The Boolean is stored as text such as "True"; frmReports_Load reads it back with CBool and a
    ' default of False.
    l_value4 = CType(TB.Tools("kExpand"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked
    Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
    CType(TB.Tools("kExpand"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = l_value4
    Me.Name = l_Value2
    l_Value1 = "BQ100"
    l_Value2 = Me.Name
    l_value3 = "chkLegacyView"
    l_value4 = chkLegacyView.Checked
    Call GetRegistrySettings.gf_SaveRegSetting(l_Value1, l_Value2, l_value3, l_value4)
    Me.Name = l_Value2
    Dim l_prefix, l_prefixvalue, l_fld As String
    ' Appending "" turns a Nothing text into an empty string; the search text and query name are
    ' saved only when non-empty, so closing with them blank keeps the earlier preference.
    l_prefixvalue = CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text & ""
    If l_prefixvalue <> "" Then
      l_prefix = "FRMREPORTS"
      l_fld = "lblReport"
      Call GetRegistrySettings.gp_SetRegistryPrefs(l_prefix, l_fld, l_prefixvalue)
    End If
    l_prefixvalue = cmbQueryName.Text & ""
    If l_prefixvalue <> "" Then
      l_prefix = "FRMREPORTS"
      l_fld = "cmbqueryname"
      Call GetRegistrySettings.gp_SetRegistryPrefs(l_prefix, l_fld, l_prefixvalue)
    End If
    l_prefix = "FRMREPORTS"
    l_fld = "chkAppend"
    ' chkAppend is saved on every close as its CheckState number converted to text, for example 1
    ' for Checked.
    l_prefixvalue = chkAppend.CheckState
    Call GetRegistrySettings.gp_SetRegistryPrefs(l_prefix, l_fld, l_prefixvalue)
    Me.DefInstance = Nothing
    OleDbDataAdapter1 = Nothing
    OleDbSelectCommand1 = Nothing
    OleDbInsertCommand1 = Nothing
    OleDbUpdateCommand1 = Nothing
    OleDbDeleteCommand1 = Nothing
    dSet = Nothing
    dAdapter = Nothing

    ' From here errors are ignored, so ending usage tracking and closing cnAR3 are both attempted
    ' even if one of them fails.
    On Error Resume Next
    If objBQInstrumentGlobal IsNot Nothing Then objBQInstrumentGlobal.EndUsageTrack(Me.Name)
    If cnAR3 IsNot Nothing Then
      ' The connection is closed only when it exists and is open, so a form that never connected
      ' closes without error.
      If cnAR3.State = ConnectionState.Open Then
        cnAR3.Close()
      End If
    End If
    Exit Sub

Form_Unload_Error:
    Dim l_error As VB.ErrObject, l_errorint As Integer, l_errormessage As String, l_sourcesub As String

    l_error = Err
    l_errorint = l_error.Number
    l_errormessage = ErrorToString()
    l_sourcesub = "frmReports_form_Unload"

    gp_ErrHandler(l_errorint, l_errormessage, l_sourcesub, False, True)
    l_error.Number = l_errorint
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
  End Sub
  ''' <summary>
  ''' Keeps the form at least 626 by 414; dragging it to 500 pixels wide snaps the width back to
  ''' 626.
  ''' </summary>
  Private Sub frmReports_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    If Me.Width < 626 Then Me.Width = 626
    If Me.Height < 414 Then Me.Height = 414
  End Sub
#End Region

  ''' <summary>
  ''' The save, save-as and delete commands are enabled both as buttons and in the PopReports menu,
  ''' even when fp_RetrieveQuery finds no matching row.
  ''' </summary>
  Private Sub cmbQueryName_AfterCloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQueryName.AfterCloseUp
    On Error GoTo Form_CloseUp_Error
    Cursor.Current = Cursors.WaitCursor
    Call fp_RetrieveQuery()
    cmdSave.Enabled = True
    cmdSaveAs.Enabled = True
    cmdDelete.Enabled = True
    PopReports.Tools("Save").SharedProps.Enabled = True
    PopReports.Tools("Save AS").SharedProps.Enabled = True
    PopReports.Tools("Delete").SharedProps.Enabled = True

    ' DoEvents lets the loaded controls repaint before the wait cursor is cleared.
    Application.DoEvents()
    Cursor.Current = Cursors.Default
    Exit Sub

Form_CloseUp_Error:
    Dim l_error As VB.ErrObject, l_errorint As Integer, l_errormessage As String, l_sourcesub As String

    l_error = Err
    l_errorint = l_error.Number
    l_errormessage = ErrorToString()
    l_sourcesub = "frmReports_cmbqueryname_CloseUp"

    gp_ErrHandler(l_errorint, l_errormessage, l_sourcesub, False, True)
    l_error.Number = l_errorint
    Cursor.Current = System.Windows.Forms.Cursors.Default
  End Sub

  ''' <summary>
  ''' Clears every combo and option first, then fills the controls from the first "Qry" row whose
  ''' QueryName matches the trimmed combo text; with a blank name or no match the form stays in its
  ''' reset state.
  ''' </summary>
  Private Sub fp_RetrieveQuery()
    Dim s_QA As String
    Dim l_qAppend As Short, l_qOn As Short
    Dim sQVals() As String
    Dim ad As DataRow()
    Dim strDate As String = ""


    Call fp_ResetComboandButtonOptions("ALL")

    s_QA = Trim(cmbQueryName.Text) & ""

    If s_QA <> "" Then
      ' The name goes inside single quotes of a DataTable.Select filter, so it passes through
      ' gf_CleanString before being placed there.
      ad = dSet.Tables("Qry").Select("QueryName='" & gf_CleanString(s_QA) & "'")
      If ad.Length > 0 Then
        fs_ReportWanted = ad(0).Item("QueryReport") & ""
        ' The saved report name is put into the search box, f_subFindRow is called, and the text
        ' is set again so the box shows the saved name whatever that call left in it.
        CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = fs_ReportWanted
        Call f_subFindRow()
        CType(TB.Tools("kSearch"), Infragistics.Win.UltraWinToolbars.TextBoxTool).Text = fs_ReportWanted
        cmbQueryName.Text = ad(0).Item("QueryName") & ""  ' Query Name
        txtQuery.Text = ad(0).Item("QueryString") & "" ' Query String
        ' A stored True converts to -1 with CShort, and multiplying by -1 gives 1, which is
        ' CheckState.Checked; a stored False stays 0, which is Unchecked.
        l_qAppend = CShort(ad(0).Item("QueryAppend")) * -1  ' Append to previous findings?
        chkAppend.CheckState = CType(l_qAppend, System.Windows.Forms.CheckState)
        l_qOn = CShort(ad(0).Item("Q1On")) * -1 ' Field 1 On?
        chk1.CheckState = CType(l_qOn, System.Windows.Forms.CheckState)
        ' The stored Boolean sets the first option of the pair, and when it is False the second
        ' option is checked instead, so one option of each pair is always set.
        opt1a.Checked = ad(0).Item("Q1And")
        If opt1a.Checked = False Then
          opt1o.Checked = True
        End If
        cmbField1.Text = ad(0).Item("Q1Field") & "" ' Field 1
        ' Blank stored dates are skipped, leaving the date controls as
        ' fp_ResetComboandButtonOptions set them; non-blank text is parsed by the current
        ' culture's date rules.
        strDate = ad(0).Item("Q1From") & ""


        If strDate.Trim <> "" Then
          Me.dateFrom1.DateTime = strDate
        End If


        strDate = ad(0).Item("Q1To") & ""
        If strDate.Trim <> "" Then
          dateTo1.Text = CDate(strDate)

        End If

        l_qOn = CShort(ad(0).Item("Q2On")) * -1 ' Field 2 On?
        chk2.CheckState = CType(l_qOn, System.Windows.Forms.CheckState)
        opt2a.Checked = ad(0).Item("Q2And")
        If opt2a.Checked = False Then
          opt2o.Checked = True
        End If
        cmbField2.Text = ad(0).Item("Q2Field") & "" ' Field 2
        strDate = ad(0).Item("Q2From") & ""

        If strDate.Trim <> "" Then

          Me.dateFrom2.Text = CDate(strDate)
        End If
        strDate = ad(0).Item("Q2To") & "" ' Field 2

        If strDate.Trim <> "" Then
          dateTo2.Text = CDate(strDate)
        End If
        l_qOn = CShort(ad(0).Item("Q3On")) * -1 ' Field 3 On?
        chk3.CheckState = CType(l_qOn, System.Windows.Forms.CheckState)
        l_qOn = CShort(ad(0).Item("Q4On")) * -1  ' Field 4 On?
        chk4.CheckState = CType(l_qOn, System.Windows.Forms.CheckState)
        l_qOn = CShort(ad(0).Item("Q5On")) * -1 ' Field 5 On?
        chk5.CheckState = CType(l_qOn, System.Windows.Forms.CheckState)
        l_qOn = CShort(ad(0).Item("Q6On")) * -1 ' Field 6 On?
        chk6.CheckState = CType(l_qOn, System.Windows.Forms.CheckState)

        opt3a.Checked = ad(0).Item("Q3And")
        If opt3a.Checked = False Then
          opt3o.Checked = True
        End If


        opt4a.Checked = ad(0).Item("Q4And")
        If opt4a.Checked = False Then
          opt4o.Checked = True
        End If

        opt5a.Checked = ad(0).Item("Q5And")
        If opt5a.Checked = False Then
          opt5o.Checked = True
        End If

        opt6a.Checked = ad(0).Item("Q6And")
        If opt6a.Checked = False Then
          opt6o.Checked = True
        End If

        ' The value combos for fields 3 to 6 are filled right after each field name is set and
        ' before the From and To text is assigned, so those values are set on lists that already
        ' match the field.
        cmbField3.Text = ad(0).Item("Q3Field") & ""  ' Field 3
        If cmbField3.Text.Trim <> "" Then fp_FillCombos(cmbField3)
        cmbField4.Text = ad(0).Item("Q4Field") & ""  ' Field 4
        If cmbField4.Text.Trim <> "" Then fp_FillCombos(cmbField4)
        cmbField5.Text = ad(0).Item("Q5Field") & ""  ' Field 5
        If cmbField5.Text.Trim <> "" Then fp_FillCombos(cmbField5)
        cmbField6.Text = ad(0).Item("Q6Field") & "" ' Field 6
        If cmbField6.Text.Trim <> "" Then fp_FillCombos(cmbField6)

        ' A From value is either plain text or a "^"-separated filter whose first part is
        ' BQE_RANGE or BQE_DISCRETE in any case; for example "bqe_range^A^B" goes to
        ' fp_HandleRangeorDiscreteFilters with row number 3 and the full text.
        sQVals = ad(0).Item("Q3From").ToString.Split(CChar("^"))

        ' A DBNull value gives "" from ToString, and splitting that gives one empty element, so
        ' sQVals(0) exists and the plain-text branch is used.
        If sQVals(0).ToUpper = "BQE_RANGE" Or sQVals(0).ToUpper = "BQE_DISCRETE" Then
          fp_HandleRangeorDiscreteFilters(sQVals, 3, ad(0).Item("Q3From").ToString)
        Else
          cmbFrom3.Text = ad(0).Item("Q3From") & ""  ' Field 3 Filter
        End If

        sQVals = ad(0).Item("Q4From").ToString.Split(CChar("^"))
        If sQVals(0).ToUpper = "BQE_RANGE" Or sQVals(0).ToUpper = "BQE_DISCRETE" Then
          fp_HandleRangeorDiscreteFilters(sQVals, 4, ad(0).Item("Q4From").ToString)
        Else
          cmbFrom4.Text = ad(0).Item("Q4From") & ""  ' Field 4 Filter
        End If

        sQVals = ad(0).Item("Q5From").ToString.Split(CChar("^"))
        If sQVals(0).ToUpper = "BQE_RANGE" Or sQVals(0).ToUpper = "BQE_DISCRETE" Then
          fp_HandleRangeorDiscreteFilters(sQVals, 5, ad(0).Item("Q5From").ToString)
        Else
          cmbFrom5.Text = ad(0).Item("Q5From") & ""  ' Field 5 Filter
        End If


        sQVals = ad(0).Item("Q6From").ToString.Split(CChar("^"))
        If sQVals(0).ToUpper = "BQE_RANGE" Or sQVals(0).ToUpper = "BQE_DISCRETE" Then
          fp_HandleRangeorDiscreteFilters(sQVals, 6, ad(0).Item("Q6From").ToString)
        Else
          cmbFrom6.Text = ad(0).Item("Q6From") & ""  ' Field 6 Filter
        End If


        ' The upper bounds are copied as plain text for all four rows, including rows whose From
        ' value was a range or discrete filter.
        cmbTo3.Text = ad(0).Item("Q3To") & ""  ' Field 3 <= Filter
        cmbTo4.Text = ad(0).Item("Q4To") & ""  ' Field 4 <= Filter
        cmbTo5.Text = ad(0).Item("Q5To") & ""  ' Field 5 <= Filter
        cmbTo6.Text = ad(0).Item("Q6To") & "" ' Field 6 <= Filter

        ' Each of these two options takes its own stored column rather than one being derived from
        ' the other.
        optQSa.Checked = ad(0).Item("QSand")
        optQSo.Checked = ad(0).Item("QSOn")
        ' The date-range combos are changed only when the column holds a value, so a DBNull keeps
        ' the reset text.
        If Not IsDBNull(ad(0).Item("Q1DateRange")) Then cmbDate1.Text = ad(0).Item("Q1DateRange") & ""
        If Not IsDBNull(ad(0).Item("Q2DateRange")) Then cmbDate2.Text = ad(0).Item("Q2DateRange") & ""


      End If
    End If
  End Sub

  ''' <summary>
  ''' When the user leaves the row 6 From box, its value list is refilled if the field changed since
  ''' it gained focus, an empty To copies the trimmed From, and chk6 follows whether either bound
  ''' has text; for example From "A" with To "" sets To to "A" and checks chk6.
  ''' </summary>
  Private Sub cmbFrom6_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    Application.DoEvents()

    If fs_GotFocusText <> cmbField6.Text And cmbField6.Text <> "" Then fp_FillCombos(cmbField6)

    If cmbFrom6.Text <> "" And cmbTo6.Text = "" Then cmbTo6.Text = Trim(cmbFrom6.Text)
    If Trim(cmbFrom6.Text) <> "" Or Trim(cmbTo6.Text) <> "" Then
      chk6.CheckState = System.Windows.Forms.CheckState.Checked
    Else
      chk6.CheckState = System.Windows.Forms.CheckState.Unchecked
    End If
    Application.DoEvents()
  End Sub

  ''' <summary>
  ''' Passes the dropdown to gp_SetColorScheme with the same fixed arguments each time the layout is
  ''' built.
  ''' </summary>
  Private Sub cmbFrom3_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
    Call gp_SetColorScheme(sender, False, False, False, False, 10, 0)
  End Sub

  ''' <summary>
  ''' Every KeyDown handler for the From, To and Field dropdowns hands the key event and its own
  ''' control to gp_ddkeyup with True.
  ''' </summary>
  Private Sub cmbFrom3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbFrom3, True)
  End Sub

  Private Sub cmbFrom4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbFrom4, True)
  End Sub

  Private Sub cmbFrom5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbFrom5, True)
  End Sub

  Private Sub cmbFrom6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbFrom6, True)
  End Sub

  Private Sub cmbTo3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbTo3, True)
  End Sub

  Private Sub cmbTo5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbTo5, True)
  End Sub

  Private Sub cmbTo6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbTo6, True)
  End Sub

  Private Sub cmbTo4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbTo4, True)
  End Sub

  ''' <summary>
  ''' Fields 1 and 2 show a 160-pixel first column and fields 3 to 6 a 130-pixel one, all with the
  ''' column header hidden.
  ''' </summary>
  Private Sub cmbField2_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
    With e.Layout.Bands(0)
      .Columns(0).Width = 160
      .ColHeadersVisible = False
    End With
  End Sub

  ''' <summary>
  ''' The filter combos are filled before the saved expand state is restored; usage tracking started
  ''' here is ended by the close handler with the same form Name.
  ''' </summary>
  Private Sub frmReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call fp_FillFilterByCombos()
    CType(TB.Tools("kExpand"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = CBool(gf_GetRegSetting("BQ100", Me.Name, "kExpand", False))
    Call gp_CheckForMessages(gs_UserID, MessageActionType.RUNS_REPORTS)
    If objBQInstrumentGlobal IsNot Nothing Then objBQInstrumentGlobal.StartUsageTrack(Me.Name)

    Call fp_SetArchiveFunction()
  End Sub

  Private Sub cmbField1_InitializeLayout_1(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
    With e.Layout.Bands(0)
      .Columns(0).Width = 160
      .ColHeadersVisible = False
    End With
  End Sub

  Private Sub cmbField3_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
    With e.Layout.Bands(0)
      .Columns(0).Width = 130
      .ColHeadersVisible = False
    End With

  End Sub

  Private Sub cmbField4_InitializeLayout_1(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
    With e.Layout.Bands(0)
      .Columns(0).Width = 130
      .ColHeadersVisible = False
    End With
  End Sub

  Private Sub cmbField5_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
    With e.Layout.Bands(0)
      .Columns(0).Width = 130
      .ColHeadersVisible = False
    End With
  End Sub

  Private Sub cmbField6_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
    With e.Layout.Bands(0)
      .Columns(0).Width = 130
      .ColHeadersVisible = False
    End With

  End Sub

  Private Sub cmbField2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbField2, True)
  End Sub

  Private Sub cmbField1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbField1, True)
  End Sub

  Private Sub cmbField3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbField3, True)
  End Sub

  Private Sub cmbField4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbField4, True)
  End Sub

  Private Sub cmbField5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbField5, True)
  End Sub

  Private Sub cmbField6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Call gp_ddkeyup(e, cmbField6, True)
  End Sub
End Class
