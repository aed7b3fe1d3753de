Option Strict Off
Option Explicit On
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace HelperClasses
	''' <summary>
	''' Created once by the shared constructor. EntityFieldsFactory and ResultsetFields both pass
	''' this same instance to the library.
	''' </summary>
	Public NotInheritable Class InheritanceInfoProviderSingleton
		Private Shared ReadOnly _providerInstance As IInheritanceInfoProvider

		Private Sub New()
		End Sub
		Shared Sub New()
			_providerInstance = New InheritanceInfoProviderCore()
		End Sub
		Public Shared Function [GetInstance]() As IInheritanceInfoProvider
			Return _providerInstance
		End Function
	End Class


	Friend Class InheritanceInfoProviderCore
		Inherits InheritanceInfoProviderBase

		Friend Sub New()
			Init()
		End Sub
		
		Private Sub Init()
			Me.BuildHierarchyInfoStore()
		End Sub

		''' <summary>Returns the fields which the entity with the name specified has.</summary>
		''' <param name="entityName">Name of the entity to get the fields of</param>
		''' <returns>Array with the IEntityFieldCore objects for the entity, or Nothing.</returns>
		Public Overrides Function [GetEntityFields](ByVal entityName As String) As IEntityFieldCore()
			' CreateFields returns Nothing for every name, so this override does too.
			Return AlneLio.Rebrander.Data.FactoryClasses.EntityFieldsFactory.CreateFields(entityName)
		End Function

	End Class
End Namespace
