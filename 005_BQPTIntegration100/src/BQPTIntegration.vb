Imports Microsoft.Win32
Imports System.Math


''' --------------------------------------------------------------------------------------------------------------------.
''' <summary>
''' This class draws only a right border for the cell and no selection overlay
''' </summary>
''' --------------------------------------------------------------------------------------------------------------------.
'''
Public Class NoRowBorders_DrawFilter
    Implements Infragistics.Win.IUIElementDrawFilter


#Region "IUIElementDrawFilter Members"

    Public Function DrawElement(ByVal drawPhase As Infragistics.Win.DrawPhase, ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Boolean Implements Infragistics.Win.IUIElementDrawFilter.DrawElement
        Dim oCellUIElement As Infragistics.Win.UltraWinGrid.CellUIElement

        Select Case drawPhase

            ' Returning True marks this phase as handled, so the grid skips its default selection
            ' highlight for the cell.
            Case Infragistics.Win.DrawPhase.BeforeDrawSelectionOverlay
                ' Do nothing for this cell
                Return True

            Case Infragistics.Win.DrawPhase.BeforeDrawElement

                ' The cast holds because GetPhasesToFilter asks for phases only on CellUIElement
                ' instances.
                oCellUIElement = CType(drawParams.Element, Infragistics.Win.UltraWinGrid.CellUIElement)

                'Draw line on right
                drawParams.DrawBorders(Infragistics.Win.UIElementBorderStyle.Solid, System.Windows.Forms.Border3DSide.Right, System.Drawing.Rectangle.Inflate(oCellUIElement.Rect, 0, 1))

                ' True marks this phase as handled, so the grid skips its own drawing for this
                ' phase.
                Return True
        End Select

    End Function

    ''' <summary>
    ''' Cells get both phases. Any other element falls through and returns zero, meaning no phases,
    ''' so the filter never runs for it.
    ''' </summary>
    Public Function GetPhasesToFilter(ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Infragistics.Win.DrawPhase Implements Infragistics.Win.IUIElementDrawFilter.GetPhasesToFilter

        If TypeOf drawParams.Element Is Infragistics.Win.UltraWinGrid.CellUIElement Then
            Return Infragistics.Win.DrawPhase.BeforeDrawSelectionOverlay Or _
            Infragistics.Win.DrawPhase.BeforeDrawElement
        End If

    End Function

#End Region

End Class

Module Registry60

    Public Const KEY_ALL_ACCESS As Integer = &H2003F
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const ERROR_SUCCESS As Long = 0&

#Region "Get Registry Value for String"
    '********************************************************************************
    '* Purpose: Retrieve a string setting from Windows' system registry database.
    '*          The setting is located within the Registry database under the
    '*          key tree: HKEY_CURRENT_USER -> SOFTWARE -> BRINOMEX -> {AppName}
    '*          -> {SectionName}.
    '*
    '* Inputs:  AppName -> Used as sub-key, describing application name.
    '*          SectionName -> Used as sub-key, describing section name.
    '*          KeyName -> Name of setting to be retrieved.
    '*          DefaultValue -> If setting is not found in Registry, use
    '*          the default value.
    '*
    '* Returns: Value of requested setting, as String.
    '*
    '* Key Words: Registry, Get Value String
    '*
    '********************************************************************************
    '
    Public Function gf_GetRegSetting(ByVal AppName As String, _
                                 ByVal SectionName As String, _
                                 ByVal KeyName As String, _
                                 ByVal DefaultValue As String) As Object

        Dim sTmp As String
        Dim sRegPath As String
        Dim rkRoot As Microsoft.Win32.RegistryKey
        gf_GetRegSetting = Nothing

        ' KeyName and SectionName are trimmed, but AppName is not, so its surrounding spaces
        ' become part of the path.
        sTmp = Trim$(KeyName)

        '' The registry location (path) to be opened.
        sRegPath = "SOFTWARE\BRINOMEX" & "\" & AppName & "\" & Trim$(SectionName)

        '' Open the registry key with Read access.
        rkRoot = Registry.CurrentUser.OpenSubKey(sRegPath)

        ' A missing key returns DefaultValue untrimmed. When the key exists, the stored value or
        ' the default is trimmed first.
        If rkRoot Is Nothing Then
            gf_GetRegSetting = DefaultValue
            Exit Function

        End If

        '' Get the registry value.
        sTmp = CStr(rkRoot.GetValue(sTmp, DefaultValue))

        '' Clean up the string.
        gf_GetRegSetting = Trim$(sTmp)

        '' Close the registry key.
        If Not (rkRoot Is Nothing) Then
            rkRoot.Close()
        End If

        rkRoot = Nothing

    End Function

#End Region

End Module
