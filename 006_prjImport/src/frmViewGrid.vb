''' <summary>
''' A window that shows a DataTable in a grid and remembers its own layout between sessions. A
''' calling import/export form sets the table and itself through the two properties, then shows the
''' window. On load, the window reads the stored size, position, window state and auto-fit choice
''' from the "BQ100" registry settings, then binds the grid. On closing, it unbinds the grid, clears
''' the caller's view-open flag and writes those settings back. The toolbar's docked position is
''' kept under a separate key, read in the constructor and written once the form has closed.
''' </summary>
Public Class frmViewGrid
    Inherits System.Windows.Forms.Form
    Private _gridDataSource As DataTable
    Private Shared _isOpen As Boolean
    ''' <summary>
    ''' Must be set before the form closes, because the Closing handler dereferences it to reset the
    ''' caller's isViewOpen flag.
    ''' </summary>
    Private _Caller As frmImportExport
    Private exporter As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subInitializeForm()

    End Sub

    Public Property gridDataSource() As DataTable
        Get
            Return _gridDataSource
        End Get
        Set(ByVal value As DataTable)
            _gridDataSource = value
        End Set
    End Property
    Public Property callingForm() As frmImportExport
        Get
            Return Me._Caller
        End Get
        Set(ByVal Value As frmImportExport)
            _Caller = Value
        End Set
    End Property

    Private Sub frmViewGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Bounds are restored before the grid is bound, so the grid lays out at the restored size.
        getRegistrySettings()
        grdView.DataSource = _gridDataSource
        grdView.Refresh()
    End Sub

    Private Sub frmViewGrid_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Unbinding the grid and dropping the table reference releases the data before the caller
        ' is told the view is closed.
        grdView.DataSource = Nothing
        gridDataSource = Nothing
        callingForm.isViewOpen = False

        ' Bounds are saved only in the Normal state, so the stored size is never the maximized or
        ' minimized size. A minimized window saves neither bounds nor State, and the previous
        ' values stay in place.
        If Me.WindowState = FormWindowState.Normal Then
            '------------------------------------------------------------------------------------
            'Save the size and location of the form before closing.  These values will
            'then be referenced next time the form is opened.
            '------------------------------------------------------------------------------------
            gf_SaveRegSetting("BQ100", "frmImportExport\" & Me.Name, "Top", Me.Top)
            gf_SaveRegSetting("BQ100", "frmImportExport\" & Me.Name, "Height", Me.Height)
            gf_SaveRegSetting("BQ100", "frmImportExport\" & Me.Name, "Width", Me.Width)
            gf_SaveRegSetting("BQ100", "frmImportExport\" & Me.Name, "Left", Me.Left)
            gf_SaveRegSetting("BQ100", "frmImportExport\" & Me.Name, "State", "0")
        ElseIf Me.WindowState = FormWindowState.Maximized Then
            gf_SaveRegSetting("BQ100", "frmImportExport\" & Me.Name, "State", "2")
        End If

        ' The auto-fit toggle is saved whatever the window state.
        gf_SaveRegSetting("BQ100", "frmImportExport\" & Me.Name, "kAutoFit", CType(TB.Tools("kAutoFit"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked)

    End Sub
    Private Sub getRegistrySettings()
        Dim Tool As Infragistics.Win.UltraWinToolbars.StateButtonTool

        Dim intLeft, intTop, intWidth, intHeight As Integer

        ' "2" marks a window that was maximized; any other stored value, or none, restores
        ' explicit bounds instead. On first use the defaults place a 700 by 450 window at 0,0.
        If gf_GetRegSetting("BQ100", "frmImportExport\" & Me.Name, "State", "0") <> "2" Then
            '------------------------------------------------------------------------------------
            'Set the size and location of the form.  The values are retrieved from the registry.
            'If first time, we'll set some good defaults.
            '------------------------------------------------------------------------------------
            intLeft = gf_GetRegSetting("BQ100", "frmImportExport\" & Me.Name, "Left", "0")
            intTop = gf_GetRegSetting("BQ100", "frmImportExport\" & Me.Name, "Top", "0")
            intWidth = gf_GetRegSetting("BQ100", "frmImportExport\" & Me.Name, "Width", "700")
            intHeight = gf_GetRegSetting("BQ100", "frmImportExport\" & Me.Name, "Height", "450")

            ' The registry strings are implicitly converted to Integer when assigned to these
            ' variables, before SetBounds is called.
            Me.SetBounds(intLeft, intTop, intWidth, intHeight)
            Application.DoEvents()
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Only the toolbar button's Checked state is restored here; the grid's AutoFitStyle is set
        ' in the toolbar click handler.
        Tool = CType(TB.Tools("kAutoFit"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
        Tool.Checked = gf_GetRegSetting("BQ100", "frmImportExport\" & Me.Name, "kAutoFit", False)

    End Sub

    Private Sub grdView_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdView.InitializeLayout
        gp_SetColorScheme(sender, False, False, True, True, 10, 0)

    End Sub

    Private Sub tbrExcel_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbrExcel.ToolClick

        gp_SendToExcel(grdView)

    End Sub

    ''' <summary>
    ''' Runs from the constructor, so the toolbar is docked before the form is first shown. A stored
    ''' value of "1" docks it at the bottom; anything else keeps the designer's position.
    ''' </summary>
    Private Sub subInitializeForm()
        Dim SavedToolbarPosition As Object

        SavedToolbarPosition = gf_GetRegSetting("BQ100", Me.Name, "DockedPosition", "0")
        If SavedToolbarPosition = "1" Then
            TB.Toolbars(0).DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        End If

    End Sub

    Private Sub frmViewGrid_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' This key uses the bare form name rather than the "frmImportExport\" path used for the
        ' other settings, and it matches the key read in subInitializeForm.
        gf_SaveRegSetting("BQ100", Me.Name, "DockedPosition", TB.Toolbars(0).DockedPosition)

    End Sub


    Private Sub TB_ToolClick1(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles TB.ToolClick
        Select Case e.Tool.Key
            Case "kClose"
                Me.Close()
                ' Close raises the Closing handler, which saves the settings, before Dispose
                ' releases the form.
                Me.Dispose()

            ' A checked button makes the grid resize all columns to fill its width; an unchecked
            ' one leaves the column widths as they are.
            Case "kAutofit"
                If CType(TB.Tools("kAutoFit"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked Then
                    grdView.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                Else
                    grdView.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.None
                End If

        End Select
    End Sub
End Class
