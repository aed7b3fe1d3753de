Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.EntityClasses

Namespace FactoryClasses
	''' <summary>Factory to create new, empty ProjecttaskEntity objects.</summary>
	<Serializable()> _
	Public Class ProjecttaskEntityFactory 
		Inherits EntityFactoryBase

		Public Sub New()
			' The name must equal ProjecttaskEntity.LLBLGenProEntityName.
			MyBase.New("ProjecttaskEntity", EntityType.ProjecttaskEntity)
		End Sub

		''' <summary>Creates a new, empty ProjecttaskEntity object.</summary>
		''' <returns>A new, empty ProjecttaskEntity object.</returns>
		Public Overrides Function Create() As IEntity
			Return New ProjecttaskEntity()
		End Function

		''' <summary>Creates a new ProjecttaskEntity object, using the passed IEntityFields object</summary>
		''' <param name="fields">IEntityFields object to initialize entity with.</param>
		''' <returns>A new ProjecttaskEntity object, using passed fields</returns>
		Public Overrides Function Create(ByVal fields As IEntityFields) As IEntity
			' Create() runs InitClassEmpty, which generates a GUID key and status 2. The passed
			' fields then replace them entirely.
			Dim toReturn As IEntity = Create()
			toReturn.Fields = fields
			return toReturn
		End Function
	End Class
End Namespace
