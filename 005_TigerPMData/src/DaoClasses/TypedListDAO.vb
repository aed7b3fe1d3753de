Imports System
Imports System.Data
Imports System.Data.Common
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports SD.LLBLGen.Pro.DQE.Firebird
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses
Imports TigerPM.Data.TypedListClasses
Imports TigerPM.Data.DaoClasses


Namespace DaoClasses
	''' <summary>DAO class specially made for the execution of typed lists for the retrieval of projections of data. As typed list queries don't target a single entity,
	''' a DAO class for a typed list is created into this general DaoClass. The Dao class contains routines to execute the queries to fetch
	''' the projected data into the typed list's datatable instance.</summary>
	Public Class TypedListDAO
		Inherits DaoBase

		''' <summary> CTor</summary>
		Public Sub New()
			' The entity name is empty and there is no factory, because a typed list projects
			' fields from several entities and this DAO is not bound to any one entity type.
			MyBase.New(InheritanceInfoProviderSingleton.GetInstance(), New DynamicQueryEngine(), InheritanceHierarchyType.None, String.Empty, Nothing)
		End Sub

		''' <summary>Retrieves a DataTable with the data projected by a typed list.</summary>
		''' <param name="fieldsToReturn">Fields to return in the projection.</param>
		''' <param name="tableToFill">DataTable to fill. If empty, the resultset need not be updated in the table, otherwise all resultset rows which can't be found in the passed in 
		''' table will be added in the collection of rows</param>
		''' <param name="maxNumberOfItemsToReturn">The maximum number of items to return with this retrieval query.</param>
		''' <param name="sortClauses">The order by specifications for the sorting of the resultset returned, in an ISortExpression object. If Nothing, no sorting is performed</param>
		''' <param name="selectFilter">The select filter to apply to the query, i.e. the WHERE clause.
		''' </param>
		''' <param name="relations">RelationCollection with the relations to walk to create the JOINs.</param>
		''' <param name="allowDuplicates">If set to false, the actual query will be decorated with a DISTINCT keyword, otherwise the query will be executed without the DISTINCT keyword.</param>
		''' <param name="groupByClause">GroupBy collection, which contains the expressions to group on, to aggregate column values. Is only allowed if typed list has aggregates. Can be null/Nothing if not necessary. The expression object will not be processed.</param>
		''' <param name="transactionToUse">Transaction object to use for executing this action, or Nothing if the action shouldn't use a transaction.
		''' </param>
		''' <param name="pageNumber">Page number to retrieve, when using paging. Can be left to 0 for the first page, paging commences with page 1. This is ignored when not using paged fetches.</param>
		''' <param name="pageSize">The page size, when using paging. This is ignored when not using paged fetches.</param>
		''' <returns>Return True if succeeded, False otherwise.</returns>
		Public Overloads Function GetMultiAsDataTable(ByVal fieldsToReturn As IEntityFields, ByVal tableToFill As DataTable, ByVal maxNumberOfItemsToReturn As Int64, ByVal sortClauses As ISortExpression, ByVal selectFilter As IPredicate, ByVal relations As IRelationCollection, ByVal allowDuplicates As Boolean, ByVal groupByClause As IGroupByCollection, ByVal transactionToUse As ITransaction, ByVal pageNumber As Integer, ByVal pageSize As Integer) As Boolean
			' Every argument passes straight through. Rows go into tableToFill, and
			' allowDuplicates False adds DISTINCT. groupByClause may be Nothing, and pageNumber 0
			' and 1 both fetch the first page.
			Return MyBase.PerformGetMultiAsDataTableAction(fieldsToReturn, tableToFill, maxNumberOfItemsToReturn, sortClauses, selectFilter, relations, allowDuplicates, groupByClause, transactionToUse, pageNumber, pageSize)
		End Function


		''' <summary>Determines the connection to use based on the TransactionToUse given. If DetermineConnectionToUse is overridden in a derived class it will look like this:
		'''			Return TigerPM.Data.HelperClasses.DbUtils.DetermineConnectionToUse(transactionToUse)
		'''		</summary>
		''' <param name="transactionToUse">the transaction to use</param>
		''' <returns>the connection to use for the gives transaction</returns>
		''' <remarks>This method should only be used by classes which derive from DaoBase.</remarks>
		Protected Overrides Function DetermineConnectionToUse(ByVal transactionToUse As ITransaction) As IDbConnection
			' This matches ProjecttaskDAO, so typed-list queries take part in the same transaction
			' handling as entity queries.
			Return DbUtils.DetermineConnectionToUse(transactionToUse)
		End Function


		''' <summary>Creates the a Data Adapter to be used</summary>
		''' <returns>The data adapter to use</returns>
		''' <remarks>This method should only be used by classes which derive from DaoBase.</remarks>
		Protected Overrides Function CreateDataAdapter() As DbDataAdapter
			' Adapter creation is shared with ProjecttaskDAO through DbUtils.
			Return DbUtils.CreateDataAdapter()
		End Function

	End Class

End Namespace
