Option Strict Off
Option Explicit On

''' <summary>
''' The document management screen; mdlMain keeps the open one in fDocMang.
''' </summary>
Public Class frmDocManagement
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' The retainer history screen; mdlMain keeps the open one in fRetHis.
''' </summary>
Public Class frmRetainerHistory
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' The open forms, as mdlMain's global Forms holds them.
''' </summary>
Public Class FormsCollection
    Inherits System.Collections.Generic.List(Of System.Windows.Forms.Form)
End Class

''' <summary>
''' The currency multiplier screen; mdlGeneral keeps the open one in fCurMulti.
''' </summary>
Public Class frmCurrencyMultiplier
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' The event log viewer; mdlGeneral keeps the open one in fLogView.
''' </summary>
Public Class frmLogViewer
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' The retainer billing screen; mdlGeneral keeps the open one in fRetBilling.
''' </summary>
Public Class frmRetainerBilling
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' The estimate screen; the client picker (gf_GetClientID) is placed against its default instance.
''' </summary>
Public Class frmEstimate
    Inherits System.Windows.Forms.Form
End Class
