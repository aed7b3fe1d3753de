' Pairs a COM+ adapter context with a Firebird DataAccessAdapter and creates Firebird connections
' from connection strings.
Imports System.Data
Imports FirebirdSql.Data.FirebirdClient
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace DatabaseSpecific
Public Class ComPlusAdapterContext
	Inherits ComPlusAdapterContextBase

	Public Sub New()
		' The adapter is built with this context as its host.
		MyBase.SetAdapter(New DataAccessAdapter(Me))
	End Sub

	Protected Overrides Function CreateDatabaseConnection(connectionString As String) As IDbConnection
		Return New FbConnection(connectionString)
	End Function

End Class
End Namespace
