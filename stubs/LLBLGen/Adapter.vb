' Stand-in for LLBLGen Pro's Adapter runtime, which the generated AlneLio.Rebrander.Data (001) inherits and
' 003 calls: EntityBase2, the entity collections, EntityFactoryCore2 with its cache, DataAccessAdapterBase
' (fetch, save and delete of entities and collections on Firebird, prefetch paths, transactions), UnitOfWork2,
' TypedListBase2 and the COM+ context base.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Linq
Imports System.Runtime.Serialization

Namespace SD.LLBLGen.Pro.ORMSupportClasses

    Public Interface IEntity2
        Inherits IEntityCore
        Property Fields As IEntityFields2
    End Interface

    <Serializable()>
    Public MustInherit Class EntityBase2
        Inherits EntityCore
        Implements IEntity2

        Private _name As String

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            _name = name
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Sub SetName(name As String)
            _name = name
        End Sub

        <Browsable(False)>
        Public ReadOnly Property LLBLGenProEntityName As String
            Get
                Return _name
            End Get
        End Property

        <Browsable(False)>
        Public Property Fields As IEntityFields2 Implements IEntity2.Fields
            Get
                Return DirectCast(FieldsCore, IEntityFields2)
            End Get
            Set(value As IEntityFields2)
                FieldsCore = DirectCast(value, EntityFieldsCore)
            End Set
        End Property

        Public Sub UnsetRelatedEntity(relatedEntity As IEntity2, fieldName As String)
            UnsetRelatedEntity(relatedEntity, fieldName, True)
        End Sub

        Protected Sub PerformRelatedEntityRemoval(collectionToRemoveFrom As IEntityCollection2, relatedEntity As IEntity2, signalRelatedEntityManyToOne As Boolean)
            RemoveRelated(collectionToRemoveFrom, DirectCast(relatedEntity, EntityCore), signalRelatedEntityManyToOne)
        End Sub

        ''' <summary>Entities are not serialized here (see EntityCore.IsDeserializing): nothing to fix up.</summary>
        Protected Sub FixupDeserialization(fieldInfoProviderToUse As IFieldInfoProvider)
        End Sub

        ' The base entity has no one-way relations and no member collections of its own.
        Protected Overridable Function CheckOneWayRelations(propertyName As String) As Boolean
            Return False
        End Function

        Protected Overridable Sub AddToMemberEntityCollectionsQueue(collectionsQueue As Queue(Of IEntityCollection2))
        End Sub

        Protected Overridable Sub GetFromMemberEntityCollectionsQueue(collectionsQueue As Queue(Of IEntityCollection2))
        End Sub

        Protected Overridable Function HasPopulatedMemberEntityCollections() As Boolean
            Return False
        End Function

        Protected Overridable Sub CreateMemberEntityCollectionsQueue(collectionsQueue As Queue(Of IEntityCollection2), requiredQueue As Queue(Of Boolean))
        End Sub

        Friend Overrides Sub UnsetRelatedCore(relatedEntity As EntityCore, fieldName As String)
            UnsetRelatedEntity(DirectCast(relatedEntity, IEntity2), fieldName, False)
        End Sub

        Friend Overrides Function DependentEntities() As IEnumerable
            Return GetDependentRelatedEntities()
        End Function

        Friend Overrides Function MemberCollections() As IEnumerable
            Return GetMemberEntityCollections()
        End Function

        Public MustOverride Sub SetRelatedEntityProperty(propertyName As String, entity As IEntity2)
        Public MustOverride Sub SetRelatedEntity(relatedEntity As IEntity2, fieldName As String)
        Public MustOverride Sub UnsetRelatedEntity(relatedEntity As IEntity2, fieldName As String, signalRelatedEntityManyToOne As Boolean)
        Public MustOverride Function GetDependingRelatedEntities() As List(Of IEntity2)
        Public MustOverride Function GetDependentRelatedEntities() As List(Of IEntity2)
        Public MustOverride Function GetMemberEntityCollections() As List(Of IEntityCollection2)
        Protected MustOverride Function CreateEntityFactory() As IEntityFactory2
    End Class

    Public Interface IEntityCollection2
        Inherits IList
        Property EntityFactoryToUse As IEntityFactory2
    End Interface

    ''' <summary>A bindable list of entities; EntityFactoryToUse makes the entities an adapter fetches into it.</summary>
    <Serializable()>
    Public MustInherit Class EntityCollectionBase2(Of TEntity As {EntityBase2, IEntity2})
        Inherits BindingList(Of TEntity)
        Implements IEntityCollection2, IContainedCollection

        Private _containingEntity As EntityBase2
        Private _containingEntityFieldName As String

        Public Sub New(entityFactoryToUse As IEntityFactory2)
            Me.EntityFactoryToUse = entityFactoryToUse
        End Sub

        Public Sub New(initialContents As IList(Of TEntity))
            For Each entity As TEntity In initialContents
                Add(entity)
            Next
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
        End Sub

        Public Property EntityFactoryToUse As IEntityFactory2 Implements IEntityCollection2.EntityFactoryToUse
        Public Property ActiveContext As Context

        Private ReadOnly Property ContainingEntityFieldName As String Implements IContainedCollection.ContainingEntityFieldName
            Get
                Return _containingEntityFieldName
            End Get
        End Property

        ''' <summary>The collection is a member of containingEntity: each added entity gets it set as its fieldName.</summary>
        Public Sub SetContainingEntityInfo(containingEntity As IEntity2, fieldName As String)
            _containingEntity = DirectCast(containingEntity, EntityBase2)
            _containingEntityFieldName = fieldName
        End Sub

        ''' <summary>An entity already held is not added again.</summary>
        Protected Overrides Sub InsertItem(index As Integer, item As TEntity)
            If Contains(item) Then Return
            MyBase.InsertItem(index, item)
            If _containingEntity IsNot Nothing Then item.SetRelatedEntity(_containingEntity, _containingEntityFieldName)
        End Sub
    End Class

    <Serializable()>
    Public Class EntityCollectionNonGeneric
        Inherits EntityCollectionBase2(Of EntityBase2)

        Public Sub New()
            MyBase.New(CType(Nothing, IEntityFactory2))
        End Sub

        Public Sub New(entityFactoryToUse As IEntityFactory2)
            MyBase.New(entityFactoryToUse)
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    Public Interface IEntityFactory2
        Inherits IEntityFactoryCore
        Function Create() As IEntity2
        Function Create(fields As IEntityFields2) As IEntity2
        Function CreateFields() As IEntityFields2
    End Interface

    <Serializable()>
    Public MustInherit Class EntityFactoryCore2
        Implements IEntityFactory2

        ''' <summary>Each generated factory of one entity type makes its new entity.</summary>
        Public Overridable Function Create() As IEntity2 Implements IEntityFactory2.Create
            Throw New NotSupportedException("The factory of an entity type creates its entities.")
        End Function

        ''' <summary>A new entity that takes the given fields.</summary>
        Public Overridable Function Create(fields As IEntityFields2) As IEntity2 Implements IEntityFactory2.Create
            Dim entity As IEntity2 = Create()
            entity.Fields = fields
            Return entity
        End Function

        Public MustOverride Function CreateEntityFromEntityTypeValue(entityTypeValue As Integer) As IEntity2
        Public MustOverride Function CreateFields() As IEntityFields2 Implements IEntityFactory2.CreateFields
        Public MustOverride Function CreateHierarchyRelations() As IRelationCollection
        Public MustOverride Function GetEntityFactory(fieldValues As Object(), entityFieldStartIndexesPerEntity As Dictionary(Of String, Integer)) As IEntityFactory2
        Public MustOverride Function GetEntityTypeFilter(negate As Boolean) As IPredicateExpression
        Public MustOverride ReadOnly Property ForEntityName As String Implements IEntityFactoryCore.ForEntityName
    End Class

    ''' <summary>One shared factory instance per factory type.</summary>
    Public NotInheritable Class EntityFactoryCache2
        Private Shared ReadOnly _factories As New Dictionary(Of Type, IEntityFactory2)

        Private Sub New()
        End Sub

        Public Shared Function GetEntityFactory(factoryType As Type) As IEntityFactory2
            SyncLock _factories
                Dim factory As IEntityFactory2 = Nothing
                If Not _factories.TryGetValue(factoryType, factory) Then
                    factory = DirectCast(Activator.CreateInstance(factoryType), IEntityFactory2)
                    _factories.Add(factoryType, factory)
                End If
                Return factory
            End SyncLock
        End Function
    End Class

    Public Interface IComPlusAdapterContext
    End Interface

    ''' <summary>
    ''' Fetches, saves and deletes Adapter entities on the database of ConnectionString. Each action opens the
    ''' connection and closes it again afterwards, unless KeepConnectionOpen is set or a transaction runs.
    ''' </summary>
    Public MustInherit Class DataAccessAdapterBase
        Implements IDisposable

        Private ReadOnly _persistenceInfoProvider As IPersistenceInfoProvider
        Private _connection As IDbConnection
        Private _physicalTransaction As IDbTransaction
        Private _transactionIsolationLevel As IsolationLevel
        Private _transactionName As String

        Public Sub New(persistenceInfoProviderToUse As IPersistenceInfoProvider)
            _persistenceInfoProvider = persistenceInfoProviderToUse
        End Sub

        ''' <summary>This program hosts no adapter in COM+; the adapter works as without the context.</summary>
        Public Sub New(comPlusContextHost As IComPlusAdapterContext, persistenceInfoProviderToUse As IPersistenceInfoProvider)
            Me.New(persistenceInfoProviderToUse)
        End Sub

        Public Property ConnectionString As String
        Public Property KeepConnectionOpen As Boolean
        ''' <summary>Seconds a command may run, handed to each command; 0 waits without limit.</summary>
        Public Property CommandTimeOut As Integer = 30

        Public ReadOnly Property IsTransactionInProgress As Boolean
            Get
                Return _physicalTransaction IsNot Nothing
            End Get
        End Property

        Protected ReadOnly Property PhysicalTransaction As IDbTransaction
            Get
                Return _physicalTransaction
            End Get
        End Property

        Protected ReadOnly Property TransactionIsolationLevel As IsolationLevel
            Get
                Return _transactionIsolationLevel
            End Get
        End Property

        Protected ReadOnly Property TransactionName As String
            Get
                Return _transactionName
            End Get
        End Property

        Protected MustOverride Function CreateDynamicQueryEngine() As DynamicQueryEngineBase
        Protected MustOverride Function CreateNewPhysicalConnection(connectionString As String) As IDbConnection
        Protected MustOverride Function CreateNewPhysicalTransaction() As IDbTransaction
        Protected MustOverride Function CreateNewPhysicalDataAdapter() As DbDataAdapter
        ''' <summary>Gives every field predicate in the filter the persistence info of its field.</summary>
        Protected MustOverride Sub InsertPersistenceInfoObjects(expression As IPredicateExpression)

        ' Expressions, relations, sort and group-by clauses are never built by this program: they hold no fields.
        Protected Overridable Sub InsertPersistenceInfoObjects(expression As IExpression)
        End Sub

        Protected Overridable Sub InsertPersistenceInfoObjects(relations As IRelationCollection)
        End Sub

        Protected Overridable Sub InsertPersistenceInfoObjects(sorter As ISortExpression)
        End Sub

        Protected Overridable Sub InsertPersistenceInfoObjects(groupByClause As IGroupByCollection)
        End Sub

        ''' <summary>For predicate types of one's own; this program has none.</summary>
        Protected Overridable Sub OnInsertPersistenceObjects(predicateToInspect As IPredicate)
        End Sub

        Protected Function GetFieldPersistenceInfo(field As IEntityField2) As IFieldPersistenceInfo
            Return _persistenceInfoProvider.GetFieldPersistenceInfo(field.ContainingObjectName, field.Name)
        End Function

        Private Function PersistenceInfoOf(field As IEntityFieldCore) As IFieldPersistenceInfo
            Return GetFieldPersistenceInfo(DirectCast(field, IEntityField2))
        End Function

        Protected Function GetActiveConnection() As IDbConnection
            If _connection Is Nothing Then _connection = CreateNewPhysicalConnection(ConnectionString)
            Return _connection
        End Function

        Protected Sub OpenConnection()
            If GetActiveConnection().State <> ConnectionState.Open Then _connection.Open()
        End Sub

        ''' <summary>Closes the connection, unless a transaction runs on it.</summary>
        Public Sub CloseConnection()
            If _connection Is Nothing OrElse IsTransactionInProgress Then Return
            _connection.Dispose()
            _connection = Nothing
        End Sub

        Public Sub StartTransaction(isolationLevelToUse As IsolationLevel, name As String)
            _transactionIsolationLevel = isolationLevelToUse
            _transactionName = name
            OpenConnection()
            _physicalTransaction = CreateNewPhysicalTransaction()
        End Sub

        Public Sub Commit()
            _physicalTransaction.Commit()
            EndTransaction()
        End Sub

        Public Sub Rollback()
            _physicalTransaction.Rollback()
            EndTransaction()
        End Sub

        Private Sub EndTransaction()
            _physicalTransaction.Dispose()
            _physicalTransaction = Nothing
            If Not KeepConnectionOpen Then CloseConnection()
        End Sub

        ''' <summary>Rolls back a transaction still running and closes the connection.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If IsTransactionInProgress Then Rollback()
            CloseConnection()
        End Sub

        Private Function Execute(Of T)(action As Func(Of IDbCommand, T)) As T
            OpenConnection()
            Try
                Using command As IDbCommand = _connection.CreateCommand()
                    command.Transaction = _physicalTransaction
                    command.CommandTimeout = CommandTimeOut
                    Return action(command)
                End Using
            Finally
                If Not KeepConnectionOpen Then CloseConnection()
            End Try
        End Function

        Private Function ReadRows(fields As EntityFieldsCore, filter As IPredicateExpression, maxNumberOfItemsToReturn As Long) As List(Of Object())
            Dim columns As IFieldPersistenceInfo() = fields.Items.Select(Function(f) PersistenceInfoOf(f)).ToArray()
            Dim engine As DynamicQueryEngineBase = CreateDynamicQueryEngine()
            Return Execute(Function(command)
                               engine.FillSelect(command, columns, filter, maxNumberOfItemsToReturn)
                               Return engine.ReadRows(command, columns)
                           End Function)
        End Function

        ''' <summary>Reads the entity's row by its primary key into its fields, and then the prefetch path. False, and the entity left as it was (IsNew stays True), when there is no such row.</summary>
        Public Function FetchEntity(entityToFetch As IEntity2) As Boolean
            Return FetchEntity(entityToFetch, Nothing)
        End Function

        Public Function FetchEntity(entityToFetch As IEntity2, prefetchPath As IPrefetchPath2) As Boolean
            Dim fields As EntityFieldsCore = DirectCast(entityToFetch.Fields, EntityFieldsCore)
            Dim rows As List(Of Object()) = ReadRows(fields, fields.PrimaryKeyFilter(AddressOf PersistenceInfoOf), 1)
            If rows.Count = 0 Then Return False
            fields.AcceptRow(rows(0))
            entityToFetch.IsNew = False
            FetchPrefetchPath({DirectCast(entityToFetch, EntityBase2)}, prefetchPath)
            Return True
        End Function

        Public Sub FetchEntityCollection(collectionToFill As IEntityCollection2, filterBucket As IRelationPredicateBucket)
            FetchEntityCollection(collectionToFill, filterBucket, 0, Nothing, Nothing)
        End Sub

        Public Sub FetchEntityCollection(collectionToFill As IEntityCollection2, filterBucket As IRelationPredicateBucket, maxNumberOfItemsToReturn As Integer, sortClauses As ISortExpression)
            FetchEntityCollection(collectionToFill, filterBucket, maxNumberOfItemsToReturn, sortClauses, Nothing)
        End Sub

        Public Sub FetchEntityCollection(collectionToFill As IEntityCollection2, filterBucket As IRelationPredicateBucket, prefetchPath As IPrefetchPath2)
            FetchEntityCollection(collectionToFill, filterBucket, 0, Nothing, prefetchPath)
        End Sub

        ''' <summary>
        ''' Adds to the collection the entities its factory makes that match the bucket's filter (all for Nothing),
        ''' at most maxNumberOfItemsToReturn (0 for all), and then the prefetch path. Sort clauses and relations are
        ''' never built by this program and are not used.
        ''' </summary>
        Private Sub FetchEntityCollection(collectionToFill As IEntityCollection2, filterBucket As IRelationPredicateBucket, maxNumberOfItemsToReturn As Integer, sortClauses As ISortExpression, prefetchPath As IPrefetchPath2)
            Dim entities As List(Of EntityBase2) = FetchEntities(collectionToFill.EntityFactoryToUse, If(filterBucket Is Nothing, Nothing, filterBucket.PredicateExpression), maxNumberOfItemsToReturn)
            For Each entity As EntityBase2 In entities
                collectionToFill.Add(entity)
            Next
            FetchPrefetchPath(entities, prefetchPath)
        End Sub

        Private Function FetchEntities(factory As IEntityFactory2, filter As IPredicateExpression, maxNumberOfItemsToReturn As Long) As List(Of EntityBase2)
            InsertPersistenceInfoObjects(filter)
            Dim entities As New List(Of EntityBase2)
            For Each row As Object() In ReadRows(DirectCast(factory.CreateFields(), EntityFieldsCore), filter, maxNumberOfItemsToReturn)
                Dim fields As IEntityFields2 = factory.CreateFields()
                DirectCast(fields, EntityFieldsCore).AcceptRow(row)
                Dim entity As EntityBase2 = DirectCast(factory.Create(fields), EntityBase2)
                entity.IsNew = False
                entities.Add(entity)
            Next
            Return entities
        End Function

        ''' <summary>
        ''' For each element of the path and each fetched entity, fetches the related entities over the element's
        ''' relation and sets them on the entity's member named by the element. Seen from the fetched entity, a
        ''' OneToMany relation finds the entities whose foreign key holds its key, a ManyToOne relation the entity
        ''' whose key its foreign key holds.
        ''' </summary>
        Private Sub FetchPrefetchPath(entities As IEnumerable(Of EntityBase2), prefetchPath As IPrefetchPath2)
            If prefetchPath Is Nothing Then Return
            For Each element As IPrefetchPathElement2 In prefetchPath
                Dim relation As EntityRelation = DirectCast(element.Relation, EntityRelation)
                Dim oneToMany As Boolean = relation.TypeOfRelation = RelationType.OneToMany
                For Each entity As EntityBase2 In entities
                    Dim filter As New PredicateExpression()
                    For i As Integer = 0 To relation.PkFields.Count - 1
                        Dim own As IEntityFieldCore = If(oneToMany, relation.PkFields(i), relation.FkFields(i))
                        Dim other As IEntityFieldCore = If(oneToMany, relation.FkFields(i), relation.PkFields(i))
                        filter.Add(New FieldCompareValuePredicate(other, PersistenceInfoOf(other), ComparisonOperator.Equal, entity.FieldsCore.FieldByName(own.Name).CurrentValue))
                    Next
                    For Each related As EntityBase2 In FetchEntities(element.RetrievalCollection.EntityFactoryToUse, filter, 0)
                        entity.SetRelatedEntityProperty(element.PropertyName, related)
                    Next
                Next
            Next
        End Sub

        ''' <summary>
        ''' INSERT when the entity is new, else UPDATE of its changed fields by primary key; IsNew turns False only
        ''' after the INSERT succeeded. With recurse, the entities it depends on are saved before it and the new or
        ''' changed entities of its member collections after it. With refetchAfterSave its row is read back.
        ''' </summary>
        Public Function SaveEntity(entityToSave As IEntity2, Optional refetchAfterSave As Boolean = False, Optional recurse As Boolean = True) As Boolean
            If Not DirectCast(entityToSave, EntityCore).SaveGraph(recurse, New HashSet(Of EntityCore), AddressOf WriteRow) Then Return False
            If refetchAfterSave Then FetchEntity(entityToSave)
            Return True
        End Function

        Private Function WriteRow(entity As EntityCore) As Boolean
            Dim fields As List(Of IEntityFieldCore) = entity.FieldsCore.FieldsToWrite(Not entity.IsNew)
            If fields.Count = 0 Then Return True
            Dim columns As IFieldPersistenceInfo() = fields.Select(Function(f) PersistenceInfoOf(f)).ToArray()
            Dim values As Object() = fields.Select(Function(f) f.CurrentValue).ToArray()
            Dim engine As DynamicQueryEngineBase = CreateDynamicQueryEngine()
            Return Execute(Function(command)
                               If entity.IsNew Then
                                   engine.FillInsert(command, columns, values)
                               Else
                                   engine.FillUpdate(command, columns, values, entity.FieldsCore.PrimaryKeyFilter(AddressOf PersistenceInfoOf))
                               End If
                               Return command.ExecuteNonQuery() > 0
                           End Function)
        End Function

        ''' <summary>Saves the new or changed entities of the collection; the number saved.</summary>
        Public Function SaveEntityCollection(collectionToSave As IEntityCollection2, refetchSavedEntitiesAfterSave As Boolean, recurse As Boolean) As Integer
            Dim saved As Integer = 0
            For Each entity As EntityBase2 In collectionToSave
                If (entity.IsNew OrElse entity.IsDirty) AndAlso SaveEntity(entity, refetchSavedEntitiesAfterSave, recurse) Then saved += 1
            Next
            Return saved
        End Function

        ''' <summary>DELETE of the entity's row by primary key.</summary>
        Public Function DeleteEntity(entityToDelete As IEntity2) As Boolean
            Dim entity As EntityBase2 = DirectCast(entityToDelete, EntityBase2)
            Dim tableName As String = PersistenceInfoOf(entity.FieldsCore.Items(0)).SourceObjectName
            Dim filter As PredicateExpression = entity.FieldsCore.PrimaryKeyFilter(AddressOf PersistenceInfoOf)
            Dim engine As DynamicQueryEngineBase = CreateDynamicQueryEngine()
            entity.MarkedForDeletion = Execute(Function(command)
                                                   engine.FillDelete(command, tableName, filter)
                                                   Return command.ExecuteNonQuery() > 0
                                               End Function)
            Return entity.MarkedForDeletion
        End Function

        ''' <summary>Deletes the rows of the collection's entities; the number deleted.</summary>
        Public Function DeleteEntityCollection(collectionToDelete As IEntityCollection2) As Integer
            Dim deleted As Integer = 0
            For Each entity As IEntity2 In collectionToDelete
                If DeleteEntity(entity) Then deleted += 1
            Next
            Return deleted
        End Function
    End Class

    ''' <summary>An adapter hosted in a COM+ context; nothing in this program creates one.</summary>
    Public MustInherit Class ComPlusAdapterContextBase
        Implements IComPlusAdapterContext

        Private _adapter As DataAccessAdapterBase

        Protected Sub SetAdapter(adapterToUse As DataAccessAdapterBase)
            _adapter = adapterToUse
        End Sub

        Protected MustOverride Function CreateDatabaseConnection(connectionString As String) As IDbConnection
    End Class

    ''' <summary>Entities to save and to delete together, in one transaction of an adapter.</summary>
    Public Class UnitOfWork2
        Private ReadOnly _toSave As New List(Of IEntity2)
        Private ReadOnly _toDelete As New List(Of IEntity2)

        Public Sub AddForSave(entityToSave As IEntity2)
            _toSave.Add(entityToSave)
        End Sub

        Public Sub AddForDelete(entityToDelete As IEntity2)
            _toDelete.Add(entityToDelete)
        End Sub

        Public Function Commit(adapterToUse As DataAccessAdapterBase) As Integer
            Return Commit(adapterToUse, True)
        End Function

        ''' <summary>
        ''' Saves (recursively) and deletes the entities in a transaction of the adapter; the number of entities
        ''' handled. With autoCommit the transaction is committed, else the caller ends it. On an error it is rolled back.
        ''' </summary>
        Public Function Commit(adapterToUse As DataAccessAdapterBase, autoCommit As Boolean) As Integer
            If Not adapterToUse.IsTransactionInProgress Then adapterToUse.StartTransaction(IsolationLevel.ReadCommitted, "UnitOfWork2")
            Try
                Dim handled As Integer = 0
                For Each entity As IEntity2 In _toSave
                    If adapterToUse.SaveEntity(entity) Then handled += 1
                Next
                For Each entity As IEntity2 In _toDelete
                    If adapterToUse.DeleteEntity(entity) Then handled += 1
                Next
                If autoCommit Then adapterToUse.Commit()
                Return handled
            Catch
                adapterToUse.Rollback()
                Throw
            End Try
        End Function
    End Class

    Public Interface ITypedListLgp2
        Function GetFieldsInfo() As IEntityFields2
        Function GetRelationInfo() As IRelationPredicateBucket
    End Interface

    ''' <summary>A DataTable holding a projection of fields; nothing in this program fetches one.</summary>
    <Serializable()>
    Public MustInherit Class TypedListBase2
        Inherits DataTable

        Public Sub New(tableName As String)
            MyBase.New(tableName)
        End Sub

        Protected Sub New(info As SerializationInfo, context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Property ObeyWeakRelations As Boolean
        Public MustOverride ReadOnly Property Count As Integer
        Protected MustOverride Sub InitClass(obeyWeakRelations As Boolean)

        ' Hooks for the generated code; the base has nothing to add.
        Protected Overridable Sub OnRelationSetBuilt(relations As IRelationCollection)
        End Sub

        Protected Overridable Sub OnResultsetBuilt(fields As IEntityFields2)
        End Sub

        Protected Overridable Sub OnInitialized()
        End Sub
    End Class
End Namespace
