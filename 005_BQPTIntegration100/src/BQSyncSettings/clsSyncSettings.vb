' Holds the fields of a Windows Forms dialog for synchronization settings: an OLE DB connection,
' paired send and get string tables, DataTables of records, DataViews of accounts, and grid combo
' boxes. With Option Strict Off, members of the Object-typed application field can be called
' late-bound and are resolved only at run time.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace BQSyncSettings
Partial Public Class clsSyncSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared As Object, so any member call on it compiles and is checked only at run time, where
    ''' a missing member throws.
    ''' </summary>
    Public pApplicaion As Object
    Public BQDBName As String

    ''' <summary>
    ''' Shared, so one connection string is seen by every instance of this form and by code outside
    ''' it without an instance.
    ''' </summary>
    Public Shared gs_ConnectString As String

    Private BQConn As OleDbConnection

    Public Shared gsHelpFilePath As String
    Public CancelPressed As Boolean

    ''' <summary>
    ''' Two-dimensional, indexed (row, column), and a ReDim Preserve can only grow the last
    ''' dimension.
    ''' </summary>
    Private fs_SendValues(,) As String
    Private fs_GetValues(,) As String

    ''' <summary>
    ''' Short, so a position past 32767 overflows.
    ''' </summary>
    Private fi_CurrentSendItem As Short
    Private fi_CurrentGetItem As Short

    Private fs_SendItemList() As String
    Private fs_GetItemList() As String
    Private fs_Accounts() As String
    Private fs_Misc() As String

    Private dtActivity As DataTable
    Private dtAG As DataTable

    Private dtExpense As DataTable
    Private dtExpG As DataTable

    Private dtEmp As DataTable
    Private dtEmpG As DataTable

    Private dtVendor As DataTable

    Private dtClient As DataTable
    Private dtCG As DataTable

    Private dtProject As DataTable
    Private dtPG As DataTable

    Private dtGActivity As DataView
    Private dtGExpense As DataView
    Private dtGEmp As DataView
    Private dtGVendor As DataView
    Private dtGClient As DataView
    Private dtGProject As DataView
    Private dtChartsOfAccounts As DataTable
    Private dtVendorBills As DataTable

    Private dtAGLIncomeAcct As DataView
    Private dtAGLSalesAcct As DataView
    Private dtAGLInventoryAcct As DataView
    Private dtACostSalesAcct As DataView

    Private dtInvoiceARAcct As DataView
    Private dtInvoiceGLAcct As DataView
    Private dtPaymentCashAcct As DataView

    Private dtAccount As DataView
    Private Exporter As PeachtreeAccounting.Export
    Private Loading As Boolean

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves its handlers to the new one.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbVendorBillAPAcc As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbVendorBillSalesAcc As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDefaultPayroll As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPayrollItems1 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbEmpPayrollGroups As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbEmpPayroll As Infragistics.Win.UltraWinGrid.UltraCombo
    Private dsArrAcount As DataSet
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
#End Region
End Class
End Namespace
