Option Strict Off
Option Explicit On
Imports Microsoft.Win32

''' <summary>
''' The viewer's helpers: registry settings under HKCU\SOFTWARE\BRINOMEX\{AppName}\{Section},
''' the grid colours and the spreadsheet export.
''' </summary>
Module mdlGProc

    Private Const RegRoot As String = "SOFTWARE\BRINOMEX"

    ''' <summary>
    ''' The trimmed value of KeyName under HKCU\SOFTWARE\BRINOMEX\AppName\SectionName, or
    ''' DefaultValue when the key is missing.
    ''' </summary>
    Public Function gf_GetRegSetting(ByVal AppName As String, _
                                 ByVal SectionName As String, _
                                 ByVal KeyName As String, _
                                 ByVal DefaultValue As String) As Object
        Dim rkRoot As RegistryKey = Registry.CurrentUser.OpenSubKey(RegRoot & "\" & AppName & "\" & SectionName)
        If rkRoot Is Nothing Then Return DefaultValue
        Try
            Return Trim$(CStr(rkRoot.GetValue(Trim$(KeyName), DefaultValue)))
        Finally
            rkRoot.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes Value, as text, to KeyName under HKCU\SOFTWARE\BRINOMEX\AppName\SectionName.
    ''' </summary>
    Public Sub gf_SaveRegSetting(ByVal AppName As String, ByVal SectionName As String, ByVal KeyName As String, ByVal Value As Object)
        Using rkRoot As RegistryKey = Registry.CurrentUser.CreateSubKey(RegRoot & "\" & AppName & "\" & SectionName)
            rkRoot.SetValue(Trim$(KeyName), CStr(Value))
        End Using
    End Sub

    ''' <summary>
    ''' Gives a grid the program's blue colours: the rows, bold headers, the header row and the active
    ''' row each when their flag is set; the cells take FontSize points and CellPadding.
    ''' </summary>
    Public Sub gp_SetColorScheme(ByVal ctlGrid As Object, ByVal RowColors As Boolean, Optional ByVal BoldHeaders As Boolean = False, _
                                 Optional ByVal HeaderColors As Boolean = False, Optional ByVal ActiveRowColors As Boolean = False, _
                                 Optional ByVal FontSize As Integer = 10, Optional ByVal CellPadding As Integer = 0)
        With ctlGrid.DisplayLayout.Override
            If RowColors Then .RowAppearance.BackColor = Color.FromArgb(235, 243, 255)
            If BoldHeaders Then .HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            If HeaderColors Then .HeaderAppearance.BackColor = Color.FromArgb(191, 219, 255)
            If ActiveRowColors Then
                .ActiveRowAppearance.BackColor = Color.FromArgb(255, 238, 194)
                .ActiveRowAppearance.ForeColor = Color.Black
            End If
            .CellAppearance.FontData.SizeInPoints = FontSize
            .CellPadding = CellPadding
        End With
    End Sub

    ''' <summary>
    ''' Writes the grid's rows to a spreadsheet file in the temporary folder and opens it; when no
    ''' program opens it, the user is told where it is.
    ''' </summary>
    Public Sub gp_SendToExcel(ByVal grdExport As Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), grdExport.FindForm().Text & " " & Format(Now, "yyyyMMdd-HHmmss") & ".xls")
        Dim exporter As New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
        exporter.Export(grdExport, sFile)
        Try
            Process.Start(sFile)
        Catch ex As Exception
            MessageBox.Show("The records were saved to " & sFile & ".", grdExport.FindForm().Text)
        End Try
    End Sub

End Module
