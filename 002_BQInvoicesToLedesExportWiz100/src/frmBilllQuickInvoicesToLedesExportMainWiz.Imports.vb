Option Strict Off
Option Explicit On

Imports stdole
Imports System.Data.oledb
Imports System.Data.SqlClient
Imports ADODB
Imports Microsoft.VisualBasic


Partial Public Class frmBilllQuickInvoicesToLedesExportMainWiz
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region 'end windows codee
End Class
