Imports System.Data.Common
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.EntityClasses


Namespace DaoClasses
	''' <summary>DAO class for the Project table. All real work is done by methods in the base class, DaoBase.</summary>
	Public Class ProjectDAO : Inherits DaoBase

		''' <summary>Creates a new ProjectDAO instance</summary>
		public Sub New()
			' Binds this DAO to the Firebird query engine with no inheritance hierarchy; the
			' entity name and the factory must both refer to Project, or the queries and the
			' created instances will not match.
			MyBase.New(TigerPM.Data.HelperClasses.InheritanceInfoProviderSingleton.GetInstance(), New SD.LLBLGen.Pro.DQE.Firebird.DynamicQueryEngine(), SD.LLBLGen.Pro.ORMSupportClasses.InheritanceHierarchyType.None, "ProjectEntity", new TigerPM.Data.FactoryClasses.ProjectEntityFactory())
		End Sub

		''' <summary> Creates a new ProjectDAO instance with the DQE to use</summary>
		''' <param name="inheritanceInfoProviderToUse">Inheritance info provider instance to use.</param>
		''' <param name="dqeToUse">Dynamic query engine instance to use.</param>
		''' <param name="typeOfInheritance">Type of inheritance hierarchy this DAO instance has to consider.</param>
		''' <param name="entityName">Name of the related entity.</param>
		''' <param name="entityFactoryToUse">Factory to use for construction of new entity instances.</param>
		Friend Sub New(ByVal inheritanceInfoProviderToUse as SD.LLBLGen.Pro.ORMSupportClasses.IInheritanceInfoProvider, ByVal dqeToUse as SD.LLBLGen.Pro.ORMSupportClasses.DynamicQueryEngineBase, ByVal typeOfInheritance as SD.LLBLGen.Pro.ORMSupportClasses.InheritanceHierarchyType, ByVal entityName as System.String, ByVal entityFactoryToUse as SD.LLBLGen.Pro.ORMSupportClasses.IEntityFactory)
			' Friend, so only code in this assembly can supply another query engine, inheritance
			' provider or factory.
			MyBase.New(inheritanceInfoProviderToUse, dqeToUse, typeOfInheritance, entityName, entityFactoryToUse)
		End Sub


		''' <summary> Retrieves, as a DataTable object, a set of entity projections on the datasource defined in the DQE. A projection of 1 or more fields or function calls are retrieved, and returned in
		''' a resultset defined by the passed in parameters (e.g. sort clauses).</summary>
		''' <param name="maxNumberOfItemsToReturn">The maximum number of items to return with this retrieval query.</param>
		''' <param name="sortClauses">The order by specifications for the sorting, ready to use in a SortExpression instance. If not present, resultset is returned in random order (actually, in the order
		''' the db happens to return).</param>
		''' <param name="selectFilter">Predicate expression used to define a filter.</param>
		''' <param name="relations">The set of relations which have to be used to execute this query.</param>
		''' <param name="pageNumber">Number of the page to fetch. 1 Based. 0 for all.</param>
		''' <param name="pageSize">Page size of the page to fetch. 0 for all.</param>
		''' <remarks>DB Should support selects with paging for this overload to work</remarks>
		''' <remarks>It will apply the filter in selectFilter to produce a resultset wherein all rows match the filter.</remarks>
		Public Overridable Function GetMultiAsDataTable(ByVal maxNumberOfItemsToReturn As Long, ByVal sortClauses as SD.LLBLGen.Pro.ORMSupportClasses.ISortExpression, ByVal selectFilter as SD.LLBLGen.Pro.ORMSupportClasses.IPredicate, ByVal relations as SD.LLBLGen.Pro.ORMSupportClasses.IRelationCollection, ByVal pageNumber As Integer, ByVal pageSize As Integer) As DataTable
			' Page number and page size 0 return all rows without paging, and a row limit of 0
			' returns every row that matches the filter.
			return MyBase.PerformGetMultiAsDataTableAction(maxNumberOfItemsToReturn, sortClauses, selectFilter, relations, pageNumber, pageSize)
		End Function


		''' <summary>Determines the connection to use for the actioncode which has to be executed</summary>
		''' <param name="transactionToUse">The transaction to use.</param>
		''' <returns>The IDbConnection object to use</returns>
		Protected Overrides Function DetermineConnectionToUse(ByVal transactionToUse As SD.LLBLGen.Pro.ORMSupportClasses.ITransaction) as IDbConnection
			' The connection comes from DbUtils, so this DAO follows the connection setup held
			' there rather than one of its own.
			return TigerPM.Data.HelperClasses.DbUtils.DetermineConnectionToUse(transactionToUse)
		End Function

		''' <summary>Creates and returns a Firebird specific data adapter</summary>
		''' <returns>A DbDataAdapter, appropriate for this DAO class</returns>
		Protected Overrides Function CreateDataAdapter() As DbDataAdapter
			' The adapter also comes from DbUtils, so it matches the Firebird connection this DAO
			' uses.
			return TigerPM.Data.HelperClasses.DbUtils.CreateDataAdapter()
		End Function
		
	End Class
	
End Namespace
