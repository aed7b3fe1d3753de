Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.DaoClasses

Namespace FactoryClasses
	''' <summary>Singleton implementation of the DAO Factory class. </summary>
	Public Class DAOFactory
		''' <summary>
		''' Private constructor: only the shared Create methods are used. Each call returns a new
		''' DAO; none is cached or shared.
		''' </summary>
		Private Sub New
		End Sub 

		''' <summary>Creates a new ProjectDAO object</summary>
		''' <returns>the requested DAO object</returns>
		Public Shared Function CreateProjectDAO() As ProjectDAO
			Return New ProjectDAO()
		End Function

		''' <summary>Creates a new ProjecttaskDAO object</summary>
		''' <returns>the requested DAO object</returns>
		Public Shared Function CreateProjecttaskDAO() As ProjecttaskDAO
			Return New ProjecttaskDAO()
		End Function

		''' <summary>Creates a new TypedListDAO object</summary>
		''' <returns>the requested DAO object</returns>
		Public Shared Function CreateTypedListDAO() As TypedListDAO
			Return New TypedListDAO()
		End Function

	End Class
End Namespace
