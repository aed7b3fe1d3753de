Imports FirebirdSql.Data.FirebirdClient
Imports System.Data.Common
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System.Data
Imports AlneLio.Rebrander.Data.DatabaseSpecific
Imports SD.LLBLGen.Pro.DQE.Firebird

Namespace DatabaseSpecific

	Public Class DataAccessAdapter 
		Inherits DataAccessAdapterBase


		''' <summary>
		''' This field is shared and writable. It is read each time a constructor without a
		''' connection string runs, so set it before creating adapters. A change affects every later
		''' adapter in the process.
		''' </summary>
		Public shared ConnectionStringKeyName As String = "Main.ConnectionString"

		#Region "Constructors"

		'''<summary>CTor. Using this ctor will result in the adapter using the connectionstring stored in the configurationfile.<br/><b>Be sure that ConnectionStringKeyName is set to the key value in the config file which contains the value to use.</b></summary>
		Public Sub New()
			' All adapters share the one mapping provider from PersistenceInfoProviderSingleton.
			MyBase.New(PersistenceInfoProviderSingleton.GetInstance())
			InitClass(ReadConnectionStringFromConfig(), false)
		End Sub


		''' <summary>CTor for ServicedComponent / Enterprise/ComPlus usage.</summary>
		Public Sub New(comPlusContextHost As IComPlusAdapterContext)
			MyBase.New(comPlusContextHost, PersistenceInfoProviderSingleton.GetInstance())		
			InitClass(ReadConnectionStringFromConfig(), false)
		End Sub


		''' <summary>CTor for ServicedComponent / Enterprise/ComPlus usage. Most times, the connectionstring for the host component (i.e. the comPlusContextHost) is hardcoded, so it's not loaded from
		''' a configuration file.</summary>
		Public Sub New(comPlusContextHost As IComPlusAdapterContext, connectionString As String)
			MyBase.New(comPlusContextHost, PersistenceInfoProviderSingleton.GetInstance())		
			InitClass(connectionString, false)
		End Sub


		''' <summary>CTor. Uses the connectionstring stored in the configurationfile.</summary>
		''' <param name="keepConnectionOpen">When true, the connection to the database is not closed after a database action.</param>
		Public Sub New(keepConnectionOpen As Boolean)
			MyBase.New(PersistenceInfoProviderSingleton.GetInstance())
			InitClass(ReadConnectionStringFromConfig(), keepConnectionOpen)
		End Sub


		''' <summary>CTor</summary>
		''' <param name="connectionString">The connection string to use by the adapter.</param>
		Public Sub New(connectionString As String)
			MyBase.New(PersistenceInfoProviderSingleton.GetInstance())
			InitClass(connectionString, false)
		End Sub


		''' <summary>CTor</summary>
		''' <param name="connectionString">The connection string to use by the adapter.</param>
		''' <param name="keepConnectionOpen">When true, the connection to the database is not closed after a database action.</param>
		Public Sub New(connectionString As String, keepConnectionOpen As Boolean)
			MyBase.New(PersistenceInfoProviderSingleton.GetInstance())
			InitClass(connectionString, keepConnectionOpen)
		End Sub

		#End Region


		#Region "Retrieval Stored Procedure called"


		''' <summary>Method which will call to an action stored procedure.</summary>
		''' <param name="storedProcedureToCall">Name of the procedure to call.</param>
		''' <param name="parameters">Parameters to use during the execute of the procedure.</param>
		''' <returns>The number of affected rows.</returns>
		Public Overridable Function CallActionStoredProcedure(storedProcedureToCall As String, parameters() As FbParameter) As Integer
			' This is only a starting value. If ExecuteNonQuery throws, the exception propagates
			' after the Finally block, so -1 comes back only when the provider itself reports it.
			Dim toReturn As Integer = -1

			' create a command.
			Dim command As New FbCommand( storedProcedureToCall)
			command.Connection = DirectCast(Me.GetActiveConnection(), FbConnection)

			' Joining the adapter's running transaction makes the procedure commit or roll back
			' with the other work on this adapter.
			If Me.IsTransactionInProgress Then
				command.Transaction = DirectCast(Me.PhysicalTransaction, FbTransaction)
			End If

            command.CommandType = CommandType.StoredProcedure

			Try
				' parameters must not be Nothing; pass an empty array for a procedure without
				' arguments. Unlike in the retrieval methods, Nothing elements are added as they
				' are.
				For i As Integer = 0 To parameters.Length - 1
					command.Parameters.Add(parameters(i))
				Next

				Me.OpenConnection()

				toReturn = command.ExecuteNonQuery()
			Finally
				command.Dispose()

				' The connection stays open while a transaction runs, since the transaction lives
				' on it. It also stays open when the adapter was built to keep it open.
				If (Not(Me.KeepConnectionOpen Or Me.IsTransactionInProgress)) Then
					Me.CloseConnection()
				End If
			End Try
			Return toReturn
		End Function


		''' <summary>Method which will call to a retrieval stored procedure using a DataTable as target data structure.</summary>
		''' <param name="storedProcedureToCall">Name of the procedure to call.</param>
		''' <param name="tableToFill">The table to fill.</param>
		''' <param name="parameters">Parameters to use during the execute of the procedure.</param>
		''' <returns>Always true.</returns>
		Public Overridable Function CallRetrievalStoredProcedure(storedProcedureToCall As String, parameters() As FbParameter, tableToFill As DataTable) As Boolean

			' create a command.
			Dim command As New FbCommand( storedProcedureToCall)
			command.Connection = DirectCast(Me.GetActiveConnection(), FbConnection)

			If Me.IsTransactionInProgress Then
				command.Transaction = DirectCast(Me.PhysicalTransaction, FbTransaction)
			End If

            command.CommandType = CommandType.StoredProcedure

			Try
				' create an adapter to execute the command and specify the TableMappings to it.
				Dim selectAdapter As FbDataAdapter = DirectCast(Me.CreateNewPhysicalDataAdapter(), FbDataAdapter)
				selectAdapter.SelectCommand = command
				' Nothing entries are skipped rather than added. The array itself must not be
				' Nothing.
				For i As Integer = 0 To parameters.Length - 1
					If parameters(i) IsNot Nothing Then
						' No null parameters
						command.Parameters.Add(parameters(i))
					End If
				Next

				' There is no explicit OpenConnection here. Fill opens a closed connection itself
				' and closes it again afterwards. An already open connection, for example inside a
				' transaction, is left open.
				selectAdapter.Fill(tableToFill)
				selectAdapter.Dispose()
			Finally
				command.Dispose()
			End Try
			' Always True. Failures surface as exceptions, not as False.
			return True
		End Function


		''' <summary>Method which will call to a retrieval stored procedure using a DataSet as target data structure.</summary>
		''' <param name="storedProcedureToCall">Name of the procedure to call.</param>
		''' <param name="dataSetToFill">The DataSet to fill</param>
		''' <param name="parameters">Parameters to use during the execute of the procedure.</param>
		''' <returns>Always true.</returns>
		Public Overridable Function CallRetrievalStoredProcedure(storedProcedureToCall As String, parameters() As FbParameter, dataSetToFill As DataSet) As Boolean

			Dim selectAdapter As FbDataAdapter = Nothing

			' create a command.
			Dim command As New FbCommand( storedProcedureToCall)
			command.Connection = DirectCast(Me.GetActiveConnection(), FbConnection)

			If Me.IsTransactionInProgress Then
				command.Transaction = DirectCast(Me.PhysicalTransaction, FbTransaction)
			End If

            command.CommandType = CommandType.StoredProcedure

			' create an adapter to execute the command and specify the TableMappings to it.
			selectAdapter = DirectCast(Me.CreateNewPhysicalDataAdapter(), FbDataAdapter)
			selectAdapter.SelectCommand = command
			For i As Integer = 0 To parameters.Length - 1
				If parameters(i) IsNot Nothing Then
					' No null parameters
					command.Parameters.Add(parameters(i))
				End If
			Next

			' Each result set becomes a table in dataSetToFill. With no table mappings, ADO.NET
			' names them Table, Table1 and so on.
			Try
				selectAdapter.Fill(dataSetToFill)
			Finally
				selectAdapter.Dispose()
				command.Dispose()
			End Try
			return True
		End Function

		#End Region


		''' <summary>Inserts a EntityMappingInfo object for each field in the expression in the internal collection.</summary>
		''' <param name="expression">The expression to parse.</param>
		Protected Overrides Sub InsertPersistenceInfoObjects(expression As IPredicateExpression)
			' Nothing is allowed and means there is no filter to process.
			If expression Is Nothing Then
					Return
			End If
			' Only predicate elements are inspected. The operator elements between them carry no
			' fields.
			For i As Integer = 0 To expression.Count - 1
				If expression(i).[Type] = PredicateExpressionElementType.Predicate Then
					Dim toInspect As IPredicate = DirectCast(expression(i).Contents, IPredicate)
				
					Select Case toInspect.InstanceType
						' Nested expressions recurse, so fields at any depth get their mapping
						' info.
						Case PredicateType.PredicateExpression
							InsertPersistenceInfoObjects(DirectCast(expression(i).Contents, IPredicateExpression))

						Case PredicateType.FieldBetweenPredicate
							Dim toWorkWith As FieldBetweenPredicate = DirectCast(toInspect, FieldBetweenPredicate)
							' Mapping info is filled in only when absent, so info already set on a
							' predicate is kept.
							If toWorkWith.PersistenceInfo Is Nothing Then
								toWorkWith.PersistenceInfo = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If

							' Begin and end values get mapping info only when they are fields
							' rather than constant values.
							If toWorkWith.BeginIsField AndAlso toWorkWith.PersistenceInfoBegin Is Nothing Then
								toWorkWith.PersistenceInfoBegin = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldBeginCore, IEntityField2))
							End If
							If toWorkWith.EndIsField AndAlso toWorkWith.PersistenceInfoEnd Is Nothing Then
								toWorkWith.PersistenceInfoEnd = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldEndCore, IEntityField2))
							End If
							
						Case PredicateType.FieldCompareNullPredicate
							Dim toWorkWith As FieldCompareNullPredicate = DirectCast(toInspect, FieldCompareNullPredicate)
							If toWorkWith.PersistenceInfo Is Nothing Then
								toWorkWith.PersistenceInfo = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If

						Case PredicateType.FieldCompareValuePredicate
							Dim toWorkWith As FieldCompareValuePredicate = DirectCast(toInspect, FieldCompareValuePredicate)
							If toWorkWith.PersistenceInfo Is Nothing Then
								toWorkWith.PersistenceInfo = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If

						Case PredicateType.FieldLikePredicate
							Dim toWorkWith As FieldLikePredicate = DirectCast(toInspect, FieldLikePredicate)
							If toWorkWith.PersistenceInfo Is Nothing Then
								toWorkWith.PersistenceInfo = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If

						Case PredicateType.FieldCompareRangePredicate
							Dim toWorkWith As FieldCompareRangePredicate = DirectCast(toInspect, FieldCompareRangePredicate)
							If toWorkWith.PersistenceInfo Is Nothing Then
								toWorkWith.PersistenceInfo = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If

						Case PredicateType.FieldCompareExpressionPredicate
							Dim toWorkWith As FieldCompareExpressionPredicate = DirectCast(toInspect, FieldCompareExpressionPredicate)
							If toWorkWith.PersistenceInfo Is Nothing Then
								toWorkWith.PersistenceInfo = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If
							' The compared expression can itself reference fields, so it is walked
							' as well.
							If toWorkWith.ExpressionToCompareWith IsNot Nothing Then
								Me.InsertPersistenceInfoObjects(toWorkWith.ExpressionToCompareWith)
							End If

						Case PredicateType.FieldFullTextSearchPredicate
							Dim toWorkWith As FieldFullTextSearchPredicate = DirectCast(toInspect, FieldFullTextSearchPredicate)
							If toWorkWith.PersistenceInfo Is Nothing Then
								toWorkWith.PersistenceInfo = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If

						Case PredicateType.FieldCompareSetPredicate
							Dim toWorkWith As FieldCompareSetPredicate = DirectCast(toInspect, FieldCompareSetPredicate)
							' FieldCore can be Nothing for a set predicate, so it is mapped only
							' when present. The set field, filter, relations, sorter and group-by
							' are processed every time.
							If toWorkWith.PersistenceInfoField Is Nothing AndAlso toWorkWith.FieldCore IsNot Nothing Then
								toWorkWith.PersistenceInfoField = GetFieldPersistenceInfo(DirectCast(toWorkWith.FieldCore, IEntityField2))
							End If
							If toWorkWith.PersistenceInfoSetField Is Nothing Then
								toWorkWith.PersistenceInfoSetField = GetFieldPersistenceInfo(DirectCast(toWorkWith.SetFieldCore, IEntityField2))
							End If
							Me.InsertPersistenceInfoObjects(toWorkWith.SetFilterAsPredicateExpression)
							Me.InsertPersistenceInfoObjects(toWorkWith.SetRelations)
							Me.InsertPersistenceInfoObjects(toWorkWith.SetSorter)
							Me.InsertPersistenceInfoObjects(toWorkWith.GroupByClause)
						Case Else
							' Custom Predicate Type.
							' Call generic method so inheriting users can handle their own
							' ExpressionTypes.
							Me.OnInsertPersistenceObjects(toInspect)
					End Select
	
				End If
			Next
		End Sub


		''' <summary>Method for creating the dynamic query engine.</summary>
		''' <returns>The dynamic query engine instance.</returns>
		Protected Overrides Function CreateDynamicQueryEngine() As DynamicQueryEngineBase
			' Generates Firebird SQL for queries. It must match the FbConnection type created
			' below.
			Return New SD.LLBLGen.Pro.DQE.Firebird.DynamicQueryEngine()
		End Function


		''' <summary>Method which creates a new physical connection</summary>
		''' <param name="connectionString">The connection string.</param>
		''' <returns>The connection instance.</returns>
		Protected Overrides Function CreateNewPhysicalConnection(connectionString As String) As IDbConnection
			Return New FbConnection(connectionString)
		End Function


		''' <summary>Creates a new transaction object.</summary>
		''' <returns>An IDbTransaction instance.</returns>
		Protected Overrides Function CreateNewPhysicalTransaction() As IDbTransaction
			' This needs the active connection. The isolation level and name come from the values
			' set on the adapter before the transaction starts.
			Return DirectCast(Me.GetActiveConnection(), FbConnection).BeginTransaction(Me.TransactionIsolationLevel, Me.TransactionName)
		End Function


		''' <summary>Creates a new DataAdapter</summary>
		''' <returns>The DataAdapter instance.</returns>
		Protected Overrides Function CreateNewPhysicalDataAdapter() As DbDataAdapter
			Return New FbDataAdapter()
		End Function

		Private Sub InitClass(connectionString As String, keepConnectionOpen As Boolean)
			Me.ConnectionString = connectionString

			Me.KeepConnectionOpen = keepConnectionOpen
			Me.CommandTimeOut = 30
		End Sub

		''' <summary>
		''' Reads ConnectionStringKeyName at call time, so the key in effect when the constructor
		''' runs is the one used.
		''' </summary>
		Private Function ReadConnectionStringFromConfig() As String
			return ConfigFileHelper.ReadConnectionStringFromConfig(DataAccessAdapter.ConnectionStringKeyName)
		End Function

	End Class
End Namespace
