Partial Class frmReports
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents chkLegacyView As System.Windows.Forms.CheckBox
    Friend WithEvents txtQueryFake As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscrete4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDiscrete3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDiscrete2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDiscrete1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Grid1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbDate2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cmbDate1 As Infragistics.Win.UltraWinEditors.UltraComboEditor

    Public Sub New()
        MyBase.New()
        dSet = New System.Data.DataSet()
        lArrayFields2 = New String() {"Activity ID", "Activity Billable", "Activity Group", "Budget ID", "Client ID", _
            "Client Zip Code", "Client Group", "Employee ID", "Employee Department", "Employee Title", _
            "Employee Group", "Expense ID", "Expense Group", "Exp Log Billable", "Exp Log Billed", _
            "Exp Log Employee ID", "Exp Log Expense ID", "Exp Log Flag 1", "Exp Log Flag 2", "Exp Log Flag 3", _
            "Exp Log Posted", "Exp Log Project ID", "Fee Schedule ID", "Payment Date", "Payment ID", _
            "Payment Client ID", "Payment Retainer", "Project ID", "Project Bill", "Project Budget ID", _
            "Project Client ID", "Project Contract Type", "Project Fee Schedule", "Project Manager", "Project Status", _
            "Project Group", "Time Entry Activity ID", "Time Entry Bill", "Time Entry Bill Status", "Time Entry Employee ID", _
            "Time Entry Extra Work", "Time Entry Flag 1", "Time Entry Flag 2", "Time Entry Flag 3", "Time Entry OT", _
            "Time Entry Project ID", "Time Entry Posted", "Transaction Inv Num", "Transaction Pay ID", "Transaction Project ID", _
            "Parent Project ID"}
        lArrayFields = New String() {"Employee Date Hired", "Exp Log Date", "Project Start Date", "Time Entry Date", "Transaction Date", "Invoice Date"}
        ds_Filters = New System.Data.DataSet()
        BillQuick_StandardFolders = StandardFolders
        g_ListfromDB = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        InitializeComponent()
        subInitializeForm()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents cmdSaveAs As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmbQueryName As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents optQSa As System.Windows.Forms.RadioButton
    Friend WithEvents optQSo As System.Windows.Forms.RadioButton
    Friend WithEvents chkAppend As System.Windows.Forms.CheckBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents chk6 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents opt1a As System.Windows.Forms.RadioButton
    Friend WithEvents opt1o As System.Windows.Forms.RadioButton
    Friend WithEvents opt3a As System.Windows.Forms.RadioButton
    Friend WithEvents opt3o As System.Windows.Forms.RadioButton
    Friend WithEvents opt4a As System.Windows.Forms.RadioButton
    Friend WithEvents opt4o As System.Windows.Forms.RadioButton
    Friend WithEvents opt5o As System.Windows.Forms.RadioButton
    Friend WithEvents opt5a As System.Windows.Forms.RadioButton

#End Region

End Class
