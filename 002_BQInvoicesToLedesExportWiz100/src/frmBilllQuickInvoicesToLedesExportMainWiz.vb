' Declares the state of a Windows Forms wizard form: an OleDb connection with its connection and
' path strings, running numeric totals, a dataset, and the Infragistics tab, grid, combo, check
' and date editor controls along with standard Windows Forms labels, buttons and dialogs. Option
' Strict Off lets the class use late binding and implicit narrowing conversions, such as assigning
' a Double to an Integer, without explicit casts. Every control field is declared WithEvents, so
' any method in the class can attach to its events through a Handles clause. No field is
' initialised here, so each starts at its type's default until assigned.
Option Strict Off
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars


Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form

#Region "Public Declarations"
    ''' <summary>
    ''' Until a connection is assigned this field is Nothing, so any call on it before then throws a
    ''' NullReferenceException; being Public, code outside the class can also read or replace it.
    ''' </summary>
    Public cnGlobal As OleDbConnection
    ''' <summary>
    ''' Starts as False because Boolean fields default to False.
    ''' </summary>
    Public bValueChanged As Boolean
    Public gs_DBDir As String
    ''' <summary>
    ''' Like every String field here, this starts as Nothing rather than holding any text.
    ''' </summary>
    Public gs_ConnectString As String
    Public gs_DataProvider As String
    Public gsHelpFilePath As String
    ''' <summary>
    ''' Private, unlike the neighbouring Public path and connection strings, so only this class can
    ''' set it.
    ''' </summary>
    Private strBQExpFile As String
    Private APP_PATH As String
    Public gs_InvoiceString As String
    ''' <summary>
    ''' A Char array is the type that String.Split accepts for its separators; it is Nothing until
    ''' an array is assigned, and String.Split treats a Nothing separator list as splitting on white
    ''' space.
    ''' </summary>
    Public gs_Seperator As Char()

#End Region

#Region "Form Designer Code"
    ''' <summary>
    ''' Friend gives access to any code in the same assembly, while WithEvents means that assigning
    ''' a new control to the field moves every Handles-bound handler onto the new instance.
    ''' </summary>
    Friend WithEvents chkMapBQActCode As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    ''' <summary>
    ''' Declared Public instead of Friend, so unlike the other controls it can also be reached from
    ''' outside the assembly.
    ''' </summary>
    Public WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbClientID As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents lblClientID As System.Windows.Forms.Label
    Friend WithEvents gridMapping As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents localGrid As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' This and the next three Double fields start at 0.0, so any running total built in them
    ''' begins from zero until it is explicitly reset.
    ''' </summary>
    Private dblUnits As Double
    Private dblAmount As Double
    Private dblAdjustmentAmount As Double
    Private dblTotAmount As Double
    Private _exportTo As ExportFormat
    ''' <summary>
    ''' Nothing until a DataSet is created or assigned, so its tables cannot be read before then.
    ''' </summary>
    Private dsProject As System.Data.DataSet
    Friend WithEvents chkMapBQExpCode As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' IContainer is the standard interface the Windows Forms designer uses to collect components,
    ''' so that they can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents UltraTabPageControl9 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cmbExpClientID As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbExpenseID As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents gridExpenseMapping As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSaveExp As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents UltraCombo2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraGrid1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents optClient As System.Windows.Forms.RadioButton
    Friend WithEvents optProject As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tabBQTSWizard As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents frmBQTSMainWiz_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents UT As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBQDatabase As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' An OpenFileDialog only returns a path after ShowDialog reports OK; its FileName property
    ''' holds the choice once the dialog closes.
    ''' </summary>
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnBillQuick As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblFinishMessage As System.Windows.Forms.Label
    Friend WithEvents lblBQExportDataFilePath As System.Windows.Forms.Label
    Friend WithEvents lblDoneMessage As System.Windows.Forms.Label
    Friend WithEvents lblFinishMessageBody As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInv As System.Windows.Forms.TextBox
    Friend WithEvents cmdInvShow As System.Windows.Forms.Button
    Friend WithEvents gridInvoices As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCoName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLedesExportDatafile As System.Windows.Forms.TextBox
    Friend WithEvents chkInvDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInvNo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' The start and end date editors are separate controls, so nothing in these declarations keeps
    ''' the start date before the end date.
    ''' </summary>
    Friend WithEvents ddtStartDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents ddtEndDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtEmployerID As System.Windows.Forms.TextBox
    Friend WithEvents lg_gridInvoices As Infragistics.Win.UltraWinGrid.UltraGrid

#End Region

#Region "Public Declarations"
    ''' <summary>
    ''' A second region with the same name is allowed because regions only fold text in the editor
    ''' and have no effect on the compiled class.
    ''' </summary>
    Public sClientMatterID As String
#End Region

End Class
