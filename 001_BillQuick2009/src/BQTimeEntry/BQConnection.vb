Namespace BQTimeEntry
	Public Class BQConnection

#Region "Instance Variables"
		''' <summary>
		''' Every constructor overwrites this MSAccess default with the caller's type.
		''' </summary>
		Protected _DatabaseType As DataBaseType = BQTimeEntry.DataBaseType.MSAccess
		Protected _ConnectionString As String = String.Empty
#End Region

#Region "Constructors"

		''' <summary>
		''' this contructor will only set up DB Type
		''' </summary>
		Public Sub New(ByVal DatabaseType As DataBaseType)
			' The connection string stays empty here; only the two-argument constructor sets it.
			_DatabaseType = DatabaseType
		End Sub

		''' <summary>
		''' contructor to set connection string / db type
		''' </summary>
		Public Sub New(ByVal DatabaseType As DataBaseType, ByVal ConnectionString As String)
			_DatabaseType = DatabaseType
			_ConnectionString = ConnectionString
		End Sub
#End Region

	End Class
End Namespace
