Imports FirebirdSql.Data
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data
Imports System
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace HelperClasses
''' <summary>
''' Shared helpers for Firebird access. The private constructor blocks instances.
''' </summary>
Public Class DbUtils
	Private Sub New()
    End Sub

    Private Const connectionKeyString As String = "Main.ConnectionString"
    ''' <summary>
    ''' An empty value means "not yet read". Setting it before the first CreateConnection call
    ''' replaces the config entry for every later connection this class creates.
    ''' </summary>
    Public Shared ActualConnectionString As String = String.Empty
    ''' <summary>
    ''' Seconds. This initial value reaches DynamicQueryEngineBase only after the CommandTimeOut
    ''' setter has run.
    ''' </summary>
    Private Shared _commandTimeOut As Integer = 30

    ''' <summary>Creates a new instance of a 'IDbConnection' object.</summary>
	''' <param name="connectionString">The connection string to use for this connection object</param>
	''' <returns>ready to use connection object</returns>
	Public Overloads Shared Function CreateConnection(ByVal connectionString As String) As FbConnection
		Return New FbConnection(connectionString)
	End Function

    ''' <summary>Creates a new instance of a 'IDbConnection' object.</summary>
    ''' <returns>ready to use connection object</returns>
    Public Overloads Shared Function CreateConnection() As FbConnection
        ' The config is read lazily and then cached. If the entry is missing or empty, the check
        ' stays true and the config is read again on every call.
        If ActualConnectionString = String.Empty Then
            ActualConnectionString = ConfigFileHelper.ReadConnectionStringFromConfig(connectionKeyString)
        End If
        Return CreateConnection(ActualConnectionString)
	End Function

	
	''' <summary>Determines which connection object to use based on the parameters passed in.</summary>
    ''' <param name="containingTransaction">The containing transaction object, if present </param>
    ''' <returns>connection to use</returns>
    Public Shared Function DetermineConnectionToUse(ByVal containingTransaction As ITransaction) As IDbConnection
        ' With a transaction, its shared connection is returned and stays owned by the
        ' transaction. Without one, a new unopened connection is returned and the caller must open
        ' and dispose it.
        If containingTransaction IsNot Nothing Then
            Return containingTransaction.ConnectionToUse
        Else
            Return DbUtils.CreateConnection()
        End If
    End Function

    ''' <summary>Creates a new instance of a 'IDbDataAdapter' object.</summary>
	''' <returns>ready to use data adapter object</returns>
	Public Shared Function CreateDataAdapter() As FbDataAdapter
		Return New FbDataAdapter()
	End Function

	''' <summary>Creates a new instance of a 'IDbTransaction' object</summary>
	''' <param name="connectionToUse">The connection to use.</param>
	''' <param name="isolationLevelToUse">The isolation level to use.</param>
	''' <param name="name">The name of the transaction</param>
	''' <returns>ready to use transaction object</returns>
	Public Shared Function CreateTransaction(ByVal connectionToUse As IDbConnection, ByVal isolationLevelToUse As IsolationLevel, ByVal name As String) As FbTransaction
		' The connection must be an FbConnection. Any other IDbConnection fails this cast.
		Return CType(connectionToUse, FbConnection).BeginTransaction(isolationLevelToUse, name)
	End Function


	''' <summary>Calls the specified action stored procedure and returns the number of rows affected.</summary>
	''' <param name="storedProcedureToCall">The stored procedure to call.</param>
	''' <param name="parameters">The parameters to pass to the stored procedure.</param>
	''' <param name="transactionToUse">Transaction object to enlist in -and- use for this call. If not present, use null</param>
	''' <returns>the number of rows affected by the query </returns>
    Public Overloads Shared Function CallActionStoredProcedure(ByVal storedProcedureToCall As String, ByVal parameters As FbParameter(), ByVal transactionToUse As ITransaction) As Integer
        ' This stays -1 only until ExecuteNonQuery runs. A failure raises an exception instead of
        ' returning -1.
        Dim toReturn As Integer = -1
        Dim cmdToExecute As FbCommand = Nothing
        Dim closeConnection As Boolean = False

        ' open a connection instance
        If transactionToUse IsNot Nothing Then
            ' there's already a connection to use. use that one.
            cmdToExecute = New FbCommand(storedProcedureToCall, CType(transactionToUse.ConnectionToUse, FbConnection))
            ' Binding the transaction's physical transaction makes the procedure run inside the
            ' caller's unit of work.
            cmdToExecute.Transaction = CType(transactionToUse.PhysicalTransaction, FbTransaction)
        Else
            ' just create a connection instance
            cmdToExecute = New FbCommand(storedProcedureToCall, CreateConnection())
        End If

        ' Set the command to be of the type : StoredProcedure.
        cmdToExecute.CommandType = CommandType.StoredProcedure

        Try
            ' The array itself must not be Nothing, or Length throws. Unlike the retrieval
            ' overloads, Nothing entries are passed on unfiltered.
            If parameters.Length > 0 Then
                For i As Integer = 0 To parameters.Length - 1
                    cmdToExecute.Parameters.Add(parameters(i))
                Next
            End If

            ' Opens only a closed connection and records that it did. A connection already opened
            ' by a transaction is left as it is.
            If cmdToExecute.Connection.State <> ConnectionState.Open Then
                cmdToExecute.Connection.Open()
                closeConnection = True
            End If
            ' Execute the stored procedure and return the number of rows affected.
            toReturn = cmdToExecute.ExecuteNonQuery()
        Finally
            ' Only a connection opened here is closed and disposed. A transaction's connection
            ' must stay open for its later commands and the commit.
            If closeConnection Then
                cmdToExecute.Connection.Close()
                cmdToExecute.Connection.Dispose()
            End If
            cmdToExecute.Dispose()
        End Try

        Return toReturn
    End Function


	''' <summary>Calls the specified retrieval stored procedure. It will fill the datatable specified with the resultset of the stored procedure called.</summary>
	''' <param name="storedProcedureToCall">The stored procedure to call.</param>
	''' <param name="parameters">The parameters to pass to the stored procedure.</param>
	''' <param name="tableToFill">The table to fill.</param>
	''' <param name="transactionToUse">Transaction object to enlist in -and- use for this call. If not present, use null</param>
	''' <returns>true if succeeded, false otherwise</returns>
    Public Overloads Shared Function CallRetrievalStoredProcedure(ByVal storedProcedureToCall As String, ByVal parameters As FbParameter(), ByVal tableToFill As DataTable, ByVal transactionToUse As ITransaction) As Boolean
        ' The connection is not opened here. DbDataAdapter.Fill opens a closed connection and
        ' closes it again, and leaves an open one open.
        Dim cmdToExecute As FbCommand = Nothing

        ' create command instance
        If transactionToUse IsNot Nothing Then
            ' there's already a connection to use. use that one.
            cmdToExecute = New FbCommand(storedProcedureToCall, CType(transactionToUse.ConnectionToUse, FbConnection))
            cmdToExecute.Transaction = CType(transactionToUse.PhysicalTransaction, FbTransaction)
        Else
            ' just create a connection instance
            cmdToExecute = New FbCommand(storedProcedureToCall, CreateConnection())
        End If

        cmdToExecute.CommandType = CommandType.StoredProcedure

        Try
            Dim adapterToUse As New FbDataAdapter(cmdToExecute)

            ' Nothing entries are skipped, but the array itself must not be Nothing.
            For i As Integer = 0 To parameters.Length - 1
                If parameters(i) IsNot Nothing Then
                    cmdToExecute.Parameters.Add(parameters(i))
                End If
            Next

            ' Fill adds to any rows already in the table. Clear it first if only this result is
            ' wanted.
            adapterToUse.Fill(tableToFill)
            adapterToUse.Dispose()
        Finally
            cmdToExecute.Dispose()
        End Try

        ' This always returns True. Failures surface as exceptions, never as False.
        Return True
    End Function


	''' <summary>Calls the specified retrieval stored procedure. It will fill the dataset specified with the resultset of the stored procedure called.</summary>
	''' <param name="storedProcedureToCall">The stored procedure to call.</param>
	''' <param name="parameters">The parameters to pass to the stored procedure.</param>
	''' <param name="dataSetToFill">The dataset to fill.</param>
	''' <param name="transactionToUse">Transaction object to enlist in -and- use for this call. If not present, use null</param>
	''' <returns>true if succeeded, false otherwise</returns>
	Public Overloads Shared Function CallRetrievalStoredProcedure(ByVal storedProcedureToCall As String, ByVal parameters As FbParameter(), ByVal dataSetToFill As DataSet, ByVal transactionToUse As ITransaction) As Boolean
        Dim cmdToExecute As FbCommand = Nothing

        ' create command instance
        If transactionToUse IsNot Nothing Then
            ' there's already a connection to use. use that one.
            cmdToExecute = New FbCommand(storedProcedureToCall, CType(transactionToUse.ConnectionToUse, FbConnection))
            cmdToExecute.Transaction = CType(transactionToUse.PhysicalTransaction, FbTransaction)
        Else
            ' just create a connection instance
            cmdToExecute = New FbCommand(storedProcedureToCall, CreateConnection())
        End If

        cmdToExecute.CommandType = CommandType.StoredProcedure

        Try
            Dim adapterToUse As New FbDataAdapter(cmdToExecute)

            For i As Integer = 0 To parameters.Length - 1
                If parameters(i) IsNot Nothing Then
                    cmdToExecute.Parameters.Add(parameters(i))
                End If
            Next

            ' Fill adds the procedure's result sets as tables of the dataset.
            adapterToUse.Fill(dataSetToFill)
            adapterToUse.Dispose()
        Finally
            cmdToExecute.Dispose()
        End Try

        Return True
    End Function
	
    ''' <summary>
    ''' The commands built in this class never set CommandTimeout. This value affects only the
    ''' queries generated through DynamicQueryEngineBase.
    ''' </summary>
    Public Shared Property CommandTimeOut() As Integer
        Get
            Return _commandTimeOut
        End Get
        Set(ByVal value As Integer)
            _commandTimeOut = value
            SD.LLBLGen.Pro.ORMSupportClasses.DynamicQueryEngineBase.CommandTimeOut = _commandTimeOut
        End Set
    End Property
End Class


''' <summary>
''' COM+ runs instances of this component inside a transaction, starting one if the caller has none.
''' </summary>
<Global.System.EnterpriseServices.Transaction(Global.System.EnterpriseServices.TransactionOption.Required)> _
Public Class DbUtilsComPlus
	Inherits Global.System.EnterpriseServices.ServicedComponent

    Private Const connectionKeyString As String = "Main.ConnectionString"
    ''' <summary>
    ''' This is kept apart from DbUtils.ActualConnectionString. Setting one does not change the
    ''' other.
    ''' </summary>
    Public Shared ActualConnectionString As String = String.Empty
    Private Shared _commandTimeOut As Integer = 30

    ''' <summary>Creates a new instance of a 'IDbConnection' object.</summary>
	''' <param name="connectionString">The connection string to use for this connection object</param>
	''' <returns>ready to use connection object</returns>
	Public Function CreateConnection(ByVal connectionString As String) As FbConnection
		Return New FbConnection(connectionString)
	End Function

    ''' <summary>Creates a new instance of a 'IDbConnection' object.</summary>
    ''' <returns>ready to use connection object</returns>
    Public Function CreateConnection() As FbConnection
        If ActualConnectionString = String.Empty Then
            ActualConnectionString = ConfigFileHelper.ReadConnectionStringFromConfig(connectionKeyString)
        End If
        Return CreateConnection(ActualConnectionString)
	End Function

   
    Public Shared Property CommandTimeOut() As Integer
        Get
            Return _commandTimeOut
        End Get
        Set(ByVal value As Integer)
            _commandTimeOut = value
            ' DbUtils.CommandTimeOut writes the same shared engine value, so whichever setter ran
            ' last wins.
            SD.LLBLGen.Pro.ORMSupportClasses.DynamicQueryEngineBase.CommandTimeOut = _commandTimeOut
        End Set
    End Property

End Class
End Namespace
