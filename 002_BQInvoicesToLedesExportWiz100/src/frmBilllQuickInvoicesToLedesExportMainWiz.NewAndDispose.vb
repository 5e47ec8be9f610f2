' Part of a Windows Forms form: exposes the export format through a property stored in _exportTo,
' clears the running totals and creates a new mapping dataset before the designer controls are
' built, and releases the designer component container when the form is disposed.
#Region "Imports"

Imports System
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Microsoft.Win32


#End Region

Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public WithEvents PictureBox11 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Get and Set pass the value straight through _exportTo with no checks.
    ''' </summary>
    Public Property ExportTo() As frmBilllQuickInvoicesToLedesExportMainWiz.ExportFormat
        Get
            Return _exportTo
        End Get
        Set(ByVal value As frmBilllQuickInvoicesToLedesExportMainWiz.ExportFormat)
            _exportTo = value
        End Set
    End Property

    ''' <summary>
    ''' The flag, invoice string, amounts and mapping object are set before InitializeComponent
    ''' runs.
    ''' </summary>
    Public Sub New()

        bValueChanged = False
        gs_InvoiceString = Nothing
        dsMapping = New clsDatasetGridmapping()
        dblAmount = 0
        dblAdjustmentAmount = 0
        dblTotAmount = 0
        InitializeComponent()


    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on explicit disposal, not from the finalizer;
        ' the base Dispose call runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox
#End Region

End Class
