Option Strict Off
Option Explicit On

''' <summary>
''' The time card: the time entries of a time frame and project, with their invoice number.
''' </summary>
Public Class frmTimeCard
    Inherits frmEntryList

    ''' <summary>
    ''' Holds the one instance that DefInstance hands out.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmTimeCard
    Friend cmbTimeFrame As New ComboBox
    Friend chkActivity As New CheckBox, chkAG As New CheckBox
    Friend gridTE As New Infragistics.Win.UltraWinGrid.UltraGrid With {.Name = "gridTE"}

    Public Shared ReadOnly Property DefInstance() As frmTimeCard
        Get
            ' A new form is made when there is none yet or the last one was disposed, for example
            ' after it was closed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then m_vb6FormDefInstance = New frmTimeCard
            Return m_vb6FormDefInstance
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.Name = "frmTimeCard"
        Me.Text = "Time Card"
        ' The two ? are the start date (inclusive) and end date (exclusive). The LEFT JOIN keeps
        ' time entries that have no transaction; their InvNo is null.
        fp_Build(cmbTimeFrame, gridTE, "SELECT TimeEntry.TEDate, TimeEntry.EmployeeID, TimeEntry.ProjectID, TimeEntry.ActivityID, TimeEntry.TEHours, " & _
                 "TimeEntry.TEBillRate, TimeEntry.TEDescription, TransactionTable.TransactionInvNum AS InvNo FROM TimeEntry " & _
                 "LEFT JOIN TransactionTable ON TimeEntry.TransactionID = TransactionTable.TransactionID " & _
                 "WHERE TimeEntry.TEDate >= ? AND TimeEntry.TEDate < ?", "TimeEntry.ProjectID")
    End Sub

End Class
