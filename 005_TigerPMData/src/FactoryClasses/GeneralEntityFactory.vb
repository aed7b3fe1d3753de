Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace FactoryClasses
	''' <summary> Class for creating new, empty, Entity objects. </summary>
	<Serializable()> _
	Public Class GeneralEntityFactory
	
		''' <summary>Creates (constructs) a new, empty Entity of the type defined by entityTypeToCreate.</summary>
		''' <param name="entityTypeToCreate">The type of the entity to create.</param>
		''' <returns>A new Entity object</returns>
		Public Shared Function Create(ByVal entityTypeToCreate As EntityType) As IEntity
			Dim factoryToUse As IEntityFactory = Nothing

			' Only ProjectEntity and ProjecttaskEntity are mapped; any other value leaves
			' factoryToUse as Nothing.
			Select Case entityTypeToCreate
				Case EntityType.ProjectEntity
					factoryToUse = New ProjectEntityFactory()
				Case EntityType.ProjecttaskEntity
					factoryToUse = New ProjecttaskEntityFactory()
			End Select
			' Each call builds a new factory and a new, empty entity.
			return factoryToUse.Create()
		End Function
	End Class
End Namespace
