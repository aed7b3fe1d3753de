Imports System.IO
Imports TigerPM.Data
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.EntityClasses
Imports TigerPM.Data.HelperClasses

''' <summary>
''' TigerPM's project data layer (005) on a fresh PM.tgr made by Database.CreateDatabase().
''' </summary>
Public Class DataLayerTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the database is created at this path beside
    ''' the test assembly before every test. Assert.Single and Assert.Empty over all rows below
    ''' expect it to start empty.
    ''' </summary>
    Public Sub New()
        Database.DataPath = Path.Combine(Path.GetDirectoryName(GetType(DataLayerTests).Assembly.Location), Database.DatabaseName)
        Assert.True(Database.CreateDatabase())
        ' As TigerProjectManager.Main does before the first query.
        DbUtils.ActualConnectionString = Database.GetConnectionString()
    End Sub

    ''' <summary>
    ''' GetMulti(Nothing) fetches every row with no filter, so the asserts check what really reached
    ''' the database rather than the entity in memory.
    ''' </summary>
    Private Shared Function Projects() As ProjectCollection
        Projects = New ProjectCollection()
        Projects.GetMulti(Nothing)
    End Function

    Private Shared Function Tasks() As ProjecttaskCollection
        Tasks = New ProjecttaskCollection()
        Tasks.GetMulti(Nothing)
    End Function

    <Fact>
    Public Sub SavedProjectAndTaskComeBack()
        Dim project As New ProjectEntity() With {.Projectname = "House"}
        Assert.True(project.Save(True))
        ' The task is linked by copying project.Projectid after the project has been saved.
        Dim task As New ProjecttaskEntity() With {.Projecttaskname = "Walls", .Projectid = project.Projectid}
        Assert.True(task.Save(True))

        Assert.Equal("House", Assert.Single(Projects()).Projectname)
        Assert.Equal("Walls", Assert.Single(Tasks()).Projecttaskname)
        ' A separate entity fetched by key shows the row is read back from storage. IsNew False
        ' marks it as loaded, and its Projecttask collection must hold the saved task.
        Dim fetched As New ProjectEntity()
        Assert.True(fetched.FetchUsingPK(project.Projectid))
        Assert.False(fetched.IsNew)
        Assert.Equal(task.Projecttaskid, Assert.Single(fetched.Projecttask).Projecttaskid)
    End Sub

    <Fact>
    Public Sub DatabaseCreatedForAFolderIsMadeInThatFolder()
        ' Uses a fixed folder under the temp path. CreateDirectory does nothing if the folder
        ' already exists.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "tigerpm-folder")
        Dim made As String = folder & "\" & Database.DatabaseName
        Directory.CreateDirectory(folder)
        Assert.True(Database.CreateDatabase(folder))
        ' Pools are cleared before the file is checked and deleted, so no pooled connection keeps
        ' the new file open.
        Database.ClearAllPools()
        Assert.True(File.Exists(made))
        File.Delete(made)
    End Sub

    <Fact>
    Public Sub TaskGivenItsOwnProjectAgainStaysInItsTasks()
        Dim project As New ProjectEntity() With {.Projectname = "House"}
        project.Save(True)
        Dim task As New ProjecttaskEntity()
        ' Setting Project links the task to the project once. SetRelatedEntity links the same pair
        ' again, and the project must still list the task only once, with the task's Projectid
        ' following the project's.
        task.Project = project
        ' As the project's side and prefetch paths link it again.
        task.SetRelatedEntity(project, "Project")
        Assert.Same(task, Assert.Single(project.Projecttask))
        Assert.Equal(project.Projectid, task.Projectid)
    End Sub

    <Fact>
    Public Sub EditedProjectIsUpdatedNotDuplicated()
        Dim project As New ProjectEntity() With {.Projectname = "Old"}
        project.Save(True)
        project.Projectname = "New"
        ' A second Save on an already saved entity must update its row. A single stored project
        ' named "New" shows that no second row was inserted.
        Assert.True(project.Save(True))
        Assert.Equal("New", Assert.Single(Projects()).Projectname)
    End Sub

    <Fact>
    Public Sub DeletedTaskIsGone()
        Dim project As New ProjectEntity()
        project.Save(True)
        Dim task As New ProjecttaskEntity() With {.Projectid = project.Projectid}
        task.Save(True)
        Assert.True(task.Delete())
        Assert.Empty(Tasks())
    End Sub

    <Fact>
    Public Sub TaskOfMissingProjectIsNotInsertedAndStaysNew()
        ' A fresh GUID matches no project. Save is expected to throw, the task to stay new, and no
        ' task row to be left behind.
        Dim task As New ProjecttaskEntity() With {.Projectid = Guid.NewGuid().ToString()}
        Assert.ThrowsAny(Of Exception)(Function() task.Save(True))
        Assert.True(task.IsNew)
        Assert.Empty(Tasks())
    End Sub
End Class
