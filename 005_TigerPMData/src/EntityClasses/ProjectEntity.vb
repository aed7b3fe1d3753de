Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.DaoClasses
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses
Imports TigerPM.Data.RelationClasses

Namespace EntityClasses
	
	''' <summary>
	''' Entity class which represents the entity 'Project'. <br/><br/>
	''' 
	''' </summary>
	<Serializable()> _
	Public Class ProjectEntity
		Inherits CommonEntityBase
	
		#Region "Class Member Declarations"
		Private _alwaysFetchProjecttask, _alreadyFetchedProjecttask As Boolean
		Private WithEvents _projecttask As ProjecttaskCollection
		Private Shared _customProperties As Dictionary(Of String, String)
		Private Shared _fieldsCustomProperties As Dictionary(Of String, Dictionary(Of String, String))
		#End Region

		#Region "Statics"
		''' <summary>All names of fields mapped onto a relation. Usable for in-memory filtering</summary>
		Public NotInheritable Class MemberNames
			''' <remarks>Member of relation ProjectTaskOfProject</remarks>
			Public Shared ReadOnly Projecttask As String = "Projecttask"

			''' <summary>
			''' Private so the class only serves as a holder for name constants.
			''' </summary>
			Private Sub New()
			End Sub
		End Class
		#End Region

		#Region "Shared Constructor"
		''' <summary>
		''' Runs once per AppDomain, before any instance or shared member is used, so both
		''' dictionaries are never Nothing when read.
		''' </summary>
		Shared Sub New()
			SetupCustomPropertyHashtables()
		End Sub
		#End Region
	
		#Region "Constructors"
		''' <summary>Creates a new ProjectEntity object.</summary>
		Public Sub New()

			' An empty entity has no validator until one is assigned.
			Me.InitClassEmpty(Nothing)
		End Sub

		''' <summary>Creates a new ProjectEntity object.</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		Public Sub New(ByVal projectid As String)

			' Queries the database inside the constructor. A missing row leaves IsNew True rather
			' than throwing.
			Me.InitClassFetch(projectid, Nothing, Nothing)
		End Sub

		''' <summary>Creates a new ProjectEntity object, using a prefetch path.</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		''' <param name="prefetchPathToUse">The prefetch path which has to be used.</param>
		''' <remarks>In the prefetchPathToUse the user has to specify which related entities have to be fetched as well.</remarks>
		Public Sub New(ByVal projectid As String, ByVal prefetchPathToUse As IPrefetchPath)

			Me.InitClassFetch(projectid, Nothing, prefetchPathToUse)
		End Sub

		''' <summary>Creates a new Project.</summary>
		''' <param name="validator">The custom validator object for this ProjectEntity</param>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		Public Sub New(ByVal projectid As String, ByVal validator As IValidator)

			Me.InitClassFetch(projectid, validator, Nothing)
		End Sub
		
		''' <summary>Protected constructor for deserialization.</summary>
		''' <param name="info">The serialization info.</param>
		''' <param name="context">The streaming context.</param>
		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			MyBase.New(info, context)
			Me._projecttask = CType(info.GetValue("_projecttask", GetType(ProjecttaskCollection)), ProjecttaskCollection)
			Me._alwaysFetchProjecttask = info.GetBoolean("_alwaysFetchProjecttask")
			Me._alreadyFetchedProjecttask = info.GetBoolean("_alreadyFetchedProjecttask")
			' Runs after this class's own members are restored, so the base fixup works with the
			' entity's field and persistence info in place.
			MyBase.FixupDeserialization(FieldInfoProviderSingleton.GetInstance(), PersistenceInfoProviderSingleton.GetInstance())
		End Sub

		#End Region

		#Region "OnDeserialization/Deserialization code"
		''' <summary>Will perform set-up work when the related fk field of this entity is updated in this entity. (So the related entity is updated too)</summary>
		''' <param name="fieldIndex">Index of the field which was changed.</param>
		''' <remarks>Always call the base function from an override unless you want to change the desync behavior of base implementations.</remarks>
		Protected Overrides Sub PerformDesyncSetupFKFieldChange(ByVal fieldIndex As Integer)
			MyBase.PerformDesyncSetupFKFieldChange(fieldIndex)
		End Sub
		''' <summary>Will be called when Readxml() is called. Used to perform fixups for fields which are related to FK fields so the data will be read correctly.</summary>
		''' <remarks>This method is internal by design because otherwise .NET's serialization would serialize it as well, but that's not necessary at all</remarks>
		Protected Overrides Sub PostReadXmlFixups()

			' After an XML read, tasks count as fetched only if at least one was read. An empty
			' list therefore triggers a database fetch on the next access.
			_alreadyFetchedProjecttask = (_projecttask.Count > 0)

		End Sub
		''' <summary>Will be called when GetObjectData, so entity fields aren't serialized by .NET's serialization engine. Used to set additional deserialization instructions for partial classes.</summary>
		''' <param name="info">Serializationinfo object</param>
		''' <remarks>This method is internal by design because otherwise .NET's serialization would serialize it as well, but that's not necessary at all</remarks>
		<EditorBrowsableAttribute(EditorBrowsableState.Never)> _
		Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			Dim collectionToSerialize As IEntityCollection = Nothing
			Dim entityToSerialize As IEntity = Nothing
			collectionToSerialize = Nothing
			entityToSerialize = Nothing
			If Not Me.MarkedForDeletion Then
				' The task collection is written only for an entity not marked for deletion.
				' Otherwise Nothing is stored under the same key, and the deserializing
				' constructor reads Nothing back into _projecttask.
				collectionToSerialize = _projecttask
			End If
			' These three key names must match the names read in the deserialization constructor
			' exactly, or GetValue/GetBoolean will throw when reading.
			info.AddValue("_projecttask", collectionToSerialize)
			info.AddValue("_alwaysFetchProjecttask", _alwaysFetchProjecttask)
			info.AddValue("_alreadyFetchedProjecttask", _alreadyFetchedProjecttask)


			MyBase.GetObjectData(info, context)

		End Sub

		''' <summary>Sets the internal parameter related e.g. Foreign key fields of this entity to the value of the Primary key(s) field in the passed related entity.</summary>
		''' <param name="propertyName">Name of the property which is actually the name of the field in this entity holding the related entity</param>
		''' <param name="entity">Related Entity to retrieve the PK fields from to set the relation up with</param>
		<EditorBrowsableAttribute(EditorBrowsableState.Never)> _
		Public Overrides Sub SetRelatedEntityProperty(ByVal propertyName As String, ByVal entity As IEntity)
			
			Select Case propertyName
				Case "Projecttask"						
					' The flag is set even when entity is Nothing, so an empty prefetched set
					' still counts as loaded and later reads don't query the database.
					_alreadyFetchedProjecttask = True
					If Not entity Is Nothing Then
						' Projecttask is read through the property, which calls
						' GetMultiProjecttask(False). The flag was set on the line above, so this
						' read does not lazily fetch and overwrite the entity being added. If
						' AlwaysFetchProjecttask is on, the read still goes to the database first.
						Me.Projecttask.Add(DirectCast(entity, ProjecttaskEntity))
					End If

				' Any other property name is silently ignored.
				Case Else
			End Select
			

		End Sub
		
		''' <summary>Sets the relation to the TigerPM.Data.EntityClasses.ProjecttaskEntity to the related items collection property.</summary>
		''' <param name="relatedEntity">Related entity to set as a collection.</param>
		''' <param name="fieldName">Name of the field the relation is mapped onto</param>
		<EditorBrowsableAttribute(EditorBrowsableState.Never)> _
		Public Overrides Sub SetRelatedEntity(ByVal relatedEntity As IEntity, ByVal fieldName As String)
			Select Case fieldName
				Case "Projecttask"
					' Adds straight to the field without touching _alreadyFetchedProjecttask, so a
					' later property read can still load from the database.
					_projecttask.Add(DirectCast(relatedEntity, ProjecttaskEntity))
					OnRelatedEntitySet(relatedEntity, fieldName)

			End Select
		End Sub

		''' <summary>Removes the passed related entity from the related items collection property.</summary>
		<EditorBrowsableAttribute(EditorBrowsableState.Never)> _
		Public Overrides Sub UnsetRelatedEntity(ByVal relatedEntity As IEntity, ByVal fieldName As String, ByVal signalRelatedEntityManyToOne As Boolean)
			Select Case fieldName
				Case "Projecttask"				
					' signalRelatedEntityManyToOne is passed through so the removed task can be
					' told to drop its reference back to this project.
					Me.PerformRelatedEntityRemoval(Me._projecttask, relatedEntity, signalRelatedEntityManyToOne)
					OnRelatedEntityUnset(relatedEntity, fieldName)

				' Any other field name is silently ignored.
				Case Else
			End Select
		End Sub

		''' <summary>Gets a list of all entities which depend on this entity.</summary>
		Public Overrides Function GetDependingRelatedEntities() As List(Of IEntity)
			' This entity has no related entities that must be saved after it, so the list is
			' always empty.
			Return New List(Of IEntity)()
		End Function

		''' <summary>Gets a list of all entities this entity depends on.</summary>
		Public Overrides Function GetDependentRelatedEntities() As List(Of IEntity)
			' This entity depends on no other entity, so the list is always empty.
			Return New List(Of IEntity)()
		End Function

		''' <summary>Gets an of arraylist of all EntityCollections this entity has a relation to.</summary>
		Public Overrides Function GetMemberEntityCollections() As List(Of IEntityCollection)
			Dim toReturn As List(Of IEntityCollection) = New List(Of IEntityCollection)()
			' The task collection is the only collection this entity exposes for recursive save
			' and delete.
			toReturn.Add(_projecttask)
			Return toReturn
		End Function

		#End Region

		#Region "Custom Property Hashtable Setup"
		''' <summary>Initializes the hashtables for the entity type and entity field custom properties. </summary>
		Private Shared Sub SetupCustomPropertyHashtables()
			' Shared by all instances, so a change made through CustomProperties or
			' FieldsCustomProperties is seen everywhere.
			_customProperties = New Dictionary(Of String, String)
			_fieldsCustomProperties = New Dictionary(Of String, Dictionary(Of String, String))

			Dim fieldHashtable As Dictionary(Of String, String) = Nothing

			fieldHashtable = New Dictionary(Of String, String)

			' One empty dictionary per mapped field, seven in all. A field without an entry here
			' would cause a KeyNotFoundException on lookup.
			_fieldsCustomProperties.Add("Projectid", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)

			_fieldsCustomProperties.Add("Projectstartdate", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)

			_fieldsCustomProperties.Add("Projectcompletiondate", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)

			_fieldsCustomProperties.Add("Projectdescription", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)

			_fieldsCustomProperties.Add("Projectbudgetcost", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)

			_fieldsCustomProperties.Add("Projectname", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)

			_fieldsCustomProperties.Add("Projectstatus", fieldHashtable)

		End Sub
		#End Region

		
		#Region "Custom Methods"
		''' <summary>Fetches the contents of this entity from the persistent storage using the primary key.</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		Public Function FetchUsingPK(ByVal projectid As String) As Boolean

			' Nothing for the prefetch path, context and field list means a plain load with no
			' related entities.
			Return FetchUsingPK(projectid, Nothing, Nothing, Nothing)
		End Function

		''' <summary>Fetches the contents of this entity from the persistent storage using the primary key.</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		''' <param name="prefetchPathToUse">The prefetch path which has to be used.</param>
		''' <returns>True if succeeded, false otherwise</returns>
		''' <remarks>In the prefetchPathToUse the user has to specify which related entities have to be fetched as well.</remarks>
		Public Function FetchUsingPK(ByVal projectid As String, ByVal prefetchPathToUse As IPrefetchPath) As Boolean

			Return FetchUsingPK(projectid, prefetchPathToUse, Nothing, Nothing)
		End Function
		
		''' <summary>Fetches the contents of this entity from the persistent storage using the primary key.</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		''' <param name="prefetchPathToUse">The prefetch path which has to be used</param>
		''' <param name="contextToUse">Context to use for fetch. Can be used for alternative persistent stores.</param>
		''' <returns>True if succeeded, false otherwise</returns>
		''' <remarks>In the prefetchPathToUse the user has to specify which related entities have to be fetched as well.</remarks>
		Public Function FetchUsingPK(ByVal projectid As String, ByVal prefetchPathToUse As IPrefetchPath, ByVal contextToUse As Context) As Boolean
		
			Return Fetch(projectid, prefetchPathToUse, contextToUse, Nothing)
		End Function
		
		''' <summary>Fetches the contents of this entity from the persistent storage using the primary key.</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		''' <param name="prefetchPathToUse">The prefetch path which has to be used</param>
		''' <param name="contextToUse">Context to use for fetch. Can be used for alternative persistent stores.</param>
		''' <param name="excludedIncludedFields">The excluded include field list to use, when creating or executing a DQ.</param>
		''' <returns>True if succeeded, false otherwise</returns>
		''' <remarks>In the prefetchPathToUse the user has to specify which related entities have to be fetched as well.</remarks>
		Public Function FetchUsingPK(ByVal projectid As String, ByVal prefetchPathToUse As IPrefetchPath, ByVal contextToUse As Context, ByVal excludedIncludedFields As ExcludeIncludeFieldsList) As Boolean
	
			Return Fetch(projectid, prefetchPathToUse, contextToUse, excludedIncludedFields)
		End Function

		''' <summary>Refetches the contents of this entity from the persistent storage.</summary>
		''' <returns>True if succeeded, false otherwise.</returns>
		''' <remarks>Preconditions: This entity has to be a persistent and unmodified entity (IsNew should be false and IsDirty should also be false).</remarks>
		Public Overrides Function Refetch() As Boolean

			' Re-reads the row whose key is the current Projectid. If the key was changed in
			' memory, the fetch reads that other row.
			Return Fetch(Me.Projectid, Nothing, Nothing, Nothing)
		End Function

		''' <summary>Determines whether the original value of the field with the given field index is null</summary>
		''' <param name="fieldIndex">Index of the field.</param>
		Public Function TestOriginalFieldValueForNull(ByVal fieldIndex As ProjectFieldIndex) As Boolean
			' Reads the IsNull flag kept on the field object, while the method below checks the
			' field's current value.
			Return Me.Fields(CType(fieldIndex, Integer)).IsNull
		End Function

		''' <summary>Determines whether the current value of the field with the given field index is null</summary>
		''' <param name="fieldIndex">Index of the field.</param>
		Public Function TestCurrentFieldValueForNull(ByVal fieldIndex As ProjectFieldIndex) As Boolean
			Return Me.CheckIfCurrentFieldValueIsNull(CType(fieldIndex, Integer))
		End Function


		#Region "Custom Code"
		
		#End Region
		#End Region

		#Region "RelationFactories"

		''' <summary>Gets all relations of this entity.</summary>
		''' <returns>List of the entity's relations</returns>
		Public Overrides Function GetAllRelations() As List(Of IEntityRelation)
			Return New ProjectRelations().GetAllRelations()
		End Function


		#End Region

		#Region "Fetch data related methods"

		''' <summary>Retrieves in this instance all related entities of type 'Projecttask'.</summary>
		''' <param name="forceFetch">Flag to force a refetch of the collection holding the entities. If false and the collection is already populated, no fetch will take place.</param>
		''' <returns>The collection of related entities.</returns>
		Public Function GetMultiProjecttask(ByVal forceFetch As Boolean) As ProjecttaskCollection
			' Uses the factory already set on the collection, so a factory passed in an earlier
			' call stays in effect.
			Return GetMultiProjecttask(forceFetch, _projecttask.EntityFactoryToUse, Nothing)
		End Function

		''' <summary>Retrieves in this instance all related entities of type 'Projecttask'.</summary>
		''' <param name="forceFetch">Flag to force a refetch of the collection holding the entities. If false and the collection is already populated, no fetch will take place.</param>
		''' <param name="entityFactoryToUse">Factory instance to use instead of the default one</param>
		''' <returns>The collection of related entities.</returns>
		Public Function GetMultiProjecttask(ByVal forceFetch As Boolean, ByVal entityFactoryToUse As IEntityFactory) As ProjecttaskCollection
			Return GetMultiProjecttask(forceFetch, entityFactoryToUse, Nothing)
		End Function


		''' <summary>Retrieves in this instance all related entities of type 'Projecttask'.</summary>
		''' <param name="forceFetch">Flag to force a refetch of the collection holding the entities. If false and the collection is already populated, no fetch will take place.</param>
		''' <param name="Filter">PredicateExpression to limit the set of entities to load.</param>
		''' <returns>The collection of related entities.</returns>
		Public Function GetMultiProjecttask(ByVal forceFetch As Boolean, ByVal Filter As IPredicateExpression) As ProjecttaskCollection
			Return GetMultiProjecttask(forceFetch, _projecttask.EntityFactoryToUse, Filter)
		End Function

		''' <summary>Retrieves in this instance all related entities of type 'Projecttask'.</summary>
		''' <param name="forceFetch">Flag to force a refetch of the collection holding the entities. If false and the collection is already populated, no fetch will take place.</param>
		''' <param name="entityFactoryToUse">Factory instance to use instead of the default one</param>
		''' <param name="Filter">PredicateExpression to limit the set of entities to load.</param>
		''' <returns>The collection of related entities.</returns>
		Public Overridable Function GetMultiProjecttask(ByVal forceFetch As Boolean, ByVal entityFactoryToUse As IEntityFactory, ByVal Filter As IPredicateExpression) As ProjecttaskCollection
			' Fetches when the tasks were never loaded, when the caller forces it, or when
			' always-fetch is on. It never fetches while serializing, deserializing or in design
			' mode, so those paths see only what is already in memory.
			If ( Not _alreadyFetchedProjecttask Or forceFetch Or _alwaysFetchProjecttask) AndAlso Not Me.IsSerializing AndAlso Not Me.IsDeserializing AndAlso Not Me.InDesignMode Then
				' only go to the db if we're not already fetched (or the always fetch is on)
				If Me.ParticipatesInTransaction AndAlso Not _projecttask.ParticipatesInTransaction Then
					' we have to add this collection to the transaction because it's an element not yet added to the transaction. 
					Me.Transaction.Add(_projecttask)
				End If
				' If a filter is specified, freshly fetch the data
				_projecttask.SuppressClearInGetMulti = Not forceFetch
				If Not entityFactoryToUse Is Nothing Then
					' The replacement factory stays on the collection for all later calls.
					_projecttask.EntityFactoryToUse = entityFactoryToUse
				End If
				' Fetch the data.
				_projecttask.GetMultiManyToOne(Me, Filter)
				' Restores the default so that other GetMulti calls on this shared collection
				' clear it before loading again.
				_projecttask.SuppressClearInGetMulti = False

				' Set even when the query returns zero rows. After that, an empty task list is
				' served from memory until forceFetch or always-fetch is used.
				_alreadyFetchedProjecttask = True
			End If
			Return _projecttask
		End Function

		''' <summary>Sets the collection parameters for the collection for 'Projecttask'. These settings will be taken into account
		''' when the property Projecttask is requested or GetMultiProjecttask is called.</summary>
		''' <param name="maxNumberOfItemsToReturn">The maximum number of items to return with this retrieval query.</param>
		''' <param name="sortClauses">The order by specifications for the sorting of the resultset that will be fetched.</param>
		''' <remarks>Pass 0 for maxNumberOfItemsToReturn to have no limit in the amount of items returned</remarks>
		Public Overridable Sub SetCollectionParametersProjecttask(ByVal maxNumberOfItemsToReturn As Long, ByVal sortClauses As ISortExpression)
			' set the parameters on the related collection property
			_projecttask.SortClauses=sortClauses
			_projecttask.MaxNumberOfItemsToReturn = maxNumberOfItemsToReturn
		End Sub


		#End Region

		#Region "Custom Property Extended"
		''' <summary>Adds the internal sub-members of an entity, which are not part of the model directly, to the context. Used by the dependency
		''' injection mechanism.</summary>
		Protected Overrides Sub AddInternalsToContext()
			' Tasks loaded later go into the same context as this entity, so one row maps to one
			' task object there.
			_projecttask.ActiveContext = Me.ActiveContext
		End Sub
				
		''' <summary>Inserts this new entity into the persistent storage.</summary>
		''' <returns>True if succeeded, false otherwise.</returns>
		Protected Overrides Function InsertEntity() As Boolean

			' The cast fails with InvalidCastException if CreateDAOInstance is overridden to
			' return a DAO of another type.
			Dim dao As ProjectDAO = CType(Me.CreateDAOInstance(), ProjectDAO)
			Return dao.AddNew(Me.Fields, Me.Transaction)
		End Function

		''' <summary>Updates this existing entity in the persistent storage.</summary>
		''' <returns>True if succeeded, false otherwise.</returns>
		Protected Overrides Function UpdateEntity() As Boolean

			Dim dao As ProjectDAO = CType(Me.CreateDAOInstance(), ProjectDAO)
			Return dao.UpdateExisting(Me.Fields, Me.Transaction)
		End Function

		''' <summary>Updates this existing entity in the persistent storage. Doesn't refetch this entity. </summary>
		''' <param name="updateRestriction">Predicate expression which holds the predicates to enforce on the persistent storage when doing the update.</param>
		''' <returns>True if succeeded, false otherwise.</returns>
		''' <remarks>When the entity has be modified and the update fails due to the specified concurrency predicate not being true, this method will return False.</remarks>
		Protected Overrides Function UpdateEntity(ByVal updateRestriction As IPredicate) As Boolean

			Dim dao As ProjectDAO = CType(Me.CreateDAOInstance(), ProjectDAO)
			Return dao.UpdateExisting(Me.Fields, Me.Transaction, updateRestriction)
		End Function
		
		''' <summary>Initializes this instance by setting it to a default state, ready for use.</summary>
		''' <param name="validatorToUse">The validator object for this ProjectEntity which will validate the object.</param>
		''' <remarks>Should only be called once and by the constructor.</remarks>
		Protected Overridable Sub InitClassEmpty(ByVal validatorToUse As IValidator)
			OnInitializing()

			Me.Fields = Me.CreateFields()
			Me.IsNew = True
			Me.Validator = validatorToUse
			InitClassMembers()

			' Defaults are applied only while the fields are still in the New state.
			If Me.Fields.State = EntityState.New Then
				' Initialize inital contents for fields
				Projectid = Guid.NewGuid().ToString()
				' Local time, not UTC.
				Projectstartdate = DateTime.Now
				' AddMonths clamps to the last day of the target month. A start of 31 March gives
				' a completion of 30 April.
				Projectcompletiondate = DateTime.Now.AddMonths(1)
				' Written through the property setter, like the other defaults, so it counts as a
				' change on the new entity.
				Projectstatus = 2
			End If

			OnInitialized()
		End Sub

		''' <summary>Creates the ISS so that it contains the entity fields information.</summary>
		Protected Overridable Function CreateFields() As IEntityFields
			Return EntityFieldsFactory.CreateEntityFieldsObject(EntityType.ProjectEntity)
		End Function
		
		''' <summary>Creates a new transaction object.</summary>
		''' <param name="levelOfIsolation">The required isolation level.</param>
		''' <param name="name">The name for the transaction.</param>
		Protected Overrides Function CreateTransaction(ByVal levelOfIsolation As System.Data.IsolationLevel, ByVal name As String) As ITransaction
			' Gives the entity a Transaction object of this project's data layer, with the
			' isolation level and name passed in.
			Return New Transaction(levelOfIsolation, name)
		End Function

		''' <summary>Creates a new TypeDefaultValue instance </summary>
		Protected Overrides Function CreateTypeDefaultValueProvider() As ITypeDefaultValue
			Return New TypeDefaultValue()
		End Function

		''' <summary>Gets all related data objects. Used whenever a data bound control is bound to a collection of Project entities. Is used to get other collections which are possibly bound to
		''' other controls.</summary>
		''' <returns>Dictionary with 'control's name he's bound to' + '_' + '[propertyname]' as key, and the entitycollection as value.</returns>
		Public Overrides Function GetRelatedData() As Dictionary(Of String, Object)
			Dim toReturn As Dictionary(Of String, Object) = New Dictionary(Of String, Object)()
			' The key "Projecttask" is the property name that data-bound controls use to find this
			' collection.
			toReturn.Add("Projecttask", _projecttask)
			Return toReturn
		End Function
		
		''' <summary>Initializes this instance by loading it using the PK specified</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		''' <param name="validator">The validator object for this ProjectEntity</param>
		''' <param name="prefetchPathToUse">The prefetch path to use for this fetch, which will be used to eager load related entities</param>
		Protected Overridable Sub InitClassFetch(ByVal projectid As String, ByVal validator As IValidator, ByVal prefetchPathToUse As IPrefetchPath)
			OnInitializing()

			Me.Validator = validator
			InitClassMembers()
			' Here the class members are created before the fields, the reverse of InitClassEmpty.
			Me.Fields = CreateFields()	

			' Fetch
			Dim wasSuccesful As Boolean = Fetch(projectid, prefetchPathToUse, Nothing, Nothing)
				

			' A key with no row leaves the entity marked new. A later save then inserts a row with
			' that key instead of updating.
			Me.IsNew = Not(wasSuccesful)


			OnInitialized()
		End Sub

		''' <summary>Initializes the class members</summary>
		Private Sub InitClassMembers()
			' produce an empty collection object for all 1:n related entities, so if lazy loading is used, the set variables are available
			_projecttask = New ProjecttaskCollection(New ProjecttaskEntityFactory())
			' Links the collection to this project, and "Project" is the name of the field on each
			' task that points back here.
			_projecttask.SetContainingEntityInfo(Me, "Project")	


			_alwaysFetchProjecttask = False
			_alreadyFetchedProjecttask = False

			' Runs after the collection exists, so injected code can use it.
			PerformDependencyInjection()
			OnInitClassMembersComplete()
		End Sub
		
		''' <summary>Loads this instance using the PK specified.</summary>
		''' <param name="projectid">PK value for Project which data should be fetched into this Project object</param>
		''' <param name="prefetchPathToUse">The prefetch path to use for this fetch, which will be used to eager load related entities</param>
		''' <param name="contextToUse">Context to use for fetch. Use only to eager load objects into alternative stores</param>
		''' <param name="excludedIncludedFields">The excluded include field list to use, when creating or executing a DQ.</param>
		''' <returns>True if the entity was fetched, false otherwise.</returns>
		Private Function Fetch(ByVal projectid As String, ByVal prefetchPathToUse As IPrefetchPath, ByVal contextToUse As Context, ByVal excludedIncludedFields As ExcludeIncludeFieldsList) As Boolean
			Try
	
				OnFetch()
				Dim dao As IDao = Me.CreateDAOInstance()
				' The key is written into the Projectid field past the normal property setter so
				' the DAO can build its WHERE clause from it.
				Me.Fields(CInt(ProjectFieldIndex.Projectid)).ForcedCurrentValueWrite(projectid)
				dao.FetchExisting(Me, Me.Transaction, prefetchPathToUse, contextToUse, excludedIncludedFields)
				
				' Returns True only if the DAO left the fields in the Fetched state. A missing row
				' gives False rather than an exception.
				Return (Me.Fields.State = EntityState.Fetched)
			Finally
				' OnFetchComplete runs even when the fetch throws, so the OnFetch/OnFetchComplete
				' hooks always come in pairs.
				OnFetchComplete()
			End Try
		End Function
		
		''' <summary>Creates a new DAO instance so code which is in the base class can still use the proper DAO object.</summary>
		Protected Overrides Function CreateDAOInstance() As IDao
			Return DAOFactory.CreateProjectDAO()
		End Function

		''' <summary>Creates a new instance of the EntityFactory related to this entity</summary>
		Protected Overrides Function CreateEntityFactory() As IEntityFactory
			Return New ProjectEntityFactory()
		End Function
		
		#End Region
		
		#Region "Property Related"
	
		''' <summary>Returns the RelationCollection with the relations this entity has.</summary>
		Public Shared ReadOnly Property Relations() As ProjectRelations
			Get
				' Each access builds a new relations object.
				Return New ProjectRelations()
			End Get
		End Property
	

		''' <summary>Returns the prefetch path to use when fetching data from another entity for a in this entity defined prefetch path element.</summary>
		Public Shared ReadOnly Property PrefetchPathProjecttask() As IPrefetchPathElement
			Get
				' Every access builds a new prefetch element with its own empty collection. The
				' name "Projecttask" must match MemberNames.Projecttask and the case in
				' SetRelatedEntityProperty.
				Return New PrefetchPathElement(New ProjecttaskCollection(), Relations.ProjecttaskEntityUsingProjectid, CInt(EntityType.ProjectEntity), CInt(EntityType.ProjecttaskEntity), 0, Nothing, Nothing, Nothing, "Projecttask", RelationType.OneToMany)
			End Get
		End Property
		


		''' <summary>Returns the custom hash table with property custom properties setup for this class.</summary>
		Public Shared ReadOnly Property CustomProperties() As Dictionary(Of String, String)
			Get
				' Returns the shared dictionary itself, not a copy.
				Return _customProperties
			End Get
		End Property

		''' <summary>Returns the custom hash table with fields custom properties setup for this class.</summary>
		Public Shared ReadOnly Property FieldsCustomProperties() As Dictionary(Of String, Dictionary(Of String, String))
			Get
				Return _fieldsCustomProperties
			End Get
		End Property

				
		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property LLBLGenProEntityName() As String
			Get
				Return "ProjectEntity"
			End Get
		End Property

		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property CustomPropertiesOfType() As Dictionary(Of String, String)
			Get
				Return Me.CustomProperties
			End Get
		End Property

		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property FieldsCustomPropertiesOfType() As Dictionary(Of String, Dictionary(Of String, String))
			Get
				Return Me.FieldsCustomProperties
			End Get
		End Property

		''' <summary>The projectid property of the Entity Project<br/><br/></summary>
		''' <remarks>Mapped on database field: Project.ProjectId</remarks>
		Public Overridable Property Projectid As String
			Get
				Return CType(GetValue(ProjectFieldIndex.Projectid, True), String)
			End Get
			Set(ByVal value As String)
				SetValue(ProjectFieldIndex.Projectid, value, True)
			End Set
		End Property

		''' <summary>The projectstartdate property of the Entity Project<br/><br/></summary>
		''' <remarks>Mapped on database field: Project.ProjectStartDate</remarks>
		Public Overridable Property Projectstartdate As DateTime
			Get
				Return CType(GetValue(ProjectFieldIndex.Projectstartdate, True), DateTime)
			End Get
			Set(ByVal value As DateTime)
				SetValue(ProjectFieldIndex.Projectstartdate, value, True)
			End Set
		End Property

		''' <summary>The projectcompletiondate property of the Entity Project<br/><br/></summary>
		''' <remarks>Mapped on database field: Project.ProjectCompletionDate</remarks>
		Public Overridable Property Projectcompletiondate As DateTime
			Get
				Return CType(GetValue(ProjectFieldIndex.Projectcompletiondate, True), DateTime)
			End Get
			Set(ByVal value As DateTime)
				SetValue(ProjectFieldIndex.Projectcompletiondate, value, True)
			End Set
		End Property

		''' <summary>The projectdescription property of the Entity Project<br/><br/></summary>
		''' <remarks>Mapped on database field: Project.ProjectDescription</remarks>
		Public Overridable Property Projectdescription As String
			Get
				Return CType(GetValue(ProjectFieldIndex.Projectdescription, True), String)
			End Get
			Set(ByVal value As String)
				SetValue(ProjectFieldIndex.Projectdescription, value, True)
			End Set
		End Property

		''' <summary>The projectbudgetcost property of the Entity Project<br/><br/></summary>
		''' <remarks>Mapped on database field: Project.ProjectBudgetCost</remarks>
		Public Overridable Property Projectbudgetcost As Double
			Get
				Return CType(GetValue(ProjectFieldIndex.Projectbudgetcost, True), Double)
			End Get
			Set(ByVal value As Double)
				SetValue(ProjectFieldIndex.Projectbudgetcost, value, True)
			End Set
		End Property

		''' <summary>The projectname property of the Entity Project<br/><br/></summary>
		''' <remarks>Mapped on database field: Project.ProjectName</remarks>
		Public Overridable Property Projectname As String
			Get
				Return CType(GetValue(ProjectFieldIndex.Projectname, True), String)
			End Get
			Set(ByVal value As String)
				SetValue(ProjectFieldIndex.Projectname, value, True)
			End Set
		End Property

		''' <summary>The projectstatus property of the Entity Project<br/><br/></summary>
		''' <remarks>Mapped on database field: Project.ProjectStatus</remarks>
		Public Overridable Property Projectstatus As Integer
			Get
				Return CType(GetValue(ProjectFieldIndex.Projectstatus, True), Integer)
			End Get
			Set(ByVal value As Integer)
				SetValue(ProjectFieldIndex.Projectstatus, value, True)
			End Set
		End Property

		''' <summary>Gets the ProjecttaskCollection collection. If it hasn't been previously fetched from the persistent storage and the entity is not new, the entity will be fetched
		''' from the persistent storage. When this property is called on a new Entity, a new collection will be created and returned.</summary>
		Public Overridable ReadOnly Property Projecttask() As ProjecttaskCollection
			Get
				' A getter that can run a database query. On an entity already loaded, it returns
				' the in-memory collection unless always-fetch is on.
				Return GetMultiProjecttask(False)
			End Get
		End Property

		<Browsable(False)> _
		Public Property AlwaysFetchProjecttask() As Boolean
			Get
				Return _alwaysFetchProjecttask
			End Get
			Set(ByVal value As Boolean)
				' While True, every read of Projecttask queries the database again and reloads the
				' collection.
				_alwaysFetchProjecttask = value
			End Set
		End Property

		''' <summary>Gets the type of the hierarchy this entity is in.</summary>
		<Browsable(False), XmlIgnore()> _
		Protected Overrides ReadOnly Property LLBLGenProIsInHierarchyOfType() As InheritanceHierarchyType
			Get
				Return InheritanceHierarchyType.None
			End Get
		End Property


		''' <summary>Gets whether this entity is a subtype.</summary>
		<Browsable(False), XmlIgnore()> _
		Protected Overrides ReadOnly Property LLBLGenProIsSubType() As Boolean
			Get
				Return False
			End Get
		End Property


		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property LLBLGenProEntityTypeValue() As Integer
			Get
				Return CInt(EntityType.ProjectEntity)
			End Get
		End Property
		#End Region
		
			
	End Class
End Namespace
