Option Strict Off
Option Explicit On

''' <summary>
''' The company window, one shared instance.
''' </summary>
Public Class frmCompany
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmCompany

    ''' <summary>
    ''' Hands out the one shared window. A new one is made when none exists yet or the last was
    ''' disposed. The setter lets a caller replace or clear the instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmCompany
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frmCompany()
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmCompany)
            m_vb6FormDefInstance = value
        End Set
    End Property

End Class
