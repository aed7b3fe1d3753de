Imports DevExpress.XtraEditors
Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data.Isql
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports System.IO
Imports System.Reflection
Imports System.Web.Services
''' <summary>
''' Class to handle all tasks to the activation/logging database file
''' </summary>
Public Class ActivationData
	''' <summary>
	''' Database Connection String, set from Company database file
	''' </summary>
	Friend Shared Connection As String

	''' <summary>
	''' Path of the database file
	''' </summary>
	Private Path As String

	''' <summary>
	''' Private variable to hold Progress window used when database verioning is updating the database
	''' </summary>
	Private Progress As New dlgProgress()

	''' <summary>
	''' Activation database path - default is application startup directory
	''' </summary>
	Public Shared DataPath As String = AppDomain.CurrentDomain.BaseDirectory & "act.tgr"

	''' <summary>
	''' FbConnectionStringBuilder used to connect to Activation database
	''' </summary>
	Private Shared sqlCon As New FbConnectionStringBuilder()

	''' <summary>
	''' The adapters use the local activation database file
	''' </summary>
	Shared Sub New()
		ConnectionType = DatabaseType.Local
	End Sub

	''' <summary>
	''' Method to force all Firebird connections to close
	''' </summary>
	''' <returns>true</returns>
	'''<remarks>Very important method for Firebird databases - This application uses Server 2.1, all records are locked until connection is closed and released</remarks>
	Public Shared Function CloseAllConnections() As Boolean
		FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
		Return True
	End Function

	''' <summary>
	''' TYpe of connection to load
	''' </summary>
	Public Shared WriteOnly Property ConnectionType() As DatabaseType
		Set(ByVal value As DatabaseType)
			Connection = GetConnectionString()
		End Set
	End Property

	''' <summary>
	''' Return database path
	''' </summary>
	''' <returns>Database path string</returns>
	''' <remarks>Static method to return path to activation database</remarks>
	Public Shared Function GetDataDirectory() As String
		Return DataPath
	End Function

	''' <summary>
	''' Check if database file exists and if it doesn't, attempt to create it
	''' </summary>
	''' <returns>True or False</returns>
	Public Function CheckDatabase() As [Boolean]
		If Not File.Exists(DataPath) Then
			If Not CreateDatabase() Then
				Return False
			End If
		End If
		Return True
	End Function

    ''' <summary>
    ''' Create database file
    ''' </summary>
    ''' <returns>True or False</returns>
    ''' <remarks>Method loads scripts from embeded resources file and runs them on database</remarks>
    Public Shared Function CreateDatabase() As [Boolean]
        Try
            sqlCon.ConnectionString = GetConnectionString()
            Dim assem As Assembly = Assembly.GetExecutingAssembly()

            Using SqlCreate As TextReader = New StreamReader(assem.GetManifestResourceStream("CreateDatabase.sql"))

                FbConnection.CreateDatabase(sqlCon.ToString(), 4096, True, True)
                If Not RunScript(SqlCreate) Then
                    Throw New Exception("Tables were not created successfully.")
                End If
            End Using

            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Database Creation Error")
            FbConnection.ClearAllPools()
            If File.Exists(sqlCon.Database) Then
                FbConnection.DropDatabase(sqlCon.ToString())
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Scripting used for Firebird database
    ''' </summary>
    ''' <param name="SQL">Embeded SQL reader</param>
    ''' <returns>True or False</returns>
    ''' <remarks>This is a modification of the Firebird 2.x script utility</remarks>
    Private Shared Function RunScript(ByVal SQL As TextReader) As Boolean
        Dim cmdLine As FbStatement

        ' Create FbScript object
        Dim script As New FbScript(SQL.ReadToEnd())

        Try
            ' Parse script
            script.Parse()

            Using con As New FbConnection(sqlCon.ToString())
                Dim batch As New FbBatchExecution(con)

                For Each cmdLine In script.Results
                    batch.Statements.Add(cmdLine)
                Next

                batch.Execute()
            End Using
            Return True

        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString())
            Return False
        End Try
    End Function

    ''' <summary>
    ''' FbConnectingStringBuilder string for Firebird connection
    ''' </summary>
    ''' <returns>FbConnectionString string</returns>
    ''' <remarks>Debug string, this is not password protected but user can not read database file (we hope)</remarks>
    Private Shared Function GetConnectionString() As String
        sqlCon.ServerType = FbServerType.Embedded
        sqlCon.Database = DataPath
        sqlCon.UserID = "PrivaRo"
        sqlCon.Password = "DB_PASSWORD_PLACEHOLDER"
        sqlCon.Charset = "UTF8"
        Return sqlCon.ToString()
    End Function

    ''' <summary>
    ''' Commit adapters unit of work
    ''' </summary>
    ''' <param name="Work">Work object to commit</param>
    ''' <returns>True or False</returns>
    ''' <remarks>Only used when saving company</remarks>
    Public Shared Function CommitUnitOfWork(ByVal Work As UnitOfWork2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Work.Commit(Adapter)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fetch a collection
    ''' </summary>
    ''' <param name="Entities">Collection to fetch</param>
    Public Shared Sub GetCollection(ByVal Entities As IEntityCollection2)
        If Entities Is Nothing Then
            Return
        Else
            LoadCollection(Entities)
        End If
    End Sub

    ''' <summary>
    ''' Fetch a collection with a limit on what to load
    ''' </summary>
    ''' <param name="Entities">Collection to fetch</param>
    ''' <param name="count">Number of records to fetch</param>
    Public Shared Sub GetCollection(ByVal Entities As IEntityCollection2, ByVal count As Integer)
        If Entities Is Nothing Then
            Return
        Else
            LoadCollection(Entities, count)
        End If
    End Sub

    ''' <summary>
    ''' Fetch a collection with a relationship predicate bucket
    ''' </summary>
    ''' <param name="Entities">Collection to fetch</param>
    ''' <param name="relation">Relationship to determine what is in the collection</param>
    Public Shared Sub GetCollection(ByVal Entities As IEntityCollection2, ByVal relation As IRelationPredicateBucket)
        If Entities Is Nothing Then
            Return
        Else
            LoadCollection(Entities, relation)
        End If
    End Sub

    ''' <summary>
    ''' Fetch a collection with a relationship predicate bucket and a prefetch path
    ''' </summary>
    ''' <param name="Entities">Collection to fetch</param>
    ''' <param name="relation">Relationship to determine what is in the collection</param>
    ''' <param name="Prefetch">Prefetch path specifying other entities to load</param>
    Public Shared Sub GetCollection(ByVal Entities As IEntityCollection2, ByVal relation As IRelationPredicateBucket, ByVal Prefetch As IPrefetchPath2)
        If Entities Is Nothing Then
            Return
        Else
            LoadCollection(Entities, relation, Prefetch)
        End If
    End Sub


    ''' <summary>
    ''' Load a collection
    ''' </summary>
    ''' <param name="entities">Collection to load</param>
    ''' <returns>True or False</returns>
    Private Shared Function LoadCollection(ByVal entities As IEntityCollection2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Adapter.FetchEntityCollection(entities, Nothing)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Loading Records")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Load a collection with a max count 
    ''' </summary>
    ''' <param name="entities">Collection to load</param>
    ''' <param name="count">Max number of enties to be returned</param>
    ''' <returns>True or False</returns>
    Private Shared Function LoadCollection(ByVal entities As IEntityCollection2, ByVal count As Integer) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Adapter.FetchEntityCollection(entities, Nothing, count, Nothing)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Loading Records")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Load a collection with a relationship predicate bucket
    ''' </summary>
    ''' <param name="entities">Collection to load</param>
    ''' <param name="Relation">Relationship predicate bucket, what collection contains</param>
    ''' <returns>True or False</returns>
    Private Shared Function LoadCollection(ByVal entities As IEntityCollection2, ByVal Relation As IRelationPredicateBucket) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Adapter.FetchEntityCollection(entities, Relation)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Loading Records")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Load a collection with a Relationship pedicate and Prefectch path
    ''' </summary>
    ''' <param name="entities">Collection to load</param>
    ''' <param name="Relation">Relationship predicate bucket</param>
    ''' <param name="Prefetch">Prefetch path of other entities to fetch</param>
    ''' <returns>True or False</returns>
    Private Shared Function LoadCollection(ByVal entities As IEntityCollection2, ByVal Relation As IRelationPredicateBucket, ByVal Prefetch As IPrefetchPath2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Adapter.FetchEntityCollection(entities, Relation, Prefetch)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Loading Records")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Save a collection
    ''' </summary>
    ''' <param name="Entities">Collection to save</param>
    ''' <returns>true or false</returns>
    Public Shared Function SaveCollection(ByVal Entities As IEntityCollection2) As [Boolean]
        If Entities Is Nothing Then
            Return Nothing
        Else
            Return SaveEntityCollection(Entities)
        End If
    End Function

    ''' <summary>
    ''' Save Unit of work, IE Fiscal Year and dependents
    ''' </summary>
    ''' <param name="uow">Unit of work to commit</param>
    ''' <returns>True or False</returns>
    ''' <remarks>When saving a company file, multiple enties are saved, Company and Fiscal Year are always saved successfully</remarks>
    Public Shared Function SaveUnitOfWork(ByVal uow As UnitOfWork2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                uow.Commit(Adapter, True)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Saving Records")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Save a collection
    ''' </summary>
    ''' <param name="Entities">Collection to save</param>
    ''' <returns>True or False</returns>
    Private Shared Function SaveEntityCollection(ByVal Entities As IEntityCollection2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Return Adapter.SaveEntityCollection(Entities, True, True) <> 0
            End Using
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Saving Records")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Check for entities and delte the collection
    ''' </summary>
    ''' <param name="Entities">Collection to delete</param>
    ''' <returns>True or False</returns>
    Public Shared Function DeleteCollection(ByVal Entities As IEntityCollection2) As [Boolean]
        If Entities Is Nothing Then
            Return Nothing
        Else
            Return DeleteEntityCollection(Entities)
        End If
    End Function

    ''' <summary>
    ''' Delete a collection
    ''' </summary>
    ''' <param name="Entities">Collection to delete</param>
    ''' <returns>True or False</returns>
    Private Shared Function DeleteEntityCollection(ByVal Entities As IEntityCollection2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Adapter.DeleteEntityCollection(Entities)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Deleting Record")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Check for entity and save it
    ''' </summary>
    ''' <param name="Entity">Entity to save</param>
    ''' <returns>True or False</returns>
    Public Shared Function SaveEntity(ByVal Entity As IEntity2) As Boolean
        If Entity Is Nothing Then
            Return False
        Else
            Return SaveSingleEntity(Entity)
        End If
    End Function

    ''' <summary>
    ''' Save a single entity
    ''' </summary>
    ''' <param name="Entity">Entity to save</param>
    ''' <returns>True or False</returns>
    Private Shared Function SaveSingleEntity(ByVal Entity As IEntity2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Return Adapter.SaveEntity(Entity, True, True)
            End Using
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Saving Record")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Check for entity object and delete it
    ''' </summary>
    ''' <param name="Entity">Entity to delete</param>
    ''' <returns>True or False</returns>
    Public Shared Function DeleteEntity(ByVal Entity As IEntity2) As Boolean
        If Entity Is Nothing Then
            Return Nothing
        Else
            Return DeleteSingleEntity(Entity)
        End If
    End Function

    ''' <summary>
    ''' Delete a single specified entity
    ''' </summary>
    ''' <param name="Entity">Entity to delete</param>
    ''' <returns>True or False</returns>
    Private Shared Function DeleteSingleEntity(ByVal Entity As IEntity2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Return Adapter.DeleteEntity(Entity)
            End Using
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Deleting Record")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fetch an enttity
    ''' </summary>
    ''' <param name="Entity">Entity to fetch</param>
    Public Shared Sub GetEntity(ByVal Entity As IEntity2)
        If Entity Is Nothing Then
            Return
        Else
            LoadSingleEntity(Entity)
        End If
    End Sub

    ''' <summary>
    ''' Fetch a single entity with other entities encompassed by prefetch path
    ''' </summary>
    ''' <param name="Entity">Entity to fetch</param>
    ''' <param name="Prefetch">Prefetch path</param>
    Public Shared Sub GetEntity(ByVal Entity As IEntity2, ByVal Prefetch As IPrefetchPath2)
        If Entity Is Nothing Then
            Return
        End If
        If Prefetch Is Nothing Then
            Return
        Else
            LoadSingleEntity(Entity, Prefetch)
        End If
    End Sub

    ''' <summary>
    ''' Load a single entity
    ''' </summary>
    ''' <param name="Entity">Enttity to fetch</param>
    ''' <returns>True or False</returns>
    Private Shared Function LoadSingleEntity(ByVal Entity As IEntity2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Adapter.FetchEntity(Entity)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Loading Record")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Load a single entity and other entities supplied in the prefectch path
    ''' </summary>
    ''' <param name="Entity">Entity to load</param>
    ''' <param name="Prefetch">Prefetch path specifiy other enttites to load</param>
    ''' <returns>True or False</returns>
    Private Shared Function LoadSingleEntity(ByVal Entity As IEntity2, ByVal Prefetch As IPrefetchPath2) As [Boolean]
        Try
            Using Adapter As New AlneLio.Rebrander.Data.DatabaseSpecific.DataAccessAdapter()
                Adapter.ConnectionString = Connection
                Adapter.FetchEntity(Entity, Prefetch)
                Adapter.CloseConnection()
            End Using
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString(), "Error Loading Record")
            Return False
        End Try
    End Function

	''' <summary>
	''' Type of database connection
	''' </summary>
	''' <remarks>
	''' This is a bit silly, this program stores the connection in the company file,
	''' codes should not change, I have added internet network
	''' Web Connection, Network Connection, Direct Network Connection and Internet Network Connection
	''' never implmented though</remarks>
	Public Enum DatabaseType
		Local = 0
		Web = 1
		Network = 2
		InternetNetwork = 3
	End Enum

	''' <summary>
	''' Result of comparing the database version
	''' </summary>
	Public Enum VersionCheck
		Failed = 0
		Equal = 1
		DatabaseIsMoreNew = 2
		DatabaseIsOlder = 3
		DatabaseNotFound = 4
	End Enum

End Class
