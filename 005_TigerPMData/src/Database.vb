' Creates and locates the application's embedded Firebird database file. One shared
' connection-string builder carries the server type, credentials and file path.
' GetConnectionString fills it for the default file. GenerateDatabase then points it at the target
' file and creates that file. RunScript opens its own connection from the same builder, so the
' target path must be set before the script runs.
Imports System.Reflection
Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data.Isql
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.XtraEditors


Public Class Database
    Friend Shared Connection As String
    Private SaveFileDialog1 As New SaveFileDialog()
    Private OpenFileDialog1 As New OpenFileDialog()
    Private WithEvents BackupWorker As New BackgroundWorker()
    Private WithEvents RestoreWorker As New BackgroundWorker()


    Private Path As String
    Public Shared DirectoryPath As String = Application.StartupPath
    Public Shared DatabaseName As String = "PM.tgr"
    ''' <summary>
    ''' Computed once when the type initializes, so later changes to DirectoryPath or DatabaseName
    ''' do not update it.
    ''' </summary>
    Public Shared DataPath As String = DirectoryPath & "\" & DatabaseName

    Private Shared sqlCon As New FbConnectionStringBuilder

    ''' <summary>
    ''' Each call resets Database to DataPath, overwriting any path GenerateDatabase set earlier.
    ''' </summary>
    Public Shared Function GetConnectionString() As String
        sqlCon.ServerType = FbServerType.Embedded
        sqlCon.Database = DataPath
        sqlCon.UserID = "SYSDBA"
        sqlCon.Password = "masterkey"
        Return sqlCon.ToString
    End Function
    Public Shared Function CloseAllConnections() As Boolean
        FbConnection.ClearAllPools()
        Return True
    End Function
    Public Shared Function GetDataPath() As String
        Return DataPath
    End Function

    Public Shared Function GetDataDirectory() As String
        Return DirectoryPath
    End Function

    ''' <summary>
    ''' Returns True if the directory already exists or could be created; otherwise it shows a
    ''' message and returns False.
    ''' </summary>
    Private Shared Function DirectoryExists() As Boolean
        Dim dinfo As New DirectoryInfo(DirectoryPath)

        If dinfo.Exists = True Then
            Return True

        Else
            Try
                Directory.CreateDirectory(DirectoryPath)
                Return True
            Catch ex As Exception
                XtraMessageBox.Show("Could not create directory")
                Return False
            End Try
        End If

    End Function

    ''' <summary>
    ''' Joins the folder and file name, e.g. "C:\Data" gives "C:\Data\PM.tgr".
    ''' </summary>
    Public Shared Function CreateDatabase(ByVal path As String) As Boolean
        CreateDatabase = GenerateDatabase(path & "\" & DatabaseName)
    End Function

    Public Shared Function CreateDatabase() As Boolean
        CreateDatabase = GenerateDatabase(DataPath)
    End Function

    Private Shared Function GenerateDatabase(ByVal Path As String) As Boolean
        Try
            ' Clearing the pools first means pooled connections do not keep the file open while it
            ' is deleted and recreated.
            ClearAllPools()

            If File.Exists(Path) Then File.Delete(Path)

            Dim executingAssembly As Assembly = System.Reflection.Assembly.GetExecutingAssembly
            ' The resource name must match the embedded script. If it is missing,
            ' GetManifestResourceStream returns Nothing and the StreamReader constructor throws.
            ' The reader and its resource stream are closed on leaving, also on failure.
            Using scriptReader As TextReader = New StreamReader(executingAssembly.GetManifestResourceStream("CreateDatabase.sql"))

                ' Creates the file at Path with a 4096-byte page size; the last argument allows an
                ' existing file to be overwritten. RunScript reads the same builder.
                GetConnectionString()
                sqlCon.Database = Path
                FbConnection.CreateDatabase(sqlCon.ToString, 4096, True, True)

                ' On a script failure the pools are cleared and False is returned, but the newly
                ' created file stays on disk.
                If Not RunScript(scriptReader) Then
                    ClearAllPools()
                    Return False

                End If

                Return True
            End Using

        Catch ex As Exception

            ' On any exception the pools are cleared, the partly built file is removed and the
            ' exception goes back to the caller.
            ClearAllPools()
            If File.Exists(Path) Then File.Delete(Path)

            Throw ex


        End Try
    End Function

    Public Shared Sub ClearAllPools()
        FbConnection.ClearAllPools()
    End Sub

    Private Shared Function RunScript(ByVal SQL As TextReader) As Boolean
        Dim statement As FbStatement
        ' Reads the whole script into memory; Parse then splits it into separate statements.
        Dim script As FbScript = New FbScript(SQL.ReadToEnd())
        Try

            script.Parse()

            ' Opens against whatever path the shared builder holds, which GenerateDatabase has
            ' just set to the new file.
            Using scriptConnection As New FbConnection(sqlCon.ToString)
                Dim batch As FbBatchExecution = New FbBatchExecution(scriptConnection)

                For Each statement In script.Results
                    batch.Statements.Add(statement)
                Next

                ' Runs the statements in script order; any failure is caught below, shown to the
                ' user, and reported as False instead of being thrown.
                batch.Execute()
            End Using


            script = Nothing
            statement = Nothing

            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString)
            script = Nothing
            statement = Nothing
            Return False
        End Try
    End Function

End Class
