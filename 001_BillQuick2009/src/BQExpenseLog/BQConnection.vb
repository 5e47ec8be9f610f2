' Holds a database type and connection string in protected fields that derived classes can read.
Namespace BQExpenseLog
Public Class BQConnection
    Protected _DatabaseType As DataBaseType = DataBaseType.MSAccess
    Protected _ConnectionString As String = String.Empty
    ''' <summary>
    ''' The connection string stays empty unless the two-argument constructor is used.
    ''' </summary>
    Sub New(ByVal DatabaseType As DataBaseType)
        _DatabaseType = DatabaseType
    End Sub
    Sub New(ByVal DatabaseType As DataBaseType, ByVal ConnectionString As String)
        _DatabaseType = DatabaseType
        _ConnectionString = ConnectionString
    End Sub
End Class
End Namespace
