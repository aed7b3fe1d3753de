Imports System.Runtime.Serialization
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.DaoClasses
Imports TigerPM.Data.HelperClasses
Imports TigerPM.Data.EntityClasses

Namespace CollectionClasses
	''' <summary> Collection for storing ProjectEntity instances.</summary>
	<Serializable()> _
	Public Class ProjectCollection
		Inherits EntityCollectionBase(Of TigerPM.Data.EntityClasses.ProjectEntity)
		
		''' <summary>CTor</summary>
		Public Sub New()
			' The default factory makes every entity the collection creates a ProjectEntity.
			MyBase.New(New ProjectEntityFactory())
		End Sub

		''' <summary> CTor</summary>
		''' <param name="initialContents">The initial contents of this collection.</param>
		Public Sub New(ByVal initialContents As System.Collections.Generic.IList(Of TigerPM.Data.EntityClasses.ProjectEntity))
			MyBase.New(New ProjectEntityFactory())
			Me.AddRange(initialContents)
		End Sub

		''' <summary> CTor</summary>
		''' <param name="entityFactoryToUse">The custom factory to use when creating new entity instances. This parameter should be used when you want to have custom initialization or your specific derived entity class used instead of the
		''' factory default created entities.</param>
		Public Sub New(ByVal entityFactoryToUse As SD.LLBLGen.Pro.ORMSupportClasses.IEntityFactory)
			MyBase.New(entityFactoryToUse)
		End Sub

		''' <summary>
		''' Deserialization constructor for the Serializable class; without it the base class cannot
		''' rebuild the collection from the stored data.
		''' </summary>
		Protected Sub New (ByVal info As SerializationInfo, ByVal context As StreamingContext)
			MyBase.New(info, context)
		End Sub	


		''' <summary> Gets a resultset based on a number of criteria, as a resultset, using paging. Paging parameters have to be specified. The sort clauses are optional and can be NULL. Overload using a SortExpression.</summary>
		''' <param name="selectFilter">Predicate to use for the where clause of the query.</param>
		''' <param name="maxNumberOfItemsToReturn">Maximum number of items to return with this call. Use 0 to return all items which meet the filter requirements, otherwise the specified value is the maximum set to be returned. The
		''' max amount of items which can be returned is Int64.MaxValue.</param>
		''' <param name="sortClauses">ISortExpression object which defines the sort to apply on the query, or Null if not applicable.</param>		
		Public Shared Function GetMultiAsDataTable(ByVal selectFilter As SD.LLBLGen.Pro.ORMSupportClasses.IPredicate, ByVal maxNumberOfItemsToReturn As Long, ByVal sortClauses As SD.LLBLGen.Pro.ORMSupportClasses.ISortExpression) As DataTable
			' Page number and page size 0 turn paging off; a row limit of 0 returns every matching
			' row.
			Return TigerPM.Data.CollectionClasses.ProjectCollection.GetMultiAsDataTable(selectFilter, maxNumberOfItemsToReturn, sortClauses, Nothing, 0, 0)
		End Function

		''' <summary> Gets a resultset based on a number of criteria, as a resultset, using paging. Paging parameters have to be specified. The relations and sort clauses are optional and can be NULL. Overload using a SortExpression.</summary>
		''' <param name="selectFilter">Predicate to use for the where clause of the query.</param>
		''' <param name="maxNumberOfItemsToReturn">Maximum number of items to return with this call. Use 0 to return all items which meet the filter requirements, otherwise the specified value is the maximum set to be returned. The
		''' max amount of items which can be returned is Int64.MaxValue.</param>
		''' <param name="sortClauses">ISortExpression object which defines the sort to apply on the query, or Null if not applicable.</param>
		''' <param name="relations">RelationCollection instance which contains the required relations for the query, or Null if not applicable.</param>
		Public Shared Function GetMultiAsDataTable(ByVal selectFilter As SD.LLBLGen.Pro.ORMSupportClasses.IPredicate, ByVal maxNumberOfItemsToReturn As Long, ByVal sortClauses As SD.LLBLGen.Pro.ORMSupportClasses.ISortExpression, ByVal relations As SD.LLBLGen.Pro.ORMSupportClasses.IRelationCollection) As DataTable
			' Same as the shorter overload but with joins, so the filter and sort may use fields
			' of related entities.
			Return TigerPM.Data.CollectionClasses.ProjectCollection.GetMultiAsDataTable(selectFilter, maxNumberOfItemsToReturn, sortClauses, relations, 0, 0)
		End Function
		
		''' <summary> Gets a resultset based on a number of criteria, as a resultset, using paging. Paging parameters have to be specified. The relations and sort clauses are optional and can be NULL. Overload using a pageNumber and pageSize instead of a
		''' IPagingMarker.</summary>
		''' <param name="selectFilter">Predicate to use for the where clause of the query.</param>
		''' <param name="maxNumberOfItemsToReturn">Maximum number of items to return with this call. Use 0 to return all items which meet the filter requirements, otherwise the specified value is the maximum set to be returned. The
		''' max amount of items which can be returned is Int64.MaxValue.</param>
		''' <param name="sortClauses">ISortExpression object which defines the sort to apply on the query, or Null if not applicable.</param>
		''' <param name="relations">RelationCollection instance which contains the required relations for the query, or Null if not applicable.</param>
		''' <param name="pageNumber">Number of the page to fetch. 1 Based.</param>
		''' <param name="pageSize">Page size of the page to fetch.</param>
		Public Shared Function GetMultiAsDataTable(ByVal selectFilter As SD.LLBLGen.Pro.ORMSupportClasses.IPredicate, ByVal maxNumberOfItemsToReturn As Long, ByVal sortClauses As SD.LLBLGen.Pro.ORMSupportClasses.ISortExpression, ByVal relations As SD.LLBLGen.Pro.ORMSupportClasses.IRelationCollection, ByVal pageNumber As Integer, ByVal pageSize As Integer) As DataTable
			' Being Shared, this method has no collection transaction, so the query runs outside
			' any transaction a collection instance holds.
			Dim dao As TigerPM.Data.DaoClasses.ProjectDAO = DAOFactory.CreateProjectDAO()		
			' The DAO takes the arguments in a different order (max, sort, filter, relations,
			' page, size), so keep them positional with care when editing.
			return dao.GetMultiAsDataTable(maxNumberOfItemsToReturn, sortClauses, selectFilter, relations, pageNumber, pageSize)
		End function
	
		''' <summary> Retrieve a scalar value from the persistent storage. Overload.</summary>
		''' <param name="fieldIndex">FieldIndex object directly pointing to the field for an element in the ProjectEntity.</param>
		''' <param name="aggregateToApply">The aggregate function to apply to the specified field.</param>
		Public Function GetScalar(ByVal fieldIndex As ProjectFieldIndex, ByVal aggregateToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction) As Object
			' With no filter, relations or grouping, the aggregate covers every row of the table.
			Return Me.GetScalar(fieldIndex, Nothing, aggregateToApply, Nothing, Nothing, Nothing)
		End Function

		''' <summary> Retrieve a scalar value from the persistent storage. Overload.</summary>
		''' <param name="fieldIndex">FieldIndex object directly pointing to the field for an element in the ProjectEntity.</param>
		''' <param name="expressionToExecute">Expression (e.g. field) to execute the aggregate function on.</param>
		''' <param name="aggregateToApply">The aggregate function to apply to the specified field.</param>
		Public Function GetScalar(ByVal fieldIndex As ProjectFieldIndex, ByVal expressionToExecute As SD.LLBLGen.Pro.ORMSupportClasses.IExpression, ByVal aggregateToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction) As Object
			Return Me.GetScalar(fieldIndex, expressionToExecute, aggregateToApply, Nothing, Nothing, Nothing)
		End Function

		''' <summary> Retrieve a scalar value from the persistent storage. Overload.</summary>
		''' <param name="fieldIndex">FieldIndex object directly pointing to the field for an element in the ProjectEntity.</param>
		''' <param name="expressionToExecute">Expression (e.g. field) to execute the aggregate function on.</param>
		''' <param name="aggregateToApply">The aggregate function to apply to the specified field.</param>
		''' <param name="Filter">Extra filter to limit the resultset.</param>
		Public Function GetScalar(ByVal fieldIndex As ProjectFieldIndex, ByVal expressionToExecute As SD.LLBLGen.Pro.ORMSupportClasses.IExpression, ByVal aggregateToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction, ByVal Filter As SD.LLBLGen.Pro.ORMSupportClasses.IPredicate) As Object
			Return Me.GetScalar(fieldIndex, expressionToExecute, aggregateToApply, Filter, Nothing, Nothing)
		End Function

		''' <summary> Retrieve a scalar value from the persistent storage. Overload.</summary>
		''' <param name="fieldIndex">FieldIndex object directly pointing to the field for an element in the ProjectEntity.</param>
		''' <param name="expressionToExecute">Expression (e.g. field) to execute the aggregate function on.</param>
		''' <param name="aggregateToApply">The aggregate function to apply to the specified field.</param>
		''' <param name="Filter">Extra filter to limit the resultset.</param>
		''' <param name="groupByClause">Group by clause to apply.</param>
		Public Function GetScalar(ByVal fieldIndex As ProjectFieldIndex, ByVal expressionToExecute As SD.LLBLGen.Pro.ORMSupportClasses.IExpression, ByVal aggregateToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction, ByVal Filter As SD.LLBLGen.Pro.ORMSupportClasses.IPredicate, ByVal groupByClause As SD.LLBLGen.Pro.ORMSupportClasses.IGroupByCollection) As Object
			' No relations are passed, so the filter and the grouping can only use fields that
			' need no join.
			Return Me.GetScalar(fieldIndex, expressionToExecute, aggregateToApply, Filter, Nothing, groupByClause)
		End Function

		''' <summary> Retrieve a scalar value from the persistent storage.</summary>
		''' <param name="fieldIndex">FieldIndex object directly pointing to the field for an element in the ProjectEntity.</param>
		''' <param name="expressionToExecute">Expression (e.g. field) to execute the aggregate function on. Can be set to null.</param>
		''' <param name="Filter">Extra filter to limit the resultset.</param>
		''' <param name="relations">Specifies the relations to walk for the filter and aggregate selection.</param>
		''' <param name="groupByClause">Group by clause to apply.</param>
		''' <param name="aggregateToApply">The aggregate function to apply to the specified field. If left to AggregateFunction.None, it will check fieldIndex.AggregateFunctionToApply (if set). If that's not set (it's AggregateFunction.None), it will
		''' select the field without an aggregate function.</param>
		''' <remarks>Only rows fitting the filter will be taken into account.</remarks>
		Public Overridable Function GetScalar(ByVal fieldIndex As ProjectFieldIndex, ByVal expressionToExecute As SD.LLBLGen.Pro.ORMSupportClasses.IExpression, ByVal aggregateToApply As SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction, ByVal Filter As SD.LLBLGen.Pro.ORMSupportClasses.IPredicate, ByVal relations As SD.LLBLGen.Pro.ORMSupportClasses.IRelationCollection, ByVal groupByClause As SD.LLBLGen.Pro.ORMSupportClasses.IGroupByCollection) As Object
			' Exactly one field is projected, so the query returns a single column and slot 0 is
			' the only one to fill.
			Dim entityFields As SD.LLBLGen.Pro.ORMSupportClasses.IEntityFields = New SD.LLBLGen.Pro.ORMSupportClasses.EntityFields(1)
			entityFields(0) = EntityFieldFactory.Create(fieldIndex)
			' The field's own expression is replaced only when it has none or when the caller
			' passes one, so a Nothing argument never clears a preset expression. Example: preset
			' E with argument Nothing keeps E; preset E with argument F uses F.
			if entityFields(0).ExpressionToApply Is Nothing OrElse expressionToExecute IsNot Nothing then  entityFields(0).ExpressionToApply = expressionToExecute
			' Same rule for the aggregate: a caller's None keeps the field's preset aggregate, and
			' only None on both sides selects the plain column. Example: preset Sum with argument
			' None gives Sum; preset Sum with argument Count gives Count.
			if (entityFields(0).AggregateFunctionToApply = SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction.None OrElse aggregateToApply <> SD.LLBLGen.Pro.ORMSupportClasses.AggregateFunction.None) then  entityFields(0).AggregateFunctionToApply = aggregateToApply
			Dim dao As TigerPM.Data.DaoClasses.ProjectDAO = DAOFactory.CreateProjectDAO()
			' The collection's transaction is passed along so the scalar query runs in the same
			' transaction when the collection takes part in one.
			Return dao.GetScalar(entityFields, MyBase.Transaction, Filter, relations, groupByClause)
		End function

		''' <summary>Creates a new DAO instance so code which is in the base collection class can use the proper DAO instance</summary>
		''' <returns>Requested DAO instance</returns>
		Protected Overrides Function CreateDAOInstance() As SD.LLBLGen.Pro.ORMSupportClasses.IDao
			' The base class asks for its DAO here, so returning a DAO for another entity would
			' make inherited fetches and saves target the wrong table.
			Return DAOFactory.CreateProjectDAO()
		End Function

		''' <summary>Creates a new Transaction object</summary>
		''' <param name="levelOfIsolation">The level of isolation.</param>
		''' <param name="name">The name.</param>
		''' <returns>a new transaction object</returns>
		Protected Overrides Function CreateTransaction(ByVal levelOfIsolation As System.Data.IsolationLevel, ByVal name As String) As SD.LLBLGen.Pro.ORMSupportClasses.ITransaction
			' Transactions started from this collection use the application's own Transaction
			' class.
			Return New TigerPM.Data.HelperClasses.Transaction(levelOfIsolation, name)
		End Function

	End Class
End Namespace
