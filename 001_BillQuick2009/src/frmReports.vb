' Declares the state of a Windows Forms report form: OLE DB data-access objects and working
' tables, filter controls that pair field combos with from/to combos or date editors and
' discrete-or-range option buttons, a grid of report files, toolbar managers, and a query text box
' with an edit menu. As a partial class, these members are shared with every other part of
' frmReports, so code in those parts can read or change any field declared here. Option Strict Off
' applies to this file only and permits late binding and implicit narrowing conversions, so type
' mismatches here show up at run time, not at compile time.
Option Strict Off
Option Explicit On

Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
    Dim dSet As DataSet
    Dim dAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' WithEvents lets handlers declared with a Handles clause attach to whatever object the field
    ''' holds, and assigning a new object moves those handlers from the old one to the new one.
    ''' </summary>
    Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' String fields start as Nothing. VB's = operator treats Nothing and "" as equal, but calling
    ''' a String method such as Trim or Length on Nothing throws, so check before using these fields
    ''' that way.
    ''' </summary>
    Dim fs_GotFocusText As String
    Dim rsData4 As DataTable
    Dim rsData5 As DataTable
    Dim rsData6 As DataTable
    Dim fs_ReportWanted As String
    Dim fs_SaveType As String
    ''' <summary>
    ''' Short holds only -32768 to 32767, and with Option Strict Off a larger value assigned here is
    ''' narrowed implicitly and fails at run time with an overflow.
    ''' </summary>
    Dim RC As Short
    Dim PJ As Short
    ''' <summary>
    ''' Declared without bounds, this array is Nothing until it is assigned or ReDim'd, so indexing
    ''' it or reading Length before then throws.
    ''' </summary>
    Dim lArrayFields2() As String

    Friend WithEvents dateTo2 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dateFrom2 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dateTo1 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents dateFrom1 As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Dim lArrayFields() As String

    ''' <summary>
    ''' Radio buttons exclude each other only within their parent container, so each numbered
    ''' discrete/range pair keeps its own choice only while each pair sits in a separate container.
    ''' </summary>
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents optDiscrete1 As System.Windows.Forms.RadioButton
    Friend WithEvents optRange1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents optDiscrete4 As System.Windows.Forms.RadioButton
    Friend WithEvents optRange4 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents optDiscrete3 As System.Windows.Forms.RadioButton
    Friend WithEvents optRange3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents optDiscrete2 As System.Windows.Forms.RadioButton
    Friend WithEvents optRange2 As System.Windows.Forms.RadioButton
    Friend WithEvents chkUseArchiveFile As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A DataSet field outlives any single method call, so its tables persist between calls until
    ''' it is replaced or cleared.
    ''' </summary>
    Dim ds_Filters As DataSet
    Dim fs_connectstring2 As String
    Friend WithEvents grpArchive As System.Windows.Forms.GroupBox
    Dim cnAR3 As OleDb.OleDbConnection

    ''' <summary>
    ''' This instance array is separate from the shared StandardFolders below and starts as Nothing
    ''' for each new form.
    ''' </summary>
    Dim BillQuick_StandardFolders() As String
    ''' <summary>
    ''' The standard report folders, sorted (they are looked up with Array.BinarySearch): a report in one of
    ''' them is a system report, a report in any other folder a custom one.
    ''' </summary>
    Friend Shared ReadOnly StandardFolders As String() = New String() {"Accounting", "Activity", "Aging", "Analysis", "Billing", _
            "Budget", "Client", "Company", "Employee", "Expense", _
            "Payment", "Project", "QuickBooks", "Security", "TimeExpense"}
    Dim g_ReportFileName As String
    ''' <summary>
    ''' Boolean fields start as False, so any logic that depends on these flags sees False until
    ''' code sets them.
    ''' </summary>
    Dim g_ListfromDB As Boolean
    Dim fb_SkipEmployeeControl As Boolean

#Region "Designer"
    Friend WithEvents opt6o As System.Windows.Forms.RadioButton
    Friend WithEvents opt6a As System.Windows.Forms.RadioButton
    Friend WithEvents opt2o As System.Windows.Forms.RadioButton
    Friend WithEvents opt2a As System.Windows.Forms.RadioButton
    Friend WithEvents cmbField2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbFrom6 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbFrom5 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbFrom4 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbFrom3 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbTo4 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbTo6 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbTo5 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbTo3 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbField3 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbField1 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbField4 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbField5 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbField6 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PopReports As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents gridFileList As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TB As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmReports_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmReports_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReports_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReports_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReports_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtQuery As System.Windows.Forms.RichTextBox
    Friend WithEvents llblHowDoI As System.Windows.Forms.LinkLabel
    Friend WithEvents cmnuHowDoI As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuHowDoI1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHowDoI2 As System.Windows.Forms.MenuItem
    Friend WithEvents cmnuEdit As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuUndo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRedo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' Shared fields belong to the type, not to a form instance, so a single value is seen by every
    ''' frmReports object for the life of the process.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmReports
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Starts as True once per process and, being Shared, keeps any later change across every
    ''' frmReports instance, including ones created afterwards.
    ''' </summary>
    Private Shared fbAllowRead As Boolean = True

End Class
