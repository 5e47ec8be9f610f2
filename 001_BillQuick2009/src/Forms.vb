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
