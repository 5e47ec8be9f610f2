Option Strict Off
Option Explicit On
Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Picks a record from a list, and takes a new ID for a copy of it (lblNew, txtCloneID). The caller
''' sets dataSource and tableSource (the list; its first column is the ID), the texts and the
''' position (dialogTop, dialogLeft), shows the form, then reads OKSelected and selectedID.
''' </summary>
Public Class frmClone
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The DataSet that holds the list. frmClone_Load reads the table named by tableSource from it,
    ''' so both fields must be set before the form is shown.
    ''' </summary>
    Public dataSource As DataSet
    Public tableSource As String = ""
    Public callingForm As String = ""
    ''' <summary>
    ''' Used both ways: on entry, its value preselects that row in the combo; after OK, it holds the
    ''' first-column value of the picked row.
    ''' </summary>
    Public selectedID As String = ""
    ''' <summary>
    ''' Shown when OK is chosen with no record picked.
    ''' </summary>
    Public errMessage As String = ""
    Public dialogTop As Integer
    Public dialogLeft As Integer
    ''' <summary>
    ''' Starts False and is set True only just before the OK close. Cancel leaves it False.
    ''' </summary>
    Public OKSelected As Boolean = False

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblClone As System.Windows.Forms.Label
    Friend WithEvents cmbClone As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents txtCloneID As System.Windows.Forms.TextBox
    Friend WithEvents TB As UltraToolbarsManager

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub frmClone_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The position the caller asks for, kept on the screen.
        Me.Location = New System.Drawing.Point(Math.Max(0, dialogLeft), Math.Max(0, dialogTop))
        Dim dt As DataTable = dataSource.Tables(tableSource)
        ' Both the stored value and the shown text are the table's first column, so the user sees
        ' and picks the ID itself, whatever the other columns hold.
        cmbClone.ValueMember = dt.Columns(0).ColumnName
        cmbClone.DisplayMember = dt.Columns(0).ColumnName
        cmbClone.DataSource = dt
        ' If selectedID is empty or not in the list, the combo starts with no row, and OK then
        ' shows errMessage.
        cmbClone.Value = selectedID
    End Sub

    Private Sub TB_ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kOK"
                ' With LimitToList set, only IDs from the list can be chosen. With no row picked,
                ' the dialog stays open and focus goes back to the combo.
                If cmbClone.SelectedRow Is Nothing Then
                    MessageBox.Show(errMessage, My.Resources.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cmbClone.Focus()
                    Exit Sub
                End If
                ' The value is taken before Close so the caller can still read it after ShowDialog
                ' returns.
                selectedID = CStr(cmbClone.Value)
                OKSelected = True
                Me.Close()
            Case "kCancel"
                OKSelected = False
                Me.Close()
        End Select
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolbar1 As New UltraToolbar("TB")
        Dim ButtonTool1 As New ButtonTool("kCancel")
        Dim ButtonTool2 As New ButtonTool("kOK")
        Dim ButtonTool3 As New ButtonTool("kCancel")
        Dim ButtonTool4 As New ButtonTool("kOK")
        Me.lblClone = New System.Windows.Forms.Label
        Me.cmbClone = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.lblNew = New System.Windows.Forms.Label
        Me.txtCloneID = New System.Windows.Forms.TextBox
        Me.TB = New UltraToolbarsManager(Me.components)
        CType(Me.TB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblClone.Location = New System.Drawing.Point(12, 20)
        Me.lblClone.Name = "lblClone"
        Me.lblClone.Size = New System.Drawing.Size(90, 20)
        Me.lblClone.Text = "Copy from :"
        Me.cmbClone.Location = New System.Drawing.Point(104, 17)
        Me.cmbClone.Name = "cmbClone"
        Me.cmbClone.Size = New System.Drawing.Size(220, 21)
        Me.cmbClone.LimitToList = True
        Me.lblNew.Location = New System.Drawing.Point(12, 52)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(90, 20)
        Me.lblNew.Text = "New ID :"
        Me.txtCloneID.Location = New System.Drawing.Point(104, 49)
        Me.txtCloneID.Name = "txtCloneID"
        Me.txtCloneID.Size = New System.Drawing.Size(220, 20)
        Me.TB.DockWithinContainer = Me
        UltraToolbar1.DockedPosition = DockedPosition.Bottom
        UltraToolbar1.NonInheritedTools.AddRange(New ToolBase() {ButtonTool1, ButtonTool2})
        UltraToolbar1.Text = "TB"
        Me.TB.Toolbars.AddRange(New UltraToolbar() {UltraToolbar1})
        ButtonTool3.SharedProps.Caption = "C&ancel"
        ButtonTool4.SharedProps.Caption = "&Clone"
        Me.TB.Tools.AddRange(New ToolBase() {ButtonTool3, ButtonTool4})
        Me.ClientSize = New System.Drawing.Size(340, 130)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblClone, Me.cmbClone, Me.lblNew, Me.txtCloneID})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClone"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Clone"
        CType(Me.TB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
