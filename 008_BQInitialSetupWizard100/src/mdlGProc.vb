Option Strict Off
Option Explicit On

''' <summary>
''' The checklist's shared helpers.
''' </summary>
Module mdlGProc

    ''' <summary>
    ''' Gives a tab control the program's look: Office 2003 tabs over light blue pages.
    ''' </summary>
    Public Sub gp_SetTabs(ByVal tabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl)
        tabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        For Each tab As Infragistics.Win.UltraWinTabControl.UltraTab In tabControl.Tabs
            tab.TabPage.BackColor = Color.FromArgb(221, 236, 254)
        Next
    End Sub

End Module
