Namespace BQTimeEntry
    ''' <summary>
    ''' The database engines behind gs_DataProvider ("JET", "SQL", "MYSQL", "ORACLE").
    ''' </summary>
    Public Enum DataBaseType
        MSAccess
        SQLServer
        MySQL
        Oracle
    End Enum
End Namespace
