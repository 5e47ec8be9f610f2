Option Strict Off
Option Explicit On

''' <summary>
''' Checks the form of an e-mail address: name@domain, the domain of dot-separated labels ending in
''' a name of two letters or more.
''' </summary>
Public Class IsValidEmail

    Private Shared ReadOnly AddressPattern As New System.Text.RegularExpressions.Regex( _
        "^[A-Za-z0-9!#$%&'*+/=?^_`{|}~-]+(\.[A-Za-z0-9!#$%&'*+/=?^_`{|}~-]+)*@([A-Za-z0-9]([A-Za-z0-9-]*[A-Za-z0-9])?\.)+[A-Za-z]{2,}$")

    Public Function emailAddress(ByVal strAddress As String) As Boolean
        Return strAddress IsNot Nothing AndAlso AddressPattern.IsMatch(strAddress.Trim)
    End Function

End Class
