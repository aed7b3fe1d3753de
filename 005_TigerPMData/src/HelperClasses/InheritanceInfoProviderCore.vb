Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses

Namespace HelperClasses
	''' <summary>Singleton implementation of the InheritanceInfoProviderCore</summary>
	Public NotInheritable Class InheritanceInfoProviderSingleton

		''' <summary>
		''' This singleton is public, while the field and persistence provider singletons are
		''' Friend.
		''' </summary>
		Private Shared ReadOnly _providerInstance As IInheritanceInfoProvider = New InheritanceInfoProviderCore()

        Private Sub New()
        End Sub

        Public Shared Function GetInstance() As IInheritanceInfoProvider
            Return _providerInstance
        End Function

    End Class

	''' <summary>Class which holds the inheritance hierarchy meta-data</summary>
	Friend Class InheritanceInfoProviderCore 
		Inherits InheritanceInfoProviderBase

        Friend Sub New()
            Init()
        End Sub

        Private Sub Init()
			Me.BuildHierarchyInfoStore()
        End Sub


		''' <summary>Creates and returns the array of entity fields for the entity with the name specified. If entity has no fields, it will return an empty array</summary>
		Public Overrides Function GetEntityFields(ByVal entityName As String) As IEntityFieldCore()
			' This passes straight through to EntityFieldsFactory.CreateFields, so the result is
			' Nothing for every entity name.
			Return EntityFieldsFactory.CreateFields(entityName)

		End Function

	End Class
End Namespace
