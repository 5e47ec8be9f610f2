Namespace BQSyncSettings
Partial Public Class clsSyncSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents optEmpGroup As System.Windows.Forms.RadioButton
    Friend WithEvents optEmp As System.Windows.Forms.RadioButton
    Friend WithEvents cmbPayrollItems8 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbPayrollItems7 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbPayrollItems6 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbPayrollItems5 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbPayrollItems4 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbPayrollItems3 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbPayrollItems2 As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbFlag As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCostCodeAsActivity As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
#Region " Windows Form Designer generated code "

    Public Sub New(ByRef cnConn As OleDb.OleDbConnection, ByRef PeachApp As Object)
        MyBase.New()
        CancelPressed = False
        fs_SendValues = New String(11, 15) {}
        fs_GetValues = New String(11, 15) {}
        fi_CurrentSendItem = 0
        fi_CurrentGetItem = 0
        fs_SendItemList = New String(11) {}
        fs_GetItemList = New String(11) {}
        fs_Accounts = New String(12) {}
        fs_Misc = New String(9) {}
        Loading = True
        dsArrAcount = New System.Data.DataSet()
        'This call is required by the Windows Form Designer.
        BQConn = cnConn
        pApplicaion = PeachApp

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        InitializeComponent()

        System.Windows.Forms.Cursor.Current = Cursors.Default
        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents lstGetItems As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLastSyncGet As System.Windows.Forms.Label
    Friend WithEvents GrpG3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbG3b As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbG3a As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents optG3b As System.Windows.Forms.RadioButton
    Friend WithEvents optG3a As System.Windows.Forms.RadioButton
    Friend WithEvents GrpG2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbG2b As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbG2a As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents optg2b As System.Windows.Forms.RadioButton
    Friend WithEvents optG2a As System.Windows.Forms.RadioButton
    Friend WithEvents GrpG1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents optG1b As System.Windows.Forms.RadioButton
    Friend WithEvents optG1a As System.Windows.Forms.RadioButton
    Friend WithEvents chkIgnoreLastSyncDateGet As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotGet As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents optMostRecentGet As System.Windows.Forms.RadioButton
    Friend WithEvents optAlwaysGet As System.Windows.Forms.RadioButton
    Friend WithEvents optNeverGet As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstSendItems As System.Windows.Forms.ListBox
    Friend WithEvents chkDoNotSend As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnoreLastSyncDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Grp1 As System.Windows.Forms.GroupBox

#End Region

End Class
End Namespace
