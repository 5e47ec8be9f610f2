Option Strict Off
Option Explicit On

''' <summary>
''' The expense log: the expense entries of a time frame and project, with their invoice number.
''' </summary>
Public Class frmExpLog
    Inherits frmEntryList

    Private Shared m_vb6FormDefInstance As frmExpLog
    Friend cmbTimeFrame1 As New ComboBox
    Friend chkExpense As New CheckBox, chkPS As New CheckBox
    Friend gridEl As New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "gridEl"}

    Public Shared ReadOnly Property DefInstance() As frmExpLog
        Get
            ' A new window is built only when none exists or the last one was disposed, so opening
            ' the log again after Close starts with fresh filters and this month's entries.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then m_vb6FormDefInstance = New frmExpLog
            Return m_vb6FormDefInstance
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.Name = "frmExpLog"
        Me.Text = "Expense Log"
        ' The base class appends "AND ExpenseLog.ProjectID = ?" when viewing by project, so the
        ' WHERE clause must end the text and keep the two date placeholders first. The upper bound
        ' is the day after the picked end date, so entries of the whole last day are included.
        fp_Build(cmbTimeFrame1, gridEl, "SELECT ExpenseLog.ELDate, ExpenseLog.EmployeeID, ExpenseLog.ProjectID, ExpenseLog.ExpID, ExpenseLog.ELUnits, " & _
                 "ExpenseLog.ELCost, ExpenseLog.ELDescription, TransactionTable.TransactionInvNum AS InvoiceNumber FROM ExpenseLog " & _
                 "LEFT JOIN TransactionTable ON ExpenseLog.TransactionID = TransactionTable.TransactionID " & _
                 "WHERE ExpenseLog.ELDate >= ? AND ExpenseLog.ELDate < ?", "ExpenseLog.ProjectID")
    End Sub

End Class
