Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.EntityClasses

Namespace FactoryClasses
	''' <summary>Factory to create new, empty ProjectEntity objects.</summary>
	<Serializable()> _
	Public Class ProjectEntityFactory 
		Inherits EntityFactoryBase

		Public Sub New()
			' The name must match the "ProjectEntity" name used for the field lookups in
			' EntityFieldFactory.
			MyBase.New("ProjectEntity", EntityType.ProjectEntity)
		End Sub

		''' <summary>Creates a new, empty ProjectEntity object.</summary>
		''' <returns>A new, empty ProjectEntity object.</returns>
		Public Overrides Function Create() As IEntity
			Return New ProjectEntity()
		End Function

		''' <summary>Creates a new ProjectEntity object, using the passed IEntityFields object</summary>
		''' <param name="fields">IEntityFields object to initialize entity with.</param>
		''' <returns>A new ProjectEntity object, using passed fields</returns>
		Public Overrides Function Create(ByVal fields As IEntityFields) As IEntity
			' Create() builds a fully initialized empty entity first. The passed fields then
			' replace its fields.
			Dim toReturn As IEntity = Create()
			toReturn.Fields = fields
			return toReturn
		End Function
	End Class
End Namespace
