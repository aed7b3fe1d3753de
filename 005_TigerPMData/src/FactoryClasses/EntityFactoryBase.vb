Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.HelperClasses

Namespace FactoryClasses
	''' <summary> Generic entity factory base, to produce EntityFactory objects.</summary>
	<Serializable()> _
	Public Class EntityFactoryBase
		Inherits EntityFactoryCore
	
		''' <summary>
		''' Set once in the constructor. _entityName keys the inheritance lookups, and _typeOfEntity
		''' keys the field and collection factories.
		''' </summary>
		Dim _entityName As String
		Dim _typeOfEntity As EntityType
		
		''' <summary>CTor</summary>
		''' <param name="entityName">Name of the entity factory</param>
		Public Sub New(ByVal entityName as String, ByVal typeOfEntity As EntityType)
			_entityName = entityName
			_typeOfEntity = typeOfEntity
		End Sub

		''' <summary>Creates the entity with the entityTypeValue passed in. </summary>
		''' <param name="entityTypeValue">Contains the typeValue of EntityType the factory has to produce. Especially useful for hierarchies.</param>
		''' <returns>a new IEntity object</returns>
		Public Overrides Function CreateEntityFromEntityTypeValue(ByVal entityTypeValue As Int32) As IEntity
			' Ignores this factory's own type and delegates to GeneralEntityFactory, so only the
			' types mapped there can be created.
			return GeneralEntityFactory.Create(CType(entityTypeValue, EntityType))
		End Function
		
		''' <summary>Creates a new IEntityFields object which knows all the fields of the entity this factory produces</summary>
		''' <returns>A new IEntityFields object with all fields.</returns>
		Public Overrides Function CreateFields() As IEntityFields
			return EntityFieldsFactory.CreateEntityFieldsObject(Me._typeOfEntity)
		End Function

		''' <summary>Creates a new IRelationCollection object which contains the hierarchy relations needed to fetch hierarchies.</summary>
		''' <returns>Relationcollection with hierarchy relations, or empty collection if no hierarchical relations aren't applicable for this entity.</returns>
		Public Overrides Function CreateHierarchyRelations() As IRelationCollection
			' The lookup is by entity name, so _entityName must match the name known to the
			' inheritance info provider.
			return InheritanceInfoProviderSingleton.GetInstance().GetHierarchyRelations(Me._entityName)
		End Function

		''' <summary>Returns the entityfactory of the subtype which resides in the hierarchy of the entity for which this factory was initialized. 
		''' Falls back on this factory if the instantiate fields indicate no other subtype.</summary>
		''' <returns>a different EntityFactory object based on the fieldValues, if applicable.</returns>
		Public Overrides Function GetEntityFactory(ByVal fieldValues() As Object, ByVal entityFieldStartIndexesPerEntity As Dictionary(Of String, Int32)) As IEntityFactory
			' Falls back to this factory when the inheritance provider returns no subtype factory.
			dim toReturn as IEntityFactory = CType(InheritanceInfoProviderSingleton.GetInstance().GetEntityFactory(Me._entityName, fieldValues, entityFieldStartIndexesPerEntity), IEntityFactory)
			if toReturn is nothing Then
				toReturn = Me
			end if
			return toReturn
		End Function

		''' <summary>Creates a new typed list based on the entity of this factory</summary>
		''' <returns>A new IEntityCollection object fit to store entities of the type of this factory</returns>
		Public Overrides Function CreateEntityCollection() As IEntityCollection
			' Returns Nothing for types that GeneralEntityCollectionFactory does not map.
			Return GeneralEntityCollectionFactory.Create(Me._typeOfEntity)
		End Function


		''' <summary>This property specifies the name of the entity this factory produces. </summary>
		Public Overrides ReadOnly Property ForEntityName() As String
			Get
				return Me._entityName
			End Get 
		End Property
	End Class
End Namespace
