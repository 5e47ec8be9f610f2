Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' The wizard's registry, query and screen helpers.
''' </summary>
Module mdlGProc

    ''' <summary>
    ''' Where the wizard keeps its options, under HKEY_CURRENT_USER.
    ''' </summary>
    Public Const REGKEY As String = "SOFTWARE\BRINOMEX\BQ100\BQLEDES"

    ''' <summary>
    ''' Whether summarized sales tax goes out as a line of its own; the export sets them per invoice.
    ''' </summary>
    Public bSendTaxSep As Boolean
    Public bSendTaxSepforRegMode As Boolean

    ''' <summary>
    ''' The value of ValueName under HKCU\SubKey, or Nothing when it is missing.
    ''' </summary>
    Public Function gf_GetfromReg(ByVal SubKey As String, ByVal ValueName As String) As String
        Using rkRoot As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKey)
            If rkRoot Is Nothing Then Return Nothing
            Return rkRoot.GetValue(ValueName)
        End Using
    End Function

    ''' <summary>
    ''' The rows a query returns, on a connection of its own to the database.
    ''' </summary>
    Public Function gf_genericQueryExecute(ByVal pString As String, ByVal BQConnString As String) As DataTable
        Dim dt As New DataTable
        Using cn As New OleDbConnection(BQConnString), da As New OleDbDataAdapter(pString, cn)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' The first value a query returns (DBNull for a null), on a connection of its own.
    ''' </summary>
    Public Function gf_genericScalarExecute(ByVal pString As String, ByVal BQConnString As String) As Object
        Using cn As New OleDbConnection(BQConnString), cmd As New OleDbCommand(pString, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Writes TheKeyValue as TheKey under HKCU\BufferString, creating the key when it is missing.
    ''' </summary>
    Public Sub gp_WritetoReg(ByRef BufferString As String, ByRef TheKey As String, ByRef TheKeyValue As String)
        Using RegCheck As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(BufferString)
            RegCheck.SetValue(TheKey, TheKeyValue)
        End Using
    End Sub

    ''' <summary>
    ''' The trimmed value of KeyName under HKCU\SOFTWARE\BRINOMEX\AppName\SectionName, or DefaultValue
    ''' when the key or the value is missing.
    ''' </summary>
    Public Function gf_GetRegSetting(ByVal AppName As String, ByVal SectionName As String, ByVal KeyName As String, ByVal DefaultValue As String) As Object
        Using rkRoot As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\BRINOMEX\" & AppName & "\" & Trim$(SectionName))
            If rkRoot Is Nothing Then Return DefaultValue
            Return Trim$(CStr(rkRoot.GetValue(Trim$(KeyName), DefaultValue)))
        End Using
    End Function

    ''' <summary>
    ''' A date as a SQL Server literal body: yyyy-MM-dd HH:mm:ss.
    ''' </summary>
    Public Function gf_ConvertDateToISOFormat(ByVal dDate As Date) As String
        Return dDate.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' A date as a Jet literal body, MM/dd/yyyy, with the time when WithTime is set.
    ''' </summary>
    Public Function MakeUSDATE(ByVal dDate As Date, ByVal WithTime As Boolean) As String
        Return dDate.ToString(If(WithTime, "MM/dd/yyyy HH:mm:ss", "MM/dd/yyyy"), Globalization.CultureInfo.InvariantCulture)
    End Function

#Region "Screens"

    ''' <summary>
    ''' The look of the wizard's tab control.
    ''' </summary>
    Public Sub gp_SetTabs(ByVal tabControl As UltraTabControl)
        tabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        tabControl.TabLayoutStyle = Infragistics.Win.UltraWinTabs.TabLayoutStyle.SingleRowSizeToFit
    End Sub

    ''' <summary>
    ''' Colours a grid or combo (its DisplayLayout): column headers, the active row, the rows and the
    ''' borders, each when its flag is set, in a font of FontSize points.
    ''' </summary>
    Public Sub gp_SetColorScheme(ByVal Grid As Object, ByVal ColorHeaders As Boolean, Optional ByVal ColorActiveRow As Boolean = False, _
                                 Optional ByVal ColorRows As Boolean = False, Optional ByVal ColorBorders As Boolean = False, _
                                 Optional ByVal FontSize As Integer = 10)
        Dim oLayout As UltraGridLayout = Grid.DisplayLayout
        oLayout.Appearance.FontData.SizeInPoints = FontSize
        If ColorHeaders Then
            oLayout.Override.HeaderAppearance.BackColor = Color.FromArgb(221, 236, 254)
            oLayout.Override.HeaderAppearance.BackColor2 = Color.FromArgb(129, 169, 226)
            oLayout.Override.HeaderAppearance.BackGradientStyle = GradientStyle.Vertical
            oLayout.Override.HeaderAppearance.ForeColor = Color.Black
        End If
        If ColorActiveRow Then
            oLayout.Override.ActiveRowAppearance.BackColor = Color.FromArgb(255, 231, 162)
            oLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
        End If
        If ColorRows Then oLayout.Override.RowAppearance.BackColor = Color.FromArgb(240, 246, 254)
        If ColorBorders Then oLayout.Override.RowAppearance.BorderColor = Color.FromArgb(158, 190, 245)
    End Sub

    ''' <summary>
    ''' Shows on the drop-down button which way the list opens: "U" up (list closed), "D" down (list open).
    ''' </summary>
    Public Sub gp_ToggleFilterButton(ByVal Button As Button, ByVal Direction As String)
        Dim bmpArrow As New Bitmap(9, 5)
        Using g As Graphics = Graphics.FromImage(bmpArrow)
            g.FillPolygon(Brushes.Black, If(Direction = "U", {New Point(0, 4), New Point(9, 4), New Point(4, 0)}, {New Point(0, 0), New Point(9, 0), New Point(4, 4)}))
        End Using
        Button.Image = bmpArrow
    End Sub

    ''' <summary>
    ''' Puts the grid's selection into the filter box: the first column of the one selected row, or
    ''' "N Items Selected".
    ''' </summary>
    Public Sub gp_PopulateFilter(ByVal Grid As UltraGrid, ByVal Filter As TextBox)
        Select Case Grid.Selected.Rows.Count
            Case 0
                Filter.Text = ""
            Case 1
                Filter.Text = Grid.Selected.Rows(0).Cells(0).Text
            Case Else
                Filter.Text = CStr(Grid.Selected.Rows.Count) & " Items Selected"
        End Select
    End Sub

    ''' <summary>
    ''' Selects the row whose first column is the typed text, else the first that starts with it; text
    ''' that fits no row leaves the selection as it is.
    ''' </summary>
    Public Sub gp_SearchFilterDropDown(ByVal Filter As TextBox, ByVal Grid As UltraGrid)
        If Filter.Text.Trim = "" Then Exit Sub
        Dim oFound As UltraGridRow = Nothing
        For Each oRow As UltraGridRow In Grid.Rows
            If String.Compare(oRow.Cells(0).Text, Filter.Text.Trim, True) = 0 Then
                oFound = oRow
                Exit For
            End If
            If oFound Is Nothing AndAlso oRow.Cells(0).Text.StartsWith(Filter.Text.Trim, StringComparison.OrdinalIgnoreCase) Then oFound = oRow
        Next
        If oFound Is Nothing OrElse (Grid.Selected.Rows.Count = 1 AndAlso Grid.Selected.Rows(0) Is oFound) Then Exit Sub
        Grid.Selected.Rows.Clear()
        oFound.Selected = True
        Grid.ActiveRow = oFound
        Grid.ActiveRowScrollRegion.ScrollRowIntoView(oFound)
    End Sub

    ''' <summary>
    ''' Up and Down typed in a filter box move the grid's selection one row.
    ''' </summary>
    Public Sub KeysNavigate(ByVal Grid As UltraGrid, ByVal KeyCode As Keys)
        If Grid.Rows.Count = 0 OrElse (KeyCode <> Keys.Up AndAlso KeyCode <> Keys.Down) Then Exit Sub
        Dim iRow As Integer = -1
        For i As Integer = 0 To Grid.Rows.Count - 1
            If Grid.Rows(i) Is Grid.ActiveRow Then iRow = i
        Next
        iRow = Math.Max(0, Math.Min(Grid.Rows.Count - 1, iRow + If(KeyCode = Keys.Up, -1, 1)))
        Grid.Selected.Rows.Clear()
        Grid.Rows(iRow).Selected = True
        Grid.ActiveRow = Grid.Rows(iRow)
        Grid.ActiveRowScrollRegion.ScrollRowIntoView(Grid.Rows(iRow))
    End Sub

    ''' <summary>
    ''' The handle of an open top-level window with that title (and, when given, that class name:
    ''' the form's type), 0 when there is none. Mono has no user32: this program's own windows and the
    ''' main windows of the other processes are looked at.
    ''' </summary>
    Public Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
        For Each f As Form In Application.OpenForms
            If f.Text = lpWindowName AndAlso (lpClassName = "" OrElse f.GetType.Name = lpClassName) Then Return f.Handle.ToInt32
        Next
        For Each p As Process In Process.GetProcesses
            Try
                If lpClassName = "" AndAlso p.MainWindowTitle = lpWindowName Then Return p.MainWindowHandle.ToInt32
            Catch ex As Exception
            End Try
        Next
        Return 0
    End Function

#End Region

End Module
