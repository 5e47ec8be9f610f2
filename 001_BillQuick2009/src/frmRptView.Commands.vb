Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

' The report viewer's commands on one report object (Modify Item Font, Modify Item): they act on
' the object last clicked, in the main report or in the subreport shown (g_SRName).

Partial Public Class frmRptView

    ''' <summary>
    ''' The object the font dialog changes: kept apart from g_ReportObject, which the refresh after
    ''' each Apply clears.
    ''' </summary>
    Private mo_FontItem As Object

    ''' <summary>
    ''' The object of that name in the report shown: the subreport g_SRName, else the main report.
    ''' </summary>
    Private Function fp_GetReportItem(ByVal objName As String) As ReportObject
        Dim oReportDocument As ReportDocument = CrystalReportViewer1.ReportSource
        If g_SRName IsNot Nothing Then oReportDocument = oReportDocument.Subreports(g_SRName)
        Return oReportDocument.ReportDefinition.ReportObjects(objName)
    End Function

    ''' <summary>
    ''' Shows the report again, scrolled back to the changed object with the pointer on it (on the
    ''' main report, where ClickPage took the place), and marks the report changed.
    ''' </summary>
    Private Sub fp_RefreshAtItem()
        g_ReportModified = True
        CrystalReportViewer1.RefreshReport()
        If Not _InSR Then
            fp_SetScroll()
            fp_ShowPointer()
        End If
    End Sub

    ''' <summary>
    ''' The font dialog, seeded with the clicked object's font and colour; OK or Apply gives them to
    ''' the object.
    ''' </summary>
    Private Sub fp_ModifyReportFont(ByVal objName As String)
        If objName = "" Then
            MessageBox.Show("Please click the item on the report whose font you want to change.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            mo_FontItem = fp_GetReportItem(objName)
            FontDialog1.Font = mo_FontItem.Font
            FontDialog1.Color = mo_FontItem.Color
        Catch ex As Exception
            MessageBox.Show("The font of this item cannot be changed.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
        FontDialog1.AllowScriptChange = False
        FontDialog1.ShowColor = True
        FontDialog1.ShowEffects = True
        FontDialog1.ShowApply = True
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then FontDialog1_Apply(FontDialog1, EventArgs.Empty)
        FontDialog1.ShowApply = False
    End Sub

    Private Sub FontDialog1_Apply(ByVal sender As Object, ByVal e As EventArgs)
        Try
            mo_FontItem.ApplyFont(FontDialog1.Font)
            mo_FontItem.Color = FontDialog1.Color
            fp_RefreshAtItem()
        Catch ex As Exception
            gp_ExceptionHandler(ex, False, True)
        End Try
    End Sub

    ''' <summary>
    ''' Edits the text of the clicked text object.
    ''' </summary>
    Private Sub fp_ModifyReportItem(ByVal objName As String)
        Dim oItem As ReportObject
        Dim sText As String
        If objName = "" Then
            MessageBox.Show("Please click the item on the report you want to modify.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        oItem = fp_GetReportItem(objName)
        If Not TypeOf oItem Is TextObject Then
            MessageBox.Show("Only a text item can be modified.", My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        sText = InputBox("Text of the item:", My.Resources.ApplicationName, CType(oItem, TextObject).Text)
        If sText = "" Then Exit Sub
        CType(oItem, TextObject).Text = sText
        fp_RefreshAtItem()
    End Sub

End Class
