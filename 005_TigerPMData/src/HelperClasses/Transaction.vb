Option Strict On

Imports FirebirdSql
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace HelperClasses
	''' <summary>Transaction class, which is also a factory class for DataAccessAdapters. Each transaction creates a connection to the database, which
	''' is kept open until the transaction is ended (either rolled back or committed). Be sure to call either Commit() or Rollback() to end the 
	''' transaction. Otherwise the connection will be left open, until the Garbage Collector will free the Transaction object.</summary>
	Public Class Transaction
        Inherits TransactionBase 

        ''' <summary>CTor</summary>
        ''' <param name="transactionIsolationLevel">the isolation level to use for this transaction</param>
        ''' <param name="name">The name of the transaction.</param>
        Public Sub New(ByVal transactionIsolationLevel As IsolationLevel, ByVal name As String)
            ' Without a connection string, the connection comes from DbUtils: the
            ' Main.ConnectionString config entry, or DbUtils.ActualConnectionString if that is
            ' already set.
            MyBase.New(transactionIsolationLevel, name)
        End Sub
		
        ''' <summary>CTor</summary>
        ''' <param name="transactionIsolationLevel">the isolation level to use for this transaction</param>
        ''' <param name="name">The name of the transaction.</param>
        ''' <param name="connectionString">The connection string to use for this transaction.</param>
        Public Sub New(ByVal transactionIsolationLevel As IsolationLevel, ByVal name As String, ByVal connectionString As String)
            MyBase.New(transactionIsolationLevel, name, connectionString)
        End Sub

        ''' <summary>Creates the connection to use for this transaction.</summary>
        Protected Overrides Function CreateConnection() As IDbConnection
            ' This shares the DbUtils cached connection string with non-transactional calls.
            Return DbUtils.CreateConnection()
        End Function

        ''' <summary>Creates the connection to use for this transaction, using the connectionstring specified</summary>
        ''' <param name="connectionString">The connection string to use for this transaction.</param>
        Protected Overrides Function CreateConnection(ByVal connectionString As String) As IDbConnection
            Return DbUtils.CreateConnection(connectionString)
        End Function

        ''' <summary>Creates the physical transaction which will be used by linq</summary>
        Protected Overrides Function CreatePhysicalTransaction() As IDbTransaction
            ' This uses this transaction's own connection, isolation level and name.
            ' DbUtils.CreateTransaction casts the connection to FbConnection, so only a Firebird
            ' connection works here.
            Return DbUtils.CreateTransaction(Me.ConnectionToUse, Me.TransactionIsolationLevel, Me.Name)
        End Function

    End Class

#If Not PocketPC AndAlso Not WindowsCE AndAlso Not SILVERLIGHT AndAlso Not CF Then
	''' <summary>Transaction class, which is also a factory class for DataAccessAdapters. Each transaction creates a connection to the database, which
	''' is kept open until the transaction is ended (either rolled back or committed).
	''' Doesn't auto-rollback, autoenlist transaction. Be sure to call either Commit() or Rollback() to end the 
	''' transaction. Otherwise the connection will be left open, until the Garbage Collector will free the Transaction object. 
	''' This transaction object is not physical, but uses the System.EnterpriseServices to enlist the transaction and uses a COM+ transaction.</summary>
    <Global.System.EnterpriseServices.MustRunInClientContext(true)> _
    Public Class TransactionComPlus
        Inherits TransactionComPlusBase 

        Protected Overrides Function CreateConnection() As IDbConnection
            ' Each call uses a new DbUtilsComPlus, whose Transaction(Required) attribute makes the
            ' connection be created within a COM+ transaction. Its cached connection string is
            ' separate from the one in DbUtils.
            Dim utils As New DbUtilsComPlus
            Return utils.CreateConnection()
        End Function

        Protected Overrides Function CreateConnection(ByVal connectionString As String) As IDbConnection
            Dim utils As New DbUtilsComPlus
            Return utils.CreateConnection(connectionString)
        End Function

        Protected Overrides Function CreatePhysicalTransaction() As IDbTransaction
            ' No physical database transaction is created. Commit and rollback are coordinated
            ' through COM+ instead.
            return Nothing
        End Function
    End Class
#End If

End Namespace
