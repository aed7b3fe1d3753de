Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports SD.LLBLGen.Pro.DQE.Firebird
Imports TigerPM.Data.DaoClasses
Imports TigerPM.Data.EntityClasses
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses
Imports TigerPM.Data.RelationClasses

Namespace DaoClasses
	''' <summary>Generic DAO routines for entity 'Projecttask'. DAO classes are used to 
	''' execute queries with as target a single table, for example SELECT with complex filters. It's not necessarily a one-on-one mapping 
	''' with a single table as a Projecttask can be persisted to more than one table.</summary>
	Public Class ProjecttaskDAO
		Inherits DaoBase

		''' <summary> CTor</summary>
		Public Sub New()
			' Wires the Firebird query engine with no inheritance hierarchy, so every query
			' targets the single projecttask entity built by ProjecttaskEntityFactory.
			MyBase.New(InheritanceInfoProviderSingleton.GetInstance(), New DynamicQueryEngine(), InheritanceHierarchyType.None, "ProjecttaskEntity", New ProjecttaskEntityFactory())
		End Sub

		''' <summary> CTor</summary>
		''' <param name="inheritanceInfoProviderToUse">The inheritance info provider to use.</param>
		''' <param name="dqeToUse">The dynamic query engine to use.</param>
		''' <param name="typeOfInheritance">The type of inheritance.</param>
		''' <param name="entityName">Name of the entity.</param>
		''' <param name="entityFactory">The entity factory.</param>
		Friend Sub New(ByVal inheritanceInfoProviderToUse As IInheritanceInfoProvider, ByVal dqeToUse As DynamicQueryEngineBase, ByVal typeOfInheritance As InheritanceHierarchyType, ByVal entityName As String, ByVal entityFactory As IEntityFactory)
			MyBase.New(inheritanceInfoProviderToUse, dqeToUse, typeOfInheritance, entityName, entityFactory)
		End Sub

		''' <summary> Retrieves in the calling ProjecttaskCollection object all Projecttask objects which are related via a relation of type 'FK_projecttask_project' with the passed in Project object</summary>
		''' <param name="containingTransaction">The transaction in the context of which this action is performed. Can be Nothing if this action is not performed in a transaction.</param>
		''' <param name="collectionToFill">The ProjecttaskCollection object to fill with the entities retrieved.</param>
		''' <param name="maxNumberOfItemsToReturn">The maximum number of items to return with this retrieval query.</param>
		''' <param name="sortClauses">The order by specifications for the sorting of the resultset returned, in an ISortExpression object. If Nothing, no sorting is performed</param>
		''' <param name="entityFactoryToUse">The entity factory to use for the fields in the resultset</param>
		''' <param name="Filter">Optional Predicate. Defines a filter condition which is predicated over the entities to retrieve. Entities which do not match the filter are not returned. Is separate from the relation filters which are specified in the entity instance passed. Can be Nothing.</param>
		''' <param name="projectInstance">Infrastructure class. Entity instance which is used as a filter, by linking this entity to the related entity of type 'Projecttask' via the relation of type 'FK_projecttask_project', to retrieve projecttaskrelated projecttasks which are mapped onto projectinstance.</param>
		''' <param name="pageNumber">Page number to retrieve, when using paging. Can be left to 0 for the first page, paging commences with page 1. This is ignored when not using paged fetches.</param>
		''' <param name="pageSize">The page size, when using paging. This is ignored when not using paged fetches.</param>
		''' <returns>True if succeeded, false otherwise.</returns>
		Public Overloads Function GetMulti(ByVal containingTransaction As ITransaction, ByVal collectionToFill As IEntityCollection, ByVal maxNumberOfItemsToReturn As Int64, ByVal sortClauses As ISortExpression, ByVal entityFactoryToUse As IEntityFactory, ByVal Filter As IPredicateExpression, ByVal projectInstance As IEntity, ByVal pageNumber As Integer, ByVal pageSize As Integer) As Boolean
			
			' The caller's factory is stored on the base DAO before the fetch, so the entities
			' placed into collectionToFill are created by it.
			MyBase.EntityFactoryToUse = entityFactoryToUse
			' A fresh fields object supplies the field references that the foreign-key predicate
			' is built on.
			Dim fieldsToReturn As IEntityFields = EntityFieldsFactory.CreateEntityFieldsObject(EntityType.ProjecttaskEntity)
			Dim filtersToUse as IPredicateExpression
			' No relations and no prefetch path are used, so no JOIN is generated and only
			' projecttask rows are read.
			Dim relationsToUse As IRelationCollection = Nothing
			Dim prefetchPathToUse As IPrefetchPath = Nothing

			' When projectInstance is Nothing the filter has no predicates, so tasks of every
			' project are eligible.
			filtersToUse = CreateFilterUsingForeignKeys(projectInstance, fieldsToReturn)

			' The caller's Filter is ANDed with the project match, so it can only narrow the
			' result, never widen it.
			If Filter IsNot Nothing Then
				filtersToUse.AddWithAnd(Filter)
			End If

			' Paging arguments pass through unchanged; pageNumber 0 and 1 both mean the first
			' page.
			Return MyBase.PerformGetMultiAction(containingTransaction, collectionToFill, maxNumberOfItemsToReturn, sortClauses, filtersToUse, relationsToUse, prefetchPathToUse, Nothing, pageNumber, pageSize)
		End Function

		''' <summary> Creates a new dataset containing 1 table and fills it with the data retrieved using the passed in parameters.</summary>
		''' <param name="maxNumberOfItemsToReturn">The maximum number of items to return with this retrieval query. This parameter should be used with paging, to make sure
		''' your query should return only the number of items to display on screen. The first page starts at page number 1, and not 0.</param>
		''' <param name="sortClauses">The order by specifications for the sorting of the resultset returned, in an ISortExpression object. If Nothing, no sorting is performed</param>
		''' <param name="selectFilter">The filter to apply to the resultset i.e. the WHERE clause</param>
		''' <param name="relations">RelationCollection with the relations to walk to create the JOINs.</param>
		''' <param name="pageNumber">Page number to retrieve, when using paging. Can be left to 0 for the first page, paging commences with page 1. This is ignored when not using paged fetches.</param>
		''' <param name="pageSize">The page size, when using paging. This is ignored when not using paged fetches.</param>
		''' <returns>A filled DataTable.</returns>
		''' <remarks>Uses DaoBase.PerformGetMultiAsDataTableAction() to perform the actual work.</remarks>
		Public Overridable Overloads Function GetMultiAsDataTable(ByVal maxNumberOfItemsToReturn As Int64, ByVal sortClauses As ISortExpression, ByVal selectFilter As IPredicate, ByVal relations As IRelationCollection, ByVal pageNumber As Integer, ByVal pageSize As Integer) As DataTable
			' All arguments pass through unchanged; the filter and relations come entirely from
			' the caller.
			Return MyBase.PerformGetMultiAsDataTableAction(maxNumberOfItemsToReturn, sortClauses, selectFilter, relations, pageNumber, pageSize)
		End Function

		''' <summary> Deletes from the persistent storage all entities of type 'Projecttask' which are related via a relation of type 'FK_projecttask_project' with the passed in Project object</summary>
		''' <param name="containingTransaction">The transaction in the context of which this action is performed. Can be Nothing if this action is not performed in a transaction.</param>
		''' <param name="projectInstance">Infrastructure class. Entity instance which is used as a filter, by linking this entity to the related entity of type 'Projecttask' via the relation of type 'FK_projecttask_project', to delete projecttaskrelated projecttasks which are mapped onto projectinstance.</param>
		''' <returns>The amount of deleted entities. </returns>
		Public Overloads Function DeleteMulti(ByVal containingTransaction As ITransaction, ByVal projectInstance As IEntity) As Integer
			Dim filtersToUse As IPredicateExpression
			Dim fieldsToReturn As IEntityFields = EntityFieldsFactory.CreateEntityFieldsObject(EntityType.ProjecttaskEntity)

			' Passing Nothing for projectInstance gives a filter with no predicates, so the delete
			' has no project restriction.
			filtersToUse = CreateFilterUsingForeignKeys(projectInstance, fieldsToReturn)

			Return MyBase.DeleteMulti(containingTransaction, filtersToUse)
		End Function

		''' <summary>Updates in the persistent storage all entities which are related via a relation of type 'FK_projecttask_project' with the passed in Project object.</summary>
		''' <param name="entityWithNewValues">Entity with the new values for the entities to update.</param>
		''' <param name="containingTransaction">The transaction in the context of which this action is performed. Can be Nothing if this action is not performed in a transaction.</param>
		''' <param name="projectInstance">Infrastructure class. Entity instance which is used as a filter, by linking this entity to the related entity of type 'Projecttask' via the relation of type 'FK_projecttask_project', to update projecttaskrelated projecttasks which are mapped onto projectinstance.</param>
		''' <returns>The amount of updated entities. </returns>
		Public Overloads Function UpdateMulti(ByVal entityWithNewValues As IEntity, ByVal containingTransaction As ITransaction, ByVal projectInstance As IEntity) As Integer
			Dim fieldsToReturn As IEntityFields = EntityFieldsFactory.CreateEntityFieldsObject(EntityType.ProjecttaskEntity)
			' As with DeleteMulti, a Nothing projectInstance gives a filter with no predicates, so
			' the update has no project restriction.
			Dim filtersToUse As IPredicateExpression = CreateFilterUsingForeignKeys(projectInstance, fieldsToReturn)

			Return MyBase.UpdateMulti(entityWithNewValues, containingTransaction, filtersToUse)
		End Function


		''' <summary>Determines the connection to use based on the TransactionToUse given. If DetermineConnectionToUse is overridden in a derived class it will look like this:
		'''			Return TigerPM.Data.HelperClasses.DbUtils.DetermineConnectionToUse(transactionToUse)
		'''		</summary>
		''' <param name="transactionToUse">the transaction to use</param>
		''' <returns>the connection to use for the gives transaction</returns>
		''' <remarks>This method should only be used by classes which derive from DaoBase.</remarks>
		Protected Overrides Function DetermineConnectionToUse(ByVal transactionToUse As ITransaction) As IDbConnection
			' Connection lookup is delegated to DbUtils, so this DAO and TypedListDAO resolve
			' connections the same way.
			Return DbUtils.DetermineConnectionToUse(transactionToUse)
		End Function


		''' <summary> Creates a Data Adapter to be used.</summary>
		''' <returns>The data adapter to use</returns>
		''' <remarks>This method should only be used by classes which derive from DaoBase.</remarks>
		Protected Overrides Function CreateDataAdapter() As DbDataAdapter
			' Adapter creation is delegated to DbUtils for the same reason as the connection
			' lookup.
			Return DbUtils.CreateDataAdapter()
		End Function

		''' <summary>Creates the filter using foreign keys.</summary>
		''' <param name="projectInstance">The project entity to filter on</param>
		''' <param name="fieldsToReturn">The fields to return.</param>
		''' <returns>The filter</returns>
		Private Function CreateFilterUsingForeignKeys(ByVal projectInstance As IEntity, ByVal fieldsToReturn As IEntityFields) As IPredicateExpression
			Dim filtersToUse As IPredicateExpression

			' A new expression is always returned, never Nothing, so callers can call AddWithAnd
			' on it without a null check.
			filtersToUse = New PredicateExpression()
			If projectInstance IsNot Nothing Then
				' The task's Projectid field is compared with the project's key. The CType throws
				' InvalidCastException if projectInstance is not a ProjectEntity.
				filtersToUse.Add(New FieldCompareValuePredicate(fieldsToReturn(CInt(ProjecttaskFieldIndex.Projectid)), ComparisonOperator.Equal, CType(projectInstance, ProjectEntity).Projectid))
			End If

			Return filtersToUse
		End Function

	End Class

End Namespace
