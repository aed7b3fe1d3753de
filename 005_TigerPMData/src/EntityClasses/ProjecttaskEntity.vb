Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.HelperClasses
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.RelationClasses
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.DaoClasses


Namespace EntityClasses
	''' <summary>Entity class which represents the entity 'Projecttask'.<br/><br/></summary>
    <Serializable()> _
	Public Class ProjecttaskEntity 
		Inherits CommonEntityBase

#Region " Class Member Declarations "
		''' <summary>
		''' Cached related project. It is Nothing until it is loaded, assigned or deserialized.
		''' </summary>
		Private WithEvents _project As ProjectEntity
		''' <summary>
		''' _alreadyFetchedProject stops repeated lazy loads, and _alwaysFetchProject overrides it.
		''' _projectReturnsNewIfNotFound chooses an empty entity instead of Nothing when no project
		''' row is found.
		''' </summary>
		Private _alwaysFetchProject, _alreadyFetchedProject, _projectReturnsNewIfNotFound As Boolean
		''' <summary>
		''' Shared by every instance and filled once by the static constructor, so changes made
		''' through CustomProperties or FieldsCustomProperties are seen by all instances.
		''' </summary>
		Private Shared _customProperties As Dictionary(Of String, String)
		Private Shared _fieldsCustomProperties As Dictionary(Of String, Dictionary(Of String, String))
#End Region

		''' <summary>Static CTor for setting up custom property hashtables. Is executed before the first instance of this entity class or derived classes is constructed.</summary>
		Shared Sub New()
			SetupCustomPropertyHashtables()
		End Sub 
		
		''' <summary>CTor</summary>
		Public Sub New()
			MyBase.New()
			' New entities get a fresh GUID key and status 2 here; see InitClassEmpty.
			Me.InitClassEmpty(nothing)
		End Sub

		''' <summary>CTor</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		Public Sub New(ByVal projecttaskid As String) 
			MyBase.New()
			' If no row matches projecttaskid the object is still created, but IsNew stays True.
			Me.InitClassFetch(projecttaskid, nothing, nothing)
		End Sub

		''' <summary>CTor</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		''' <param name="prefetchPathToUse">The prefetch path which instructs which FK-related entities should be read in as well, in the same query.</param>
		Public Sub New(ByVal projecttaskid As String, ByVal prefetchPathToUse As IPrefetchPath) 
			MyBase.New()
			Me.InitClassFetch(projecttaskid, nothing, prefetchPathToUse)
		End Sub

		''' <summary>CTor</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		''' <param name="validator">The custom validator object for this ProjecttaskEntity</param>
		Public Sub New(ByVal projecttaskid As String, ByVal validator As IValidator) 
			MyBase.New()
			Me.InitClassFetch(projecttaskid, validator, nothing)
		End Sub

		''' <summary>Protected CTor for deserialization</summary>
		''' <param name="info"></param>
		''' <param name="context"></param>
		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext) 
			MyBase.New(info, context)
			
			' The keys read here must match the names written in GetObjectData. A restored project
			' gets the AfterSave handler attached again.
			Me._project = DirectCast(info.GetValue("_project", GetType(ProjectEntity)), ProjectEntity)
			if Not Me._project Is nothing Then
				AddHandler Me._project.AfterSave, AddressOf OnEntityAfterSave
			end if
			Me._projectReturnsNewIfNotFound = info.GetBoolean("_projectReturnsNewIfNotFound")
			Me._alwaysFetchProject = info.GetBoolean("_alwaysFetchProject")
			Me._alreadyFetchedProject = info.GetBoolean("_alreadyFetchedProject")
			
			' Runs after the members are read, so the fields are rebound to the field and
			' persistence info providers last.
			Me.FixupDeserialization(FieldInfoProviderSingleton.GetInstance(), PersistenceInfoProviderSingleton.GetInstance())
		End Sub
		
		''' <summary>
		''' Runs for a changed FK field. A new Projectid makes the cached project stale, so it is
		''' unlinked: the project is told, and the FK value is kept. The fetched flag is cleared so
		''' the next Project read lazy-loads the project for the new key.
		''' </summary>
		Protected Overrides Sub PerformDesyncSetupFKFieldChange(ByVal fieldIndex As Integer)
			Dim changedField As ProjecttaskFieldIndex = CType(fieldIndex, ProjecttaskFieldIndex)
			Select Case changedField
				Case ProjecttaskFieldIndex.Projectid
					Me.DesetupSyncProject(True, False)
					Me._alreadyFetchedProject = false
				Case Else
					MyBase.PerformDesyncSetupFKFieldChange(fieldIndex)
			End Select
		End Sub
				
		''' <summary>Performs post-XmlDeserialization work, like setting 'Is set' flags</summary>
		Protected Overrides Sub PostReadXmlFixups()
			' After XML deserialization a project that is present counts as fetched, so reading
			' Project does not replace it with a database load.
			Me._alreadyFetchedProject = (Not (Me._project) Is Nothing)
						
		End Sub


		''' <summary>Gets the object data necessary for serialization.</summary>
		''' <param name="info">Serialization info object to add data to</param>
		''' <param name="context">streaming context to use</param>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
			Dim relatedEntitiesToSerialize As IEntity = Nothing
	
			relatedEntitiesToSerialize = Nothing
			' An entity marked for deletion serializes Nothing for its project. The key is still
			' written, so the deserialization constructor always finds it.
			If Not Me.MarkedForDeletion Then
				relatedEntitiesToSerialize = Me._project
			End If
			info.AddValue("_project", relatedEntitiesToSerialize)
			info.AddValue("_projectReturnsNewIfNotFound", Me._projectReturnsNewIfNotFound)
			info.AddValue("_alwaysFetchProject", Me._alwaysFetchProject)

			info.AddValue("_alreadyFetchedProject", Me._alreadyFetchedProject)
			
			MyBase.GetObjectData(info, context)
		End Sub


		''' <summary>Sets a related entity property to a fetched related entity. </summary>
		''' <param name="propertyName">Name of the property to set the value to</param>
		''' <param name="entity">Entity to set as a related entity</param>
		''' <remarks>Used by prefetch path logic. This method doesn't set sync semantics.</remarks>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overrides Sub SetRelatedEntityProperty(ByVal propertyName As String, ByVal entity As IEntity)
			' Only "Project" is handled; other names are ignored without error.
			Select Case propertyName
				Case "Project"
					' Set before the assignment because SetupSyncProject passes this flag into the
					' sync setup.
					Me._alreadyFetchedProject = True
					Me.Project = CType(entity, ProjectEntity)
			End Select
		End Sub


		''' <summary>Sets the related entity property to the passed entity, with sync semantics, using the field name</summary>
		''' <param name="relatedEntity">Entity to set as a related entity</param>
		''' <param name="fieldName">Name of the field mapped onto the related entity's property to set the value to</param>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overrides Sub SetRelatedEntity(ByVal relatedEntity As IEntity, ByVal fieldName As String)
			Select Case fieldName
				Case "Project"
					' SetupSyncProject first removes any previous project link, then links the new
					' one.
					Me.SetupSyncProject(relatedEntity)
					OnRelatedEntitySet(relatedEntity, fieldName)
			End Select
		End Sub
		
		''' <summary>Unsets the related entity property to the passed entity, using the field name as the related entity property name, when the other entity has to sync the data from this entity.</summary>
		''' <param name="relatedEntity">Entity to unset as a related entity</param>
		''' <param name="fieldName">Name of the field mapped onto the related entity's property to unset the value from</param>
		<EditorBrowsable(EditorBrowsableState.Never)> _
		Public Overrides Sub UnsetRelatedEntity(ByVal relatedEntity As IEntity, ByVal fieldName As String, ByVal signalRelatedEntityManyToOne As Boolean)
			Select Case fieldName
				Case "Project"
					' The related entity started this, so it is not signalled back; the Projectid
					' FK field is reset.
					Me.DesetupSyncProject(False, True)
					OnRelatedEntityUnset(relatedEntity, fieldName)
			End Select
		End Sub

		''' <summary> Determines what other entities (according to which of their properties) are depending on this entity. I.e. through which properties they will have to be updated when the PK value of this entity changes.</summary>
		''' <returns>List of IEntity objects which properties have to be updated when this object's PK changes.</returns>
		''' <remarks>Used when persisting sync with related entities This means that these objects will be saved if this object is saved, due to PK update cascades</remarks>
		Public Overrides Function GetDependingRelatedEntities() As List(Of IEntity)
			' Empty because no entity takes its FK from this task's primary key.
			Return New List(Of IEntity)()
		End Function

		''' <summary> Determines what other entities (according to which of their properties) this entity is depending upon; i.e. on which other entities it's depending, through which properties. 
		''' The entity returned (if any) is the entity that should have its PK set in this entity before this entity is saved.
		''' Reverse sync (the current entity (this) passing changed field data, like PK values, of itself to the related entity) is also done with this method.</summary>
		''' <returns>List of IEntity objects which are depending on this entity, and which thus should be saved prior to this entity being saved.</returns>
		''' <remarks>Used when persisting sync with related entities</remarks>
		Public Overrides Function GetDependentRelatedEntities() As List(Of IEntity)
			Dim toReturn As New List(Of IEntity)()
			' A linked project must be saved first so that its primary key can be synced into
			' Projectid.
			If Not Me._project Is Nothing Then
				toReturn.Add(Me._project)
			end if
			Return toReturn
		End Function

		''' <summary> Gets all related entities, of the type entityName. This method is used for deep-fetch graph persistence. It returns all related entities of this entity in the list passed in.</summary>
		''' <returns>List of IEntityCollection objects in which related entities are returned. The collection object passed in should be a strong typed conform object of the entity passed in, and should be empty.</returns>
		''' <remarks>Used when persisting with a graph. This method collects addition related data which is lost in the child entities by the deserialization process so it can be saved again. Is only called when Fields/Properties dirty flags are determined (so on save)</remarks>
		Public Overrides Function GetMemberEntityCollections() As List(Of IEntityCollection)
			' Empty because this entity has no one-to-many collections.
			Return New List(Of IEntityCollection)()
		End Function

		''' <summary>Retrieves the entity using a constructed prefetch path</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		Public Function FetchUsingPK(ByVal projecttaskid As String) As Boolean
			' Runs without a prefetch path, context or field exclusion list.
			return Me.FetchUsingPK(projecttaskid, nothing, nothing, nothing)
		End Function

		''' <summary>Retrieves the entity using a constructed prefetch path</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		''' <param name="prefetchPathToUse">The prefetch path which instructs which FK-related entities should be read in as well, in the same query.</param>
		Public Function FetchUsingPK(ByVal projecttaskid As String, ByVal prefetchPathToUse As IPrefetchPath) As Boolean
			return Me.FetchUsingPK(projecttaskid, prefetchPathToUse, nothing, nothing)
		End Function
		
		''' <summary>Retrieves the entity using a constructed prefetch path</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		''' <param name="contextToUse">Context instance to use for entity retrieval. By specifying the same context (with an IPersistenceInfoProvider implementation which returns the proper persistence info objects) over different calls, multiple calls can function in the same context. Use this overload for SelfServicing with a context. Use the accompanying persistenceInfo object to perform queries.</param>
		''' <param name="prefetchPathToUse">The prefetch path which instructs which FK-related entities should be read in as well, in the same query.</param>
		Public Function FetchUsingPK(ByVal projecttaskid As String, ByVal prefetchPathToUse As IPrefetchPath, ByVal contextToUse As Context) As Boolean
			return Me.Fetch(projecttaskid, prefetchPathToUse, contextToUse, nothing)
		End Function

		''' <summary>Retrieves the entity using a constructed prefetch path</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		''' <param name="prefetchPathToUse">The prefetch path which instructs which FK-related entities should be read in as well, in the same query.</param>
		''' <param name="contextToUse">Context instance to use for entity retrieval. By specifying the same context (with an IPersistenceInfoProvider implementation which returns the proper persistence info objects) over different calls, multiple calls can function in the same context. Use this overload for SelfServicing with a context. Use the accompanying persistenceInfo object to perform queries.</param>
		Public Function FetchUsingPK(ByVal projecttaskid As String, ByVal prefetchPathToUse As IPrefetchPath, ByVal contextToUse As Context, ByVal excludedIncludedFields As ExcludeIncludeFieldsList) As Boolean
			return Me.Fetch(projecttaskid, prefetchPathToUse, contextToUse, excludedIncludedFields)
		End Function

		''' <summary>Refetches this entity from the persistent storage</summary>
		Public Overrides Function Refetch() As Boolean
			' Reloads by the current key only. There is no prefetch path, so related entities are
			' not refetched here.
			return Me.Fetch(Me.Projecttaskid, nothing, nothing, nothing)
		End Function
		
		''' <summary>Tests original (directly fetched from the DB) field value for null, not using the formatted value, for the field specified through enum lookup in ProjecttaskFieldIndex enum</summary>
		''' <param name="fieldIndex">Field lookup enum value. </param>
		''' <returns>True if field value is null, false otherwise</returns>
		''' <remarks>To be used for testing if a value is null in Linq statements etc. </remarks>
		Public Function TestOriginalFieldValueForNull(  ByVal fieldIndex As ProjecttaskFieldIndex) As Boolean
			Return MyBase.Fields(CInt(fieldIndex)).IsNull
		End Function

		''' <summary>Tests non-original (current) field value for null, not using the formatted value, for the field specified through enum lookup in ProjecttaskFieldIndex enum</summary>
		''' <param name="fieldIndex">Field lookup enum value. </param>
		''' <returns>True if field value is null, false otherwise</returns>
		''' <remarks>To be used for testing if a value is null in Linq statements etc. </remarks>
		Public Function TestCurrentFieldValueForNull(   ByVal fieldIndex As ProjecttaskFieldIndex) As Boolean
			Return Me.CheckIfCurrentFieldValueIsNull(CInt(fieldIndex))
		End Function
		
		''' <summary>Gets all the available relations an entity supports. A relation in LLBLGen Pro is explicitly defined, these relations always include 
		''' the FK-PK relations defined in the physical database, but also m:n and user-defined relations (which are programmed in code only)</summary>
		''' <returns>List with all relations this entity supports.</returns>
		Public Overrides Function GetAllRelations() As List(Of IEntityRelation)
			Return (New ProjecttaskRelations()).GetAllRelations()
		End Function

		''' <summary> Retrieves the related entity of type 'ProjectEntity' using the relation the related entity uses to relate to this entity.</summary>
		Public Overridable Function GetSingleProject() As ProjectEntity
			return Me.GetSingleProject(false)
		End Function

		''' <summary> Retrieves the related entity of type 'ProjectEntity' using the relation the related entity uses to relate to this entity.</summary>
		''' <param name="forceFetch">When set to true, the entity is always fetched from the persistent storage, also when it's already available into memory.</param>
		Public Overridable Function GetSingleProject(ByVal forceFetch As Boolean) As ProjectEntity
			' Loads only when not yet fetched, or when forced or AlwaysFetchProject is set. It
			' never loads while serializing, deserializing or in design mode; then the cached
			' _project is returned, which may be Nothing.
			If ((Not Me._alreadyFetchedProject) Or forceFetch Or _alwaysFetchProject) AndAlso Not Me.IsSerializing AndAlso Not Me.IsDeserializing AndAlso Not Me.InDesignMode Then
				' Lazy loading can be switched off for this relation. Then no query runs and the
				' not-found rules below apply.
				Dim performLazyLoading As Boolean = Me.CheckIfLazyLoadingShouldOccur(ProjecttaskEntity.Relations.ProjectEntityUsingProjectid)
				Dim newEntity As ProjectEntity = New ProjectEntity()
				' Enlisting makes the fetch run in this entity's transaction. The entity is
				' removed again below if nothing was found.
				If Me.ParticipatesInTransaction Then
					Me.Transaction.Add(newEntity)
				end if
				Dim fetchResult As Boolean = False
				If performLazyLoading Then
					fetchResult = newEntity.FetchUsingPK(Me.Projectid)
				end if
				If fetchResult Then
					' With an active context the context's instance is used, so one project row
					' maps to one object in that context.
					If Not Me.ActiveContext Is Nothing Then
						newEntity = DirectCast(Me.ActiveContext.Get(newEntity), ProjectEntity)
					end if
					Me.Project = newEntity
				Else 
					If Me._projectReturnsNewIfNotFound Then
						' If lazy loading was skipped and a project is already set, it is kept.
						' Otherwise the empty new entity is assigned.
						If performLazyLoading OrElse ((Not performLazyLoading) AndAlso (Me._project Is Nothing)) Then
							Me.Project = newEntity
						end if
					else
						' Without ReturnsNewIfNotFound, a failed or skipped load clears any
						' current project.
						Me.Project = Nothing
					end if
				end if
				' Stays False after a failed load, so the next read tries again.
				Me._alreadyFetchedProject = fetchResult
				
				If Me.ParticipatesInTransaction AndAlso Not fetchResult Then
					Me.Transaction.Remove(newEntity)
				End If
			end if
			return Me._project
		End Function

		''' <summary>Adds the internals of this entity to the active context.</summary>
		Protected Overrides Sub AddInternalsToContext()
			' Keeps the linked project in the same context as this entity.
			If Not Me._project Is Nothing Then
				Me._project.ActiveContext = Me.ActiveContext
			end if
		End Sub

		''' <summary>Saves the entity to the persistent storage by performing an Insert query.</summary>
		''' <returns>True if successful, false otherwise</returns>
		Protected Overrides Function InsertEntity() As Boolean
			' A new DAO is created for each call and receives the fields and this entity's
			' transaction.
			Dim daoToUse As New ProjecttaskDAO()
			Return daoToUse.AddNew(Me.Fields, Me.Transaction)
		End Function

		''' <summary>Saves the entity to the persistent storage by performing an Update query</summary>
		''' <returns>True if successful, false otherwise</returns>
		Protected Overrides Function UpdateEntity() As Boolean
			Dim daoToUse As New ProjecttaskDAO()
			return daoToUse.UpdateExisting(Me.Fields, Me.Transaction)
		End Function

		''' <summary>Saves the entity to the persistent storage by performing an Update query on the specified update restriction</summary>
		''' <param name="updateRestriction">The predicate with the restriction to use when updating the entity</param>
		''' <returns>True if successful, false otherwise</returns>
		Protected Overrides Function UpdateEntity(ByVal updateRestriction As IPredicate) As Boolean
			Dim daoToUse As New ProjecttaskDAO()
			return daoToUse.UpdateExisting(Me.Fields, Me.Transaction, updateRestriction)
		End Function
		
		''' <summary>Initializes the class with empty data, as if it is a new Projecttask.</summary>
		''' <param name="validatorToUse">Validator object to set in entity, can be Nothing</param>
		Protected Overridable Sub InitClassEmpty(ByVal validatorToUse As IValidator)
			Me.OnInitializing()
			' Fields must exist before the Projecttaskid and Projecttaskstatus setters below write
			' into them.
			Me.Fields = CreateFields()
			Me.IsNew = True
			Me.Validator = validatorToUse
			
			' other init's:
			Me.InitClassMembers()

			' New entities get a client-side GUID key as a 36-character string in the form
			' xxxxxxxx-xxxx-xxxx-xxxx-xxxxxxxxxxxx, and status 2. Fetched and deserialized
			' entities do not pass through here.
			if Me.Fields.State = SD.LLBLGen.Pro.ORMSupportClasses.EntityState.new Then
				Projecttaskid = System.Guid.NewGuid.ToString
				Projecttaskstatus = 2
			end if

			Me.OnInitialized()
		End Sub

		''' <summary>Creates a new EntityFields object with the EntityFieldsFactory for this entity.</summary>
		Protected Overridable Function CreateFields() As IEntityFields
			Return EntityFieldsFactory.CreateEntityFieldsObject(EntityType.ProjecttaskEntity)
		End Function
		
		''' <summary>Creates a new transaction object</summary>
		''' <param name="levelOfIsolation">The requested level of isolation for the transaction</param>
		''' <param name="name">The requested name for the transaction</param>
		Protected Overrides Function CreateTransaction(ByVal levelOfIsolation As System.Data.IsolationLevel, ByVal name As String) As ITransaction
			Return New Transaction(levelOfIsolation, name)
		End Function
		
		''' <summary>Creates a new 'ITypeDefaultValue' instance suited for this Entity class.</summary>
		Protected Overrides Function CreateTypeDefaultValueProvider() As ITypeDefaultValue
			Return New TypeDefaultValue()
		End Function

		''' <summary>Returns a dictionary with related entity property name and related entity for all related entities currently set in the entity</summary>
		''' <returns>Dictionary of property names and related entities</returns>
		Public Overrides Function GetRelatedData() As Dictionary(Of String, Object)
			Dim toReturn As New Dictionary(Of String, Object)()
			' The project is added even when it is Nothing, so the "Project" key is always
			' present.
			toReturn.Add("Project", Me._project)
			Return toReturn
		End Function

		''' <summary>Initializes the class for loading the entity with PK</summary>
		''' <param name="projecttaskid">PK value for Projecttask which data should be fetched into this Projecttask object</param>
		''' <param name="validator">The validator object for this ProjecttaskEntity</param>
		Protected Overridable Sub InitClassFetch(ByVal projecttaskid As String, ByVal validator As IValidator, ByVal prefetchPathToUse As IPrefetchPath)
			Me.OnInitializing()
			Me.Validator = validator
			' Members are reset before the fetch, so a prefetch path that fills _project during
			' Fetch is not wiped afterwards.
			Me.InitClassMembers()
			' Fields must exist before Fetch writes the key into field 0.
			Me.Fields = Me.CreateFields()
			' database action: fetch raw data
			Dim wasSuccesful As Boolean= Me.Fetch(projecttaskid, prefetchPathToUse, nothing, nothing)

			' A missing row leaves the entity new, so a later save inserts rather than updates.
			Me.IsNew = Not wasSuccesful

			Me.OnInitialized()
		End Sub
		
		''' <summary>Initializes the member variables of this entity with their default values.</summary>
		Private Sub InitClassMembers() 
			Me._project = Nothing
			' Default True: reading Project with no matching row gives an empty ProjectEntity, not
			' Nothing.
			Me._projectReturnsNewIfNotFound = True
			Me._alwaysFetchProject = false
			Me._alreadyFetchedProject = false

			PerformDependencyInjection()
			
			OnInitClassMembersComplete()
		End Sub

		''' <summary>Creates the dictionaries for the custom properties and fieldcustomproperties. Is called in a static ctor, so it's called once per In-memory instance of this entity class (and its subtypes)</summary>
		Private Shared Sub SetupCustomPropertyHashtables()
			' One empty dictionary per field, keyed by the property name. Entity-level custom
			' properties start empty.
			_customProperties = New Dictionary(Of String, String)()
			_fieldsCustomProperties = New Dictionary(Of String, Dictionary(Of String, String))()
			Dim fieldHashtable As Dictionary(Of String, String) = Nothing
			
			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttaskid", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttaskname", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttaskfromdate", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttasktodate", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttaskdescription", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttaskcriteria", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttaskcost", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projectid", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttasklabel", fieldHashtable)

			fieldHashtable = New Dictionary(Of String, String)()
			_fieldsCustomProperties.Add("Projecttaskstatus", fieldHashtable)
		End Sub
		
		''' <summary>Removes the sync logic for member _project</summary>
		''' <param name="signalRelatedEntity">If set to true, it will call the related entity's UnsetRelatedEntity method</param>
		''' <param name="resetFKFields">if set to true it will also reset the FK fields pointing to the related entity </param>
		Private Sub DesetupSyncProject(ByVal signalRelatedEntity As Boolean, ByVal resetFKFields As Boolean )
			' Removes the change handler and the relation. signalRelatedEntity tells the project
			' to drop this task, and resetFKFields clears Projectid. The handler must point to the
			' same method used in SetupSyncProject so that removal matches.
			MyBase.PerformDesetupSyncRelatedEntity(_project, new PropertyChangedEventHandler(AddressOf OnProjectPropertyChanged), "Project", ProjecttaskEntity.Relations.ProjectEntityUsingProjectid, true, signalRelatedEntity, "Projecttask", resetFKFields, new Integer() { CInt(ProjecttaskFieldIndex.Projectid) } )
			Me._project = nothing
		End Sub
		
		''' <summary>setups the sync logic for member _project</summary>
		''' <param name="relatedEntity">Instance to set as the related entity of type entityType</param>
		Private Sub SetupSyncProject(ByVal relatedEntity As IEntity)
			' The project already linked stays as it is. Otherwise any previous project is unlinked
			' first, telling it and resetting Projectid, so it is not left linked to this task.
			If Me._project Is relatedEntity Then Return
			DesetupSyncProject(true, true)
			Me._project = DirectCast(relatedEntity, ProjectEntity)
			' _alreadyFetchedProject is passed on as the fetched state of the newly linked
			' project.
			MyBase.PerformSetupSyncRelatedEntity( _project, new PropertyChangedEventHandler( AddressOf OnProjectPropertyChanged ), "Project", ProjecttaskEntity.Relations.ProjectEntityUsingProjectid, true , _alreadyFetchedProject, New String() {} )
		End Sub
		
		''' <summary>Handles property change events of member _project and the opposite relation onto this entity.</summary>
		Private Sub OnProjectPropertyChanged(sender As Object, e as PropertyChangedEventArgs)
			' Reacts to no property. The handler exists because the sync setup and teardown
			' register and remove it.
			Select Case e.PropertyName
				Case Else
					' nop
			End Select
		End Sub

		
		''' <summary>Fetches the contents of this entity from the persistent storage, using the persistenceInfo object passed in. By specifying the same persistence info object over multiple calls to this method in the same context (by passing a context object), multiple fetch calls can exist in the same context.
		''' A for this call special join specifiers can be passed which are added to the join-specifiers of the current object, and the excludedIncludedFields list can be used to specify exclusion or inclusion filters for the fields to read.</summary>
		Private Function Fetch(ByVal projecttaskid As String, ByVal prefetchPathToUse As IPrefetchPath, ByVal contextToUse As Context, ByVal excludedIncludedFields As ExcludeIncludeFieldsList) As Boolean
			' Finally makes sure OnFetchComplete runs even when the DAO throws; the exception
			' still reaches the caller.
			Try
				OnFetch()
				Dim dao As IDao = CreateDAOInstance()
				' The key goes into the Projecttaskid field, from which the DAO builds its WHERE
				' clause.
				Me.Fields.Item(CInt(ProjecttaskFieldIndex.Projecttaskid)).ForcedCurrentValueWrite(projecttaskid)
				dao.FetchExisting(Me, Me.Transaction, prefetchPathToUse, contextToUse, excludedIncludedFields)
				' True only when the DAO left the fields in the Fetched state; a missing row gives
				' False.
				return (Me.Fields.State = SD.LLBLGen.Pro.ORMSupportClasses.EntityState.Fetched)
			Finally
				OnFetchComplete()
			End Try
		End Function
		''' <summary>Factory to create a new, empty DAO.</summary>
		''' <returns>A new, empty DAO.</returns>
		Protected Overrides Function CreateDAOInstance() As IDao
			Return DAOFactory.CreateProjecttaskDAO()
		End Function

		''' <summary>Creates a new instance of the EntityFactory related to this entity</summary>
		''' <returns>factory to create entities of the same type as this entity</returns>
		Protected Overrides Function CreateEntityFactory() As IEntityFactory
			Return New ProjecttaskEntityFactory()
		End Function

		''' <summary>The relations object holding all relations of this entity with other entity classes.</summary>
		Public Shared ReadOnly Property Relations() As ProjecttaskRelations
			Get
				' A new ProjecttaskRelations object is created on every access.
				Return New ProjecttaskRelations()
			End Get
		End Property

		''' <summary>The custom properties for this entity type.</summary>
		Public Shared ReadOnly Property CustomProperties() As Dictionary(Of String, String)
			Get
				Return _customProperties
			End Get
		End Property

		''' <summary>Creates a new PrefetchPathElement object which contains all the information to prefetch the related entities of type 'Project' for this entity.</summary>
		''' <returns>Ready to use IPrefetchPathElement implementation.</returns>
		Public Shared ReadOnly Property PrefetchPathProject() As IPrefetchPathElement
			Get
				' A new element is created on every access. The relation is many-to-one: each task
				' has at most one project.
				Return New PrefetchPathElement(New ProjectCollection(), ProjecttaskEntity.Relations.ProjectEntityUsingProjectid, CInt(EntityType.ProjecttaskEntity), CInt(EntityType.ProjectEntity), 0, Nothing, Nothing, Nothing, "Project", RelationType.ManyToOne)
			End Get
		End Property

		''' <summary>Returns the full name for this entity, which is important for the DAO to find persistence info for this entity.</summary>
		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property LLBLGenProEntityName() As String
			Get
				' Must equal the name passed to ProjecttaskEntityFactory and used for the field
				' info lookups in EntityFieldFactory.
				Return "ProjecttaskEntity"
			End Get
		End Property

		''' <summary>The custom properties for the type of this entity instance.</summary>
		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property CustomPropertiesOfType() As Dictionary(Of String, String)
			Get
				Return ProjecttaskEntity.CustomProperties
			End Get
		End Property

		''' <summary>The custom properties for the fields of this entity type.</summary>
		Public Shared ReadOnly Property FieldsCustomProperties() As Dictionary(Of String, Dictionary(Of String, String))
			Get
				Return _fieldsCustomProperties
			End Get
		End Property

		''' <summary>The custom properties for the fields of the type of this entity instance.</summary>
		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property FieldsCustomPropertiesOfType() As Dictionary(Of String, Dictionary(Of String, String))
			Get
				Return ProjecttaskEntity.FieldsCustomProperties
			End Get
		End Property

		''' <summary>The Projecttaskid property of the Entity Projecttask</summary>
		Public Overridable Property Projecttaskid() As String
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttaskid), True), String)
			End Get
			Set(ByVal value As String)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttaskid), value, True)
			End Set
		End Property

		''' <summary>The Projecttaskname property of the Entity Projecttask</summary>
		Public Overridable Property Projecttaskname() As String
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttaskname), True), String)
			End Get
			Set(ByVal value As String)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttaskname), value, True)
			End Set
		End Property

		''' <summary>The Projecttaskfromdate property of the Entity Projecttask</summary>
		Public Overridable Property Projecttaskfromdate() As System.DateTime
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttaskfromdate), True), System.DateTime)
			End Get
			Set(ByVal value As System.DateTime)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttaskfromdate), value, True)
			End Set
		End Property

		''' <summary>The Projecttasktodate property of the Entity Projecttask</summary>
		Public Overridable Property Projecttasktodate() As System.DateTime
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttasktodate), True), System.DateTime)
			End Get
			Set(ByVal value As System.DateTime)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttasktodate), value, True)
			End Set
		End Property

		''' <summary>The Projecttaskdescription property of the Entity Projecttask</summary>
		Public Overridable Property Projecttaskdescription() As String
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttaskdescription), True), String)
			End Get
			Set(ByVal value As String)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttaskdescription), value, True)
			End Set
		End Property

		''' <summary>The Projecttaskcriteria property of the Entity Projecttask</summary>
		Public Overridable Property Projecttaskcriteria() As String
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttaskcriteria), True), String)
			End Get
			Set(ByVal value As String)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttaskcriteria), value, True)
			End Set
		End Property

		''' <summary>The Projecttaskcost property of the Entity Projecttask</summary>
		Public Overridable Property Projecttaskcost() As System.Double
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttaskcost), True), System.Double)
			End Get
			Set(ByVal value As System.Double)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttaskcost), value, True)
			End Set
		End Property

		''' <summary>The Projectid property of the Entity Projecttask</summary>
		Public Overridable Property Projectid() As String
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projectid), True), String)
			End Get
			Set(ByVal value As String)
				SetValue(CInt(ProjecttaskFieldIndex.Projectid), value, True)
			End Set
		End Property

		''' <summary>The Projecttasklabel property of the Entity Projecttask</summary>
		Public Overridable Property Projecttasklabel() As System.Int32
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttasklabel), True), System.Int32)
			End Get
			Set(ByVal value As System.Int32)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttasklabel), value, True)
			End Set
		End Property

		''' <summary>The Projecttaskstatus property of the Entity Projecttask</summary>
		Public Overridable Property Projecttaskstatus() As System.Int32
			Get
				Return CType(GetValue(CInt(ProjecttaskFieldIndex.Projecttaskstatus), True), System.Int32)
			End Get
			Set(ByVal value As System.Int32)
				SetValue(CInt(ProjecttaskFieldIndex.Projecttaskstatus), value, True)
			End Set
		End Property

		''' <summary>Gets / sets related entity of type 'ProjectEntity'. This property is not visible in databound grids.</summary>
		<Browsable(False)> _
		Public Overridable Property Project() As ProjectEntity
			Get
				' Reading Project may run a database query; see GetSingleProject.
				Return Me.GetSingleProject(False)
			End Get
			Set(ByVal value As ProjectEntity)
				' While deserializing, the link is set up directly. Otherwise it is made from the
				' ProjectEntity side under the name "Projecttask".
				If Me.IsDeserializing Then
					Me.SetupSyncProject(value)
				Else
					If value Is Nothing Then
						' Assigning Nothing when no project is set does nothing.
						If Not _project Is Nothing Then
							_project.UnsetRelatedEntity(Me, "Projecttask")
						End If
					Else
						value.SetRelatedEntity(Me, "Projecttask")
					End If
				End If
			End Set
		End Property

		''' <summary>Gets / sets the lazy loading flag for Project. When set to true, Project is always refetched from the persistent storage.</summary>
		<Browsable(False)> _
		Public Property AlwaysFetchProject() As Boolean
			Get
				Return _alwaysFetchProject
			End Get
			Set(ByVal value As Boolean)
				' When True, every read of Project queries the database again.
				_alwaysFetchProject = value
			End Set
		End Property

		''' <summary>Gets / sets the flag for what to do if the related entity available through the property Project is not found in the database.</summary>
		<Browsable(False)> _
		Public Property ProjectReturnsNewIfNotFound() As Boolean
			Get
				Return _projectReturnsNewIfNotFound
			End Get
			Set(ByVal value As Boolean)
				_projectReturnsNewIfNotFound = value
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

		''' <summary>Returns the TigerPM.Data.EntityType enum value for this entity.</summary>
		<Browsable(False), XmlIgnore()> _
		Public Overrides ReadOnly Property LLBLGenProEntityTypeValue() As Integer
			Get
				Return CInt(EntityType.ProjecttaskEntity)
			End Get
		End Property

		''' <summary>All names of fields mapped onto a relation.</summary>
		Public NotInheritable Class MemberNames
			''' <summary>
			''' Private constructor: only the shared names are used. Each name must match the Select
			''' Case strings in this class.
			''' </summary>
			Private Sub New()
			End Sub

			''' <summary>Member name Project</summary>
			Public Shared ReadOnly Project As String = "Project"
		End Class

	End Class
End Namespace
