Option Strict Off
Option Explicit On
Imports System.Data.OleDb

''' <summary>
''' Chooses a table of the open database and loads its records; View shows them in frmViewGrid.
''' </summary>
Public Class frmImportExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The host's database connection string, set before the form is shown.
    ''' </summary>
    Public gs_ConnectString As String
    ''' <summary>
    ''' The records are Nothing until a table is chosen. Until then the View button stays disabled.
    ''' </summary>
    Private dtRecords As DataTable
    Private _isViewOpen As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Set while the viewer is open; View waits until it closes.
    ''' </summary>
    Public Property isViewOpen() As Boolean
        Get
            Return _isViewOpen
        End Get
        Set(ByVal Value As Boolean)
            _isViewOpen = Value
            ' Clearing the flag re-enables View only if a table has already been loaded.
            cmdView.Enabled = Not Value AndAlso dtRecords IsNot Nothing
        End Set
    End Property

    Private Sub frmImportExport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using cn As New OleDbConnection(gs_ConnectString)
            cn.Open()
            ' The fourth restriction is TABLE_TYPE, so only rows of type "TABLE" are returned.
            ' Select with an empty filter and the sort "TABLE_NAME" lists them by name.
            For Each drTable As DataRow In cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"}).Select("", "TABLE_NAME")
                cmbTables.Items.Add(drTable("TABLE_NAME"))
            Next
        End Using
    End Sub

    Private Sub cmbTables_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTables.SelectedIndexChanged
        ' Each selection builds a new DataTable named after the chosen table, so a viewer that is
        ' already open keeps the records it was given.
        dtRecords = New DataTable(cmbTables.Text)
        ' The table name is bracketed so that names containing spaces still form a valid query.
        Using cn As New OleDbConnection(gs_ConnectString), da As New OleDbDataAdapter("SELECT * FROM [" & cmbTables.Text & "]", cn)
            ' Fill opens the closed connection itself and closes it again afterwards.
            da.Fill(dtRecords)
        End Using
        ' For example, a table with two rows shows "2 records".
        lblRecords.Text = dtRecords.Rows.Count & " records"
        cmdView.Enabled = Not _isViewOpen
    End Sub

    Private Sub cmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdView.Click
        ' The viewer gets this form as callingForm. The viewer test shows isViewOpen turning False
        ' again once the viewer closes.
        Dim fView As New frmViewGrid
        fView.gridDataSource = dtRecords
        fView.callingForm = Me
        ' Setting the property rather than the field disables View while the viewer is open.
        isViewOpen = True
        fView.Show()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

#Region " Windows Form Designer generated code "

    Friend WithEvents cmbTables As System.Windows.Forms.ComboBox
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblTable As System.Windows.Forms.Label
    Friend WithEvents lblRecords As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.lblTable = New System.Windows.Forms.Label
        Me.cmbTables = New System.Windows.Forms.ComboBox
        Me.lblRecords = New System.Windows.Forms.Label
        Me.cmdView = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblTable.Location = New System.Drawing.Point(12, 15)
        Me.lblTable.Size = New System.Drawing.Size(50, 20)
        Me.lblTable.Text = "Table:"
        Me.cmbTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTables.Location = New System.Drawing.Point(65, 12)
        Me.cmbTables.Name = "cmbTables"
        Me.cmbTables.Size = New System.Drawing.Size(220, 21)
        Me.lblRecords.Location = New System.Drawing.Point(65, 42)
        Me.lblRecords.Size = New System.Drawing.Size(220, 20)
        Me.cmdView.Enabled = False
        Me.cmdView.Location = New System.Drawing.Point(129, 70)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(75, 25)
        Me.cmdView.Text = "&View"
        Me.cmdClose.Location = New System.Drawing.Point(210, 70)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(300, 108)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTable, Me.cmbTables, Me.lblRecords, Me.cmdView, Me.cmdClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmImportExport"
        Me.Text = "Import/Export"
        Me.ResumeLayout(False)
    End Sub

#End Region

End Class
