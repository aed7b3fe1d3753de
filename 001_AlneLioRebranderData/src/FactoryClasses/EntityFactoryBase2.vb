Imports System
Imports System.Collections.Generic
Imports AlneLio.Rebrander.Data.EntityClasses
Imports AlneLio.Rebrander.Data.HelperClasses
Imports SD.LLBLGen.Pro.ORMSupportClasses
			
Namespace FactoryClasses
	''' <summary>
	''' Base entity factory. Is able to produce entity objects
	''' </summary>
	''' <remarks>Is used by derived classes ("_EntityNameFactory")</remarks>
	<Serializable()> _
		Public Class EntityFactoryBase2
		Inherits SD.LLBLGen.Pro.ORMSupportClasses.EntityFactoryCore2					
		''' <summary>
		''' Both values come from the derived factory's constructor and must name the same entity.
		''' The name drives the inheritance lookups, and the type drives field creation.
		''' </summary>
		Private _entityName As String
		Private _typeOfEntity As EntityType
		
		Public Sub New(entityName As String, typeOfEntity As EntityType)
			_entityName = entityName
			_typeOfEntity = typeOfEntity
		End Sub
		
		''' <summary>
		''' Creates a new entity based on the typevalue specified
		''' </summary>
		''' <param name="entityTypeValue">The type value used to create an instance of IEntity2 implementation to return</param>
		''' <returns>an newly created entity</returns>
		Public Overrides Function CreateEntityFromEntityTypeValue(entityTypeValue As Integer) As IEntity2
			' Delegates to GeneralEntityFactory, so only the four types it handles can be created
			' this way.
			Return GeneralEntityFactory.Create(CType(entityTypeValue, EntityType))
		End Function

		''' <summary>
		''' Creates the fields collection for the entity which is related to this factory
		''' </summary>
		''' <returns>EntityFields object for the entity this factory was designed for.</returns>
		Public Overrides Function CreateFields() As IEntityFields2
			Return EntityFieldsFactory.CreateEntityFieldsObject(_typeOfEntity)
		End Function

		''' <summary>
		''' Creates a new IRelationCollection object with all the relations available in the hierarchy this entity is in.
		''' </summary>
		''' <returns>a fully dressed IRelationCollection</returns>
		Public Overrides Function CreateHierarchyRelations() As IRelationCollection
			Return InheritanceInfoProviderSingleton.GetInstance().GetHierarchyRelations(_entityName)
		End Function

		''' <summary>
		''' Gets the inheritance information for the entity and returns it as a new IEntityFactory instance
		''' </summary>
		''' <param name="fieldValues">field values which are used as a source to find the info.</param>
		''' <returns>the entity factory to use.</returns>
		Public Overrides Function GetEntityFactory(fieldValues As Object(), entityFieldStartIndexesPerEntity As Dictionary(Of String, Integer)) As IEntityFactory2
			Dim toReturn As IEntityFactory2 = InheritanceInfoProviderSingleton.GetInstance().GetEntityFactory(_entityName, fieldValues, entityFieldStartIndexesPerEntity)
			If toReturn Is Nothing Then
				' When the provider returns no specific factory, this factory itself is used, so
				' the result is never Nothing.
				toReturn = Me
			End If
			Return toReturn
		End Function

		''' <summary>
		''' Gets an entity type filter to use for constructing a type specific filter in m:n path navigation.
		''' </summary>
		''' <param name="negate">flag to indicate a NOT filter is needed (if true)</param>
		''' <returns>
		''' a new filter expression (predicate expression) or Nothing if not necessary.		
		''' </returns>
		Public Overrides Function GetEntityTypeFilter(negate As Boolean) As IPredicateExpression
			Return InheritanceInfoProviderSingleton.GetInstance().GetEntityTypeFilter(_entityName, negate)
		End Function

		''' <summary>
		''' Returns the name given to the constructor, for example "SoftwareEntity".
		''' </summary>
		Public Overrides ReadOnly Property ForEntityName As String
			Get
				Return _entityName
			End Get
		End Property
	End Class 
	
	''' <summary>
	''' Entity Factory for ActivationEntity
	''' </summary>
	<Serializable()> _
		Public Class ActivationEntityFactory
		Inherits EntityFactoryBase2
		
			Public Sub New()
				' The name string and the EntityType value must match. A mismatch would make
				' CreateFields and the inheritance lookups refer to different entities.
				MyBase.New("ActivationEntity", EntityType.ActivationEntity)
			End Sub 
			
		''' <summary>
		''' Creates a new entity of type 'ActivationEntity'
		''' </summary>
		Public Overrides Function Create() As IEntity2
			Dim toReturn As IEntity2 = New ActivationEntity()
			Return toReturn			
		End Function

		''' <summary>
		''' Creates a new entity of type 'ActivationEntity' using the field object passed in
		''' </summary>
		''' <param name="fields">the fieldcollection to associate with the new entity. </param>
		Public Overrides Function Create(ByVal fields As IEntityFields2) As IEntity2
			Dim toReturn As IEntity2 = New ActivationEntity(fields)
			Return toReturn			
		End Function
	End Class
	''' <summary>
	''' Entity Factory for AppinfoEntity
	''' </summary>
	<Serializable()> _
		Public Class AppinfoEntityFactory
		Inherits EntityFactoryBase2
		
			Public Sub New()
				MyBase.New("AppinfoEntity", EntityType.AppinfoEntity)
			End Sub 
			
		''' <summary>
		''' Creates a new entity of type 'AppinfoEntity'
		''' </summary>
		Public Overrides Function Create() As IEntity2
			Return New AppinfoEntity()
		End Function

		''' <summary>
		''' Creates a new entity of type 'AppinfoEntity' using the field object passed in
		''' </summary>
		''' <param name="fields">the fieldcollection to associate with the new entity. </param>
		Public Overrides Function Create(ByVal fields As IEntityFields2) As IEntity2
			Return New AppinfoEntity(fields)
		End Function
	End Class
	''' <summary>
	''' Entity Factory for BannerEntity
	''' </summary>
	<Serializable()> _
		Public Class BannerEntityFactory
		Inherits EntityFactoryBase2
		
			Public Sub New()
				MyBase.New("BannerEntity", EntityType.BannerEntity)
			End Sub 
			
		''' <summary>
		''' Creates a new entity of type 'BannerEntity'
		''' </summary>
		Public Overrides Function Create() As IEntity2
			Return New BannerEntity()
		End Function

		''' <summary>
		''' Creates a new entity of type 'BannerEntity' using the field object passed in
		''' </summary>
		''' <param name="fields">the fieldcollection to associate with the new entity. </param>
		Public Overrides Function Create(ByVal fields As IEntityFields2) As IEntity2
			Return New BannerEntity(fields)
		End Function
	End Class
	''' <summary>
	''' Entity Factory for SoftwareEntity
	''' </summary>
	<Serializable()> _
		Public Class SoftwareEntityFactory
		Inherits EntityFactoryBase2
		
			Public Sub New()
				MyBase.New("SoftwareEntity", EntityType.SoftwareEntity)
			End Sub 
			
		''' <summary>
		''' Creates a new entity of type 'SoftwareEntity'
		''' </summary>
		Public Overrides Function Create() As IEntity2
			' Uses the parameterless constructor, so each new SoftwareEntity gets a fresh GUID key
			' and the "False" flags.
			Return New SoftwareEntity()
		End Function

		''' <summary>
		''' Creates a new entity of type 'SoftwareEntity' using the field object passed in
		''' </summary>
		''' <param name="fields">the fieldcollection to associate with the new entity. </param>
		Public Overrides Function Create(ByVal fields As IEntityFields2) As IEntity2
			' The passed fields receive the GUID and flag defaults only if they are in the New
			' state; otherwise they keep their values.
			Return New SoftwareEntity(fields)
		End Function
	End Class
	''' <summary>
	''' Class which creates new entities based on an enumeration value
	''' </summary>		
	<Serializable()> _
		Public Class GeneralEntityFactory
		''' <summary>
		''' Creates a new entity based on the value specified in entityTypeToCreate
		''' </summary>
		''' <param name="entityTypeToCreate">the enumeration value which indicates the Entity which should be created</param>
		''' <returns>the requested new entity object.</returns>
		Public Shared Function Create(ByVal entityTypeToCreate As EntityType) As IEntity2
			' Starts as Nothing; only the four cases below assign it.
			Dim factoryToUse As IEntityFactory2 = Nothing
			Select Case entityTypeToCreate
				Case EntityType.ActivationEntity
					factoryToUse = New ActivationEntityFactory()
				Case EntityType.AppinfoEntity
					factoryToUse = New AppinfoEntityFactory()
				Case EntityType.BannerEntity
					factoryToUse = New BannerEntityFactory()
				Case EntityType.SoftwareEntity
					factoryToUse = New SoftwareEntityFactory()
			End Select
			' A new factory is created on each call. For any EntityType value not listed above,
			' factoryToUse is still Nothing here, and this call throws NullReferenceException.
			Return factoryToUse.Create()
		End Function
	End Class 

#Region "Included Code"
#End Region
End Namespace
