Namespace BQSyncSettings
Partial Class clsSyncSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents Grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents Grp3 As System.Windows.Forms.GroupBox
    Friend WithEvents optNever As System.Windows.Forms.RadioButton
    Friend WithEvents optAlways As System.Windows.Forms.RadioButton
    Friend WithEvents optMostRecent As System.Windows.Forms.RadioButton
    Friend WithEvents Opt1b As System.Windows.Forms.RadioButton
    Friend WithEvents Opt1a As System.Windows.Forms.RadioButton
    Friend WithEvents Opt2a As System.Windows.Forms.RadioButton
    Friend WithEvents Opt2b As System.Windows.Forms.RadioButton
    Friend WithEvents Opt3a As System.Windows.Forms.RadioButton
    Friend WithEvents Opt3b As System.Windows.Forms.RadioButton
    Friend WithEvents cmb1a As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmb1b As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmb2a As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb2b As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb3a As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmb3b As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLastSyncSend As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbG1b As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cmbG1a As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentCashAcct As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbInvoiceGLAcct As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbInvoiceArAcct As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbActivityCostSalesAcct As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbActivityInventoryAcct As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbActivityGLSalesAcct As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbActivityGLIncomeAcct As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents GrpPaymentAcct As System.Windows.Forms.GroupBox
    Friend WithEvents GrpInvoiceAcct As System.Windows.Forms.GroupBox
    Friend WithEvents GrpActExpAccount As System.Windows.Forms.GroupBox
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents clsSyncSettings_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _clsSyncSettings_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _clsSyncSettings_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _clsSyncSettings_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _clsSyncSettings_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
End Class
End Namespace
