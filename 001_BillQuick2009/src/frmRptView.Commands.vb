Option Strict Off
Option Explicit On

' What the report viewer's own commands (change one object's font or item, e-mail, drill-down to
' the expense log and time card, saving a changed report) call and the source lacks, declared with
' the members frmRptView sets and reads, so that the viewer builds and shows reports. The commands
' themselves are not joined to these yet: each of these does nothing more than hold its members.

Partial Public Class frmRptView

    Private Sub fp_ModifyReportFont(ByVal objName As String)
    End Sub

    Private Sub fp_ModifyReportItem(ByVal objName As String)
    End Sub

    Private Sub FontDialog1_Apply(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class

''' <summary>
''' Saving a changed report: overwrite it or save it under a new name. Closing it without a choice
''' cancels.
''' </summary>
Public Class frmSaveReport
    Inherits System.Windows.Forms.Form

    Public g_ReportFileName As String
    Public g_ReportName As String
    Public b_IsInvoice As Boolean
    Public g_Cancel As Boolean = True
    Friend optSave As New RadioButton
    Friend optSaveAs As New RadioButton
    Friend lblInfo As New Label
End Class

''' <summary>
''' Sending the report, exported as PDF, Excel or Word, by e-mail.
''' </summary>
Public Class frmGlobalEmail
    Inherits System.Windows.Forms.Form

    Public g_MailFormat As String
    Public g_ReportObject As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend utxtSubject As New Infragistics.Win.UltraWinEditors.UltraTextEditor
    Private ms_FileName As String

    Public Sub New(ByVal FileName As String)
        MyBase.New()
        ms_FileName = FileName
    End Sub
End Class

''' <summary>
''' The expense log, filtered by project, dates and invoice.
''' </summary>
Public Class frmExpLog
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmExpLog
    Friend TB As New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(New System.ComponentModel.Container)
    Friend cmbViewBy As New ComboBox, cmbTimeFrame1 As New ComboBox
    Friend dateFrom As New DateTimePicker, dateTo As New DateTimePicker
    Friend cmbProj As New Infragistics.Win.UltraWinGrid.UltraCombo
    Friend chkExpense As New CheckBox, chkPS As New CheckBox, chkEmp As New CheckBox, chkEG As New CheckBox, chkProj As New CheckBox, _
        chkPG As New CheckBox, chkEmpMgr As New CheckBox, chkSubmitStatus As New CheckBox, chkBillable As New CheckBox, _
        chkBillableNo As New CheckBox, chkBilled As New CheckBox, chkBilledNo As New CheckBox, chkApproved As New CheckBox, _
        chkApprovedNo As New CheckBox, chkPT As New CheckBox
    Friend optSubmittedB As New RadioButton, optSubmittedN As New RadioButton
    Friend gridEl As New Infragistics.Win.UltraWinGrid.UltraGrid

    Public Shared ReadOnly Property DefInstance() As frmExpLog
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then m_vb6FormDefInstance = New frmExpLog
            Return m_vb6FormDefInstance
        End Get
    End Property

    Friend Sub cmdRefresh_Click()
    End Sub
End Class

''' <summary>
''' The time card, filtered by project, dates and invoice.
''' </summary>
Public Class frmTimeCard
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmTimeCard
    Friend TB As New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(New System.ComponentModel.Container)
    Friend cmbViewBy As New ComboBox, cmbTimeFrame As New ComboBox
    Friend dateFrom As New DateTimePicker, dateTo As New DateTimePicker
    Friend cmbProj As New Infragistics.Win.UltraWinGrid.UltraCombo
    Friend chkActivity As New CheckBox, chkAG As New CheckBox, chkEmp As New CheckBox, chkEG As New CheckBox, chkProj As New CheckBox, _
        chkPG As New CheckBox, chkEmpMgr As New CheckBox, chkSubmitStatus As New CheckBox, chkBillable As New CheckBox, _
        chkBillableNo As New CheckBox, chkBilled As New CheckBox, chkBilledNo As New CheckBox, chkApproved As New CheckBox, _
        chkApprovedNo As New CheckBox, chkPT As New CheckBox
    Friend optSubmittedB As New RadioButton, optSubmittedN As New RadioButton
    Friend gridTE As New Infragistics.Win.UltraWinGrid.UltraGrid

    Public Shared ReadOnly Property DefInstance() As frmTimeCard
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then m_vb6FormDefInstance = New frmTimeCard
            Return m_vb6FormDefInstance
        End Get
    End Property

    Friend Sub cmdRefresh_Click()
    End Sub
End Class
