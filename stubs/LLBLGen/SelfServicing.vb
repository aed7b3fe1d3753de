' Stand-in for LLBLGen Pro's SelfServicing runtime, which the generated TigerPM.Data (005) inherits and calls:
' EntityBase (entities that save and delete themselves), EntityCollectionBase (bindable lists of entities that
' fetch themselves), DaoBase (the queries on Firebird, through the query engine), TransactionBase and
' EntityFactoryCore.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Linq
Imports System.Runtime.Serialization

Namespace SD.LLBLGen.Pro.ORMSupportClasses

    Public Interface IEntity
        Inherits IEntityCore
        Property Fields As IEntityFields
    End Interface

    <Serializable()>
    Public MustInherit Class EntityBase
        Inherits EntityCore
        Implements IEntity

        Public Sub New()
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        <Browsable(False)>
        Public Property Fields As IEntityFields Implements IEntity.Fields
            Get
                Return DirectCast(FieldsCore, IEntityFields)
            End Get
            Set(value As IEntityFields)
                FieldsCore = DirectCast(value, EntityFieldsCore)
            End Set
        End Property

        <Browsable(False)>
        Public Property Transaction As ITransaction

        <Browsable(False)>
        Public ReadOnly Property ParticipatesInTransaction As Boolean
            Get
                Return Transaction IsNot Nothing
            End Get
        End Property

        ''' <summary>INSERT when new, else UPDATE of the changed fields by primary key; recurse also saves the related entities (see SaveGraph).</summary>
        Public Function Save(recurse As Boolean) As Boolean
            Return SaveGraph(recurse, New HashSet(Of EntityCore), Function(entity) DirectCast(entity, EntityBase).WriteRow())
        End Function

        Private Function WriteRow() As Boolean
            Return If(IsNew, InsertEntity(), UpdateEntity())
        End Function

        ''' <summary>DELETE of the entity's row by primary key.</summary>
        Public Function Delete() As Boolean
            Dim dao As DaoBase = DirectCast(CreateDAOInstance(), DaoBase)
            MarkedForDeletion = dao.DeleteMulti(Transaction, FieldsCore.PrimaryKeyFilter(AddressOf DaoBase.PersistenceInfoOf)) > 0
            Return MarkedForDeletion
        End Function

        Public Sub UnsetRelatedEntity(relatedEntity As IEntity, fieldName As String)
            UnsetRelatedEntity(relatedEntity, fieldName, True)
        End Sub

        Protected Sub PerformRelatedEntityRemoval(collectionToRemoveFrom As IEntityCollection, relatedEntity As IEntity, signalRelatedEntityManyToOne As Boolean)
            RemoveRelated(collectionToRemoveFrom, DirectCast(relatedEntity, EntityCore), signalRelatedEntityManyToOne)
        End Sub

        ''' <summary>Related entities are always loaded on first use.</summary>
        Protected Function CheckIfLazyLoadingShouldOccur(relation As IEntityRelation) As Boolean
            Return True
        End Function

        ''' <summary>Entities are not serialized here (see EntityCore.IsDeserializing): nothing to fix up.</summary>
        Protected Sub FixupDeserialization(fieldInfoProviderToUse As IFieldInfoProvider, persistenceInfoProviderToUse As IPersistenceInfoProvider)
        End Sub

        Friend Overrides Sub UnsetRelatedCore(relatedEntity As EntityCore, fieldName As String)
            UnsetRelatedEntity(DirectCast(relatedEntity, IEntity), fieldName, False)
        End Sub

        Friend Overrides Function DependentEntities() As IEnumerable
            Return GetDependentRelatedEntities()
        End Function

        Friend Overrides Function MemberCollections() As IEnumerable
            Return GetMemberEntityCollections()
        End Function

        <Browsable(False)>
        Public MustOverride ReadOnly Property LLBLGenProEntityName As String
        Protected MustOverride Sub PostReadXmlFixups()
        Public MustOverride Sub SetRelatedEntityProperty(propertyName As String, entity As IEntity)
        Public MustOverride Sub SetRelatedEntity(relatedEntity As IEntity, fieldName As String)
        Public MustOverride Sub UnsetRelatedEntity(relatedEntity As IEntity, fieldName As String, signalRelatedEntityManyToOne As Boolean)
        Public MustOverride Function GetDependingRelatedEntities() As List(Of IEntity)
        Public MustOverride Function GetDependentRelatedEntities() As List(Of IEntity)
        Public MustOverride Function GetMemberEntityCollections() As List(Of IEntityCollection)
        Protected MustOverride Function CreateTransaction(levelOfIsolation As IsolationLevel, name As String) As ITransaction
        Protected MustOverride Function CreateDAOInstance() As IDao
        Protected MustOverride Function CreateEntityFactory() As IEntityFactory
        Public MustOverride Function Refetch() As Boolean
        Protected MustOverride Function InsertEntity() As Boolean
        Protected MustOverride Function UpdateEntity() As Boolean
        Protected MustOverride Function UpdateEntity(updateRestriction As IPredicate) As Boolean
    End Class

    Public Interface IEntityCollection
        Inherits IList
        Property Transaction As ITransaction
    End Interface

    ''' <summary>A bindable list of entities: its items are the entities, bound by their property names.</summary>
    <Serializable()>
    Public MustInherit Class EntityCollectionBase(Of TEntity As EntityBase)
        Inherits BindingList(Of TEntity)
        Implements IEntityCollection, IContainedCollection

        Private _containingEntity As EntityBase
        Private _containingEntityFieldName As String

        Public Sub New(entityFactoryToUse As IEntityFactory)
            Me.EntityFactoryToUse = entityFactoryToUse
        End Sub

        ''' <summary>
        ''' Reads nothing from info, so a deserialized collection here is empty and has no entity
        ''' factory. LLBLGen's collections instead restore their entities and settings from the
        ''' serialized data.
        ''' </summary>
        Protected Sub New(info As SerializationInfo, context As StreamingContext)
        End Sub

        Public Property EntityFactoryToUse As IEntityFactory
        Public Property Transaction As ITransaction Implements IEntityCollection.Transaction

        Public ReadOnly Property ParticipatesInTransaction As Boolean
            Get
                Return Transaction IsNot Nothing
            End Get
        End Property

        Public Property ActiveContext As Context
        ''' <summary>When True, GetMulti adds to the entities already held instead of replacing them.</summary>
        Public Property SuppressClearInGetMulti As Boolean
        ''' <summary>0 for no limit.</summary>
        Public Property MaxNumberOfItemsToReturn As Long
        Public Property SortClauses As ISortExpression
        ''' <summary>When True (the default), an entity already held is not added again.</summary>
        Public Property DoNotPerformAddIfPresent As Boolean = True
        Public Property IsReadOnly As Boolean
        Public Property Capacity As Integer
        ''' <summary>
        ''' Only stored: this stub never reads it, so the collection's entities get no concurrency
        ''' predicates from it. LLBLGen uses this factory to add concurrency predicates when those
        ''' entities are saved or deleted.
        ''' </summary>
        Public Property ConcurrencyPredicateFactoryToUse As IConcurrencyPredicateFactory
        ''' <summary>
        ''' Only stored: RemoveItem is not overridden, so removing an entity does not add it to this
        ''' tracker. LLBLGen puts each entity removed from the collection into the tracker set here.
        ''' </summary>
        Public Property RemovedEntitiesTracker As IEntityCollection

        Private ReadOnly Property ContainingEntityFieldName As String Implements IContainedCollection.ContainingEntityFieldName
            Get
                Return _containingEntityFieldName
            End Get
        End Property

        Public Sub AddRange(entitiesToAdd As IList(Of TEntity))
            For Each entity As TEntity In entitiesToAdd
                Add(entity)
            Next
        End Sub

        ''' <summary>The collection is a member of containingEntity: each added entity gets it set as its fieldName.</summary>
        Public Sub SetContainingEntityInfo(containingEntity As IEntity, fieldName As String)
            _containingEntity = DirectCast(containingEntity, EntityBase)
            _containingEntityFieldName = fieldName
        End Sub

        Public Function GetMulti(selectFilter As IPredicate) As Boolean
            Return GetMulti(selectFilter, MaxNumberOfItemsToReturn, SortClauses, Nothing, 0, 0)
        End Function

        ''' <summary>Fetches the entities that match the filter (all for Nothing) into this collection.</summary>
        Public Function GetMulti(selectFilter As IPredicate, maxNumberOfItemsToReturn As Long, sortClauses As ISortExpression, relations As IRelationCollection, pageNumber As Integer, pageSize As Integer) As Boolean
            If Not SuppressClearInGetMulti Then Clear()
            Dim dao As DaoBase = DirectCast(CreateDAOInstance(), DaoBase)
            dao.EntityFactoryToUse = EntityFactoryToUse
            Dim filter As IPredicateExpression = TryCast(selectFilter, IPredicateExpression)
            If filter Is Nothing Then
                filter = New PredicateExpression()
                If selectFilter IsNot Nothing Then filter.Add(selectFilter)
            End If
            Return dao.PerformGetMultiAction(Transaction, Me, maxNumberOfItemsToReturn, sortClauses, filter, relations, Nothing, Nothing, pageNumber, pageSize)
        End Function

        Protected MustOverride Function CreateDAOInstance() As IDao
        Protected MustOverride Function CreateTransaction(levelOfIsolation As IsolationLevel, name As String) As ITransaction

        Protected Overrides Sub InsertItem(index As Integer, item As TEntity)
            If DoNotPerformAddIfPresent AndAlso Contains(item) Then Return
            MyBase.InsertItem(index, item)
            If _containingEntity IsNot Nothing Then item.SetRelatedEntity(_containingEntity, _containingEntityFieldName)
        End Sub
    End Class

    Public Interface IDao
        ''' <summary>Reads the row of the entity's primary key into its fields; without a row the entity stays as it is.</summary>
        Sub FetchExisting(entityToFetch As IEntity, containingTransaction As ITransaction, prefetchPathToUse As IPrefetchPath, contextToUse As Context, excludedIncludedFields As ExcludeIncludeFieldsList)
    End Interface

    ''' <summary>Runs the queries of one entity type on the connection of the transaction, or on a new one of its own.</summary>
    Public MustInherit Class DaoBase
        Implements IDao

        Private ReadOnly _dqe As DynamicQueryEngineBase

        ''' <summary>With no entity hierarchies, the inheritance provider, its type and the entity name add nothing.</summary>
        Public Sub New(inheritanceInfoProviderToUse As IInheritanceInfoProvider, dqeToUse As DynamicQueryEngineBase, typeOfInheritance As InheritanceHierarchyType, entityName As String, entityFactoryToUse As IEntityFactory)
            _dqe = dqeToUse
            Me.EntityFactoryToUse = entityFactoryToUse
        End Sub

        Public Property EntityFactoryToUse As IEntityFactory

        Protected MustOverride Function DetermineConnectionToUse(containingTransaction As ITransaction) As IDbConnection
        Protected MustOverride Function CreateDataAdapter() As DbDataAdapter

        Friend Shared Function PersistenceInfoOf(field As IEntityFieldCore) As IFieldPersistenceInfo
            Return DirectCast(field, EntityField).PersistenceInfo
        End Function

        Private Shared Function PersistenceInfos(fields As IEnumerable(Of IEntityFieldCore)) As IFieldPersistenceInfo()
            Return fields.Select(Function(f) PersistenceInfoOf(f)).ToArray()
        End Function

        Private Function Execute(Of T)(containingTransaction As ITransaction, action As Func(Of IDbCommand, T)) As T
            Dim connection As IDbConnection = DetermineConnectionToUse(containingTransaction)
            If connection.State <> ConnectionState.Open Then connection.Open()
            Try
                Using command As IDbCommand = connection.CreateCommand()
                    If containingTransaction IsNot Nothing Then command.Transaction = containingTransaction.PhysicalTransaction
                    command.CommandTimeout = DynamicQueryEngineBase.CommandTimeOut
                    Return action(command)
                End Using
            Finally
                If containingTransaction Is Nothing Then connection.Dispose()
            End Try
        End Function

        Private Function Fetch(containingTransaction As ITransaction, fields As EntityFieldsCore, filter As IPredicate, maxNumberOfItemsToReturn As Long) As List(Of Object())
            Dim columns As IFieldPersistenceInfo() = PersistenceInfos(fields.Items)
            Return Execute(containingTransaction, Function(command)
                                                      _dqe.FillSelect(command, columns, filter, maxNumberOfItemsToReturn)
                                                      Return _dqe.ReadRows(command, columns)
                                                  End Function)
        End Function

        ''' <summary>
        ''' Adds to the collection, as fetched entities made by EntityFactoryToUse, those that match the filter.
        ''' Sort clauses, relations, prefetch paths and field lists are never built by this program and are not used.
        ''' </summary>
        Public Function PerformGetMultiAction(containingTransaction As ITransaction, collectionToFill As IEntityCollection, maxNumberOfItemsToReturn As Long, sortClauses As ISortExpression, selectFilter As IPredicateExpression, relations As IRelationCollection, prefetchPathToUse As IPrefetchPath, excludedIncludedFields As ExcludeIncludeFieldsList, pageNumber As Integer, pageSize As Integer) As Boolean
            ' pageNumber and pageSize are ignored as well, so every matching row up to
            ' maxNumberOfItemsToReturn comes back. LLBLGen fetches only the requested page.
            Dim template As EntityFieldsCore = DirectCast(EntityFactoryToUse.CreateFields(), EntityFieldsCore)
            For Each row As Object() In Fetch(containingTransaction, template, selectFilter, maxNumberOfItemsToReturn)
                Dim fields As IEntityFields = EntityFactoryToUse.CreateFields()
                DirectCast(fields, EntityFieldsCore).AcceptRow(row)
                ' A new entity is made for each row even when the collection has an ActiveContext,
                ' since nothing here consults it. LLBLGen instead hands back the instance a
                ' Context already holds for that primary key.
                Dim entity As IEntity = EntityFactoryToUse.Create(fields)
                entity.IsNew = False
                collectionToFill.Add(entity)
            Next
            Return True
        End Function

        Public Sub FetchExisting(entityToFetch As IEntity, containingTransaction As ITransaction, prefetchPathToUse As IPrefetchPath, contextToUse As Context, excludedIncludedFields As ExcludeIncludeFieldsList) Implements IDao.FetchExisting
            Dim fields As EntityFieldsCore = DirectCast(entityToFetch.Fields, EntityFieldsCore)
            Dim rows As List(Of Object()) = Fetch(containingTransaction, fields, fields.PrimaryKeyFilter(AddressOf PersistenceInfoOf), 1)
            If rows.Count = 0 Then Return
            fields.AcceptRow(rows(0))
            entityToFetch.IsNew = False
        End Sub

        ''' <summary>INSERT of the fields that hold a value.</summary>
        Public Function AddNew(fieldsToInsert As IEntityFields, containingTransaction As ITransaction) As Boolean
            Dim fields As List(Of IEntityFieldCore) = DirectCast(fieldsToInsert, EntityFieldsCore).FieldsToWrite(False)
            Return Execute(containingTransaction, Function(command)
                                                      _dqe.FillInsert(command, PersistenceInfos(fields), fields.Select(Function(f) f.CurrentValue).ToArray())
                                                      Return command.ExecuteNonQuery() = 1
                                                  End Function)
        End Function

        Public Function UpdateExisting(fieldsToUpdate As IEntityFields, containingTransaction As ITransaction) As Boolean
            Return UpdateExisting(fieldsToUpdate, containingTransaction, Nothing)
        End Function

        ''' <summary>UPDATE of the changed fields of the row with the fields' primary key, and only if updateRestriction holds.</summary>
        Public Function UpdateExisting(fieldsToUpdate As IEntityFields, containingTransaction As ITransaction, updateRestriction As IPredicate) As Boolean
            Dim allFields As EntityFieldsCore = DirectCast(fieldsToUpdate, EntityFieldsCore)
            Dim fields As List(Of IEntityFieldCore) = allFields.FieldsToWrite(True)
            If fields.Count = 0 Then Return True
            Dim filter As IPredicateExpression = allFields.PrimaryKeyFilter(AddressOf PersistenceInfoOf)
            If updateRestriction IsNot Nothing Then filter.AddWithAnd(updateRestriction)
            Return Execute(containingTransaction, Function(command)
                                                      _dqe.FillUpdate(command, PersistenceInfos(fields), fields.Select(Function(f) f.CurrentValue).ToArray(), filter)
                                                      Return command.ExecuteNonQuery() > 0
                                                  End Function)
        End Function

        ''' <summary>DELETE of the rows that match the filter; the number deleted.</summary>
        Public Function DeleteMulti(containingTransaction As ITransaction, deleteFilter As IPredicate) As Integer
            Dim tableName As String = PersistenceInfoOf(DirectCast(EntityFactoryToUse.CreateFields(), EntityFieldsCore).Items(0)).SourceObjectName
            Return Execute(containingTransaction, Function(command)
                                                      _dqe.FillDelete(command, tableName, deleteFilter)
                                                      Return command.ExecuteNonQuery()
                                                  End Function)
        End Function

        ' The following are generated pass-throughs that nothing in this program calls.
        Public Function PerformGetMultiAsDataTableAction(maxNumberOfItemsToReturn As Long, sortClauses As ISortExpression, selectFilter As IPredicate, relations As IRelationCollection, pageNumber As Integer, pageSize As Integer) As DataTable
            Throw New NotSupportedException("Fetching entities as a DataTable is not part of this stand-in.")
        End Function

        Public Function PerformGetMultiAsDataTableAction(fieldsToReturn As IEntityFields, tableToFill As DataTable, maxNumberOfItemsToReturn As Long, sortClauses As ISortExpression, selectFilter As IPredicate, relations As IRelationCollection, allowDuplicates As Boolean, groupByClause As IGroupByCollection, transactionToUse As ITransaction, pageNumber As Integer, pageSize As Integer) As Boolean
            Throw New NotSupportedException("Typed list fetches are not part of this stand-in.")
        End Function

        Public Function UpdateMulti(entityWithNewValues As IEntity, containingTransaction As ITransaction, updateFilter As IPredicate) As Integer
            Throw New NotSupportedException("Bulk updates are not part of this stand-in.")
        End Function

        Public Function GetScalar(fields As IEntityFields, containingTransaction As ITransaction, filter As IPredicate, relations As IRelationCollection, groupByClause As IGroupByCollection) As Object
            Throw New NotSupportedException("Scalar queries are not part of this stand-in.")
        End Function
    End Class

    Public Interface ITransaction
        ReadOnly Property ConnectionToUse As IDbConnection
        ReadOnly Property PhysicalTransaction As IDbTransaction
        Sub Add(entityToAdd As IEntity)
        Sub Add(collectionToAdd As IEntityCollection)
        Sub Remove(entityToRemove As IEntity)
    End Interface

    ''' <summary>A database transaction on its own open connection; the entities and collections added to it run their queries in it.</summary>
    Public MustInherit Class TransactionBase
        Implements ITransaction

        Private ReadOnly _entities As New List(Of EntityBase)
        Private ReadOnly _collections As New List(Of IEntityCollection)

        Public Sub New(transactionIsolationLevel As IsolationLevel, name As String)
            Me.New(transactionIsolationLevel, name, Nothing)
        End Sub

        Public Sub New(transactionIsolationLevel As IsolationLevel, name As String, connectionString As String)
            Me.TransactionIsolationLevel = transactionIsolationLevel
            Me.Name = name
            ConnectionToUse = If(connectionString Is Nothing, CreateConnection(), CreateConnection(connectionString))
            ConnectionToUse.Open()
            PhysicalTransaction = CreatePhysicalTransaction()
        End Sub

        Public ReadOnly Property ConnectionToUse As IDbConnection Implements ITransaction.ConnectionToUse
        Public ReadOnly Property PhysicalTransaction As IDbTransaction Implements ITransaction.PhysicalTransaction
        Public ReadOnly Property TransactionIsolationLevel As IsolationLevel
        Public ReadOnly Property Name As String

        Protected MustOverride Function CreateConnection() As IDbConnection
        Protected MustOverride Function CreateConnection(connectionString As String) As IDbConnection
        Protected MustOverride Function CreatePhysicalTransaction() As IDbTransaction

        Public Sub Add(entityToAdd As IEntity) Implements ITransaction.Add
            DirectCast(entityToAdd, EntityBase).Transaction = Me
            _entities.Add(DirectCast(entityToAdd, EntityBase))
        End Sub

        Public Sub Add(collectionToAdd As IEntityCollection) Implements ITransaction.Add
            collectionToAdd.Transaction = Me
            _collections.Add(collectionToAdd)
        End Sub

        Public Sub Remove(entityToRemove As IEntity) Implements ITransaction.Remove
            DirectCast(entityToRemove, EntityBase).Transaction = Nothing
            _entities.Remove(DirectCast(entityToRemove, EntityBase))
        End Sub

        Public Sub Commit()
            PhysicalTransaction.Commit()
            EndTransaction()
        End Sub

        Public Sub Rollback()
            PhysicalTransaction.Rollback()
            EndTransaction()
        End Sub

        ''' <summary>The participants leave the transaction and its connection closes.</summary>
        Private Sub EndTransaction()
            _entities.ForEach(Sub(entity) entity.Transaction = Nothing)
            _collections.ForEach(Sub(collection) collection.Transaction = Nothing)
            ConnectionToUse.Dispose()
        End Sub
    End Class

    ''' <summary>A transaction run by COM+; nothing in this program starts one.</summary>
    Public MustInherit Class TransactionComPlusBase
        Protected MustOverride Function CreateConnection() As IDbConnection
        Protected MustOverride Function CreateConnection(connectionString As String) As IDbConnection
        Protected MustOverride Function CreatePhysicalTransaction() As IDbTransaction
    End Class

    Public Interface IEntityFactoryCore
        ReadOnly Property ForEntityName As String
    End Interface

    Public Interface IEntityFactory
        Inherits IEntityFactoryCore
        Function Create() As IEntity
        Function Create(fields As IEntityFields) As IEntity
        Function CreateFields() As IEntityFields
    End Interface

    <Serializable()>
    Public MustInherit Class EntityFactoryCore
        Implements IEntityFactory

        ''' <summary>Each generated factory of one entity type makes its new entity.</summary>
        Public Overridable Function Create() As IEntity Implements IEntityFactory.Create
            Throw New NotSupportedException("The factory of an entity type creates its entities.")
        End Function

        ''' <summary>A new entity that takes the given fields.</summary>
        Public Overridable Function Create(fields As IEntityFields) As IEntity Implements IEntityFactory.Create
            Dim entity As IEntity = Create()
            entity.Fields = fields
            Return entity
        End Function

        Public MustOverride Function CreateEntityFromEntityTypeValue(entityTypeValue As Integer) As IEntity
        Public MustOverride Function CreateFields() As IEntityFields Implements IEntityFactory.CreateFields
        Public MustOverride Function CreateHierarchyRelations() As IRelationCollection
        Public MustOverride Function GetEntityFactory(fieldValues As Object(), entityFieldStartIndexesPerEntity As Dictionary(Of String, Integer)) As IEntityFactory
        Public MustOverride Function CreateEntityCollection() As IEntityCollection
        Public MustOverride ReadOnly Property ForEntityName As String Implements IEntityFactoryCore.ForEntityName
    End Class
End Namespace
