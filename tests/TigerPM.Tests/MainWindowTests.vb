Imports System.IO
Imports System.Net
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraScheduler
Imports TigerPM.Data
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.EntityClasses
Imports TigerPM.Data.HelperClasses

''' <summary>
''' TigerPM's main window (004) as TigerProjectManager.Main runs it once the activation check has passed, on a PM.tgr
''' in the test folder. The helpers reach the designer's (Friend) controls by name, as Controls.Find does.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Public Sub New()
        Database.ClearAllPools()
        Database.DataPath = Path.Combine(Path.GetDirectoryName(GetType(MainWindowTests).Assembly.Location), Database.DatabaseName)
        If File.Exists(Database.DataPath) Then File.Delete(Database.DataPath)
        DbUtils.ActualConnectionString = Database.GetConnectionString()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>
    ''' frmMain as the program builds it, shown; a startup error box fails the test instead of blocking it. The home page's
    ''' connection check goes to a proxy that refuses at once, so no test reaches the internet.
    ''' </summary>
    Friend Shared Function NewMain() As frmMain
        WebRequest.DefaultWebProxy = New WebProxy("http://localhost:1")
        Using driver As New DialogDriver(Function(f) DialogResult.OK)
            NewMain = New frmMain()
            NewMain.Show()
            Assert.Empty(driver.Captions)
        End Using
    End Function

    Friend Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks the form's ribbon item of that name, as a user does.</summary>
    Friend Shared Sub Click(ByVal form As Form, ByVal itemName As String)
        Find(Of RibbonControl)(form, "RibbonControl").Items.Find(Function(i) i.Name = itemName).PerformClick()
    End Sub

    ''' <summary>The project timeline of the main window (UiProjects1's scheduler).</summary>
    Friend Shared Function Timeline(ByVal main As frmMain) As SchedulerControl
        Return Find(Of SchedulerControl)(main, "SchedulerControl1")
    End Function

    Friend Shared Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub FirstStartCreatesTheDatabaseAndStoredProjectsFillTheTimeline()
        Using main As frmMain = NewMain()
            Assert.True(File.Exists(Database.DataPath))
            Assert.Empty(Timeline(main).Storage.Resources.Items)
        End Using
        Dim project As New ProjectEntity() With {.Projectname = "House"}
        project.Save(True)
        Dim task As New ProjecttaskEntity() With {.Projecttaskname = "Walls", .Projectid = project.Projectid}
        task.Save(True)

        Using main As frmMain = NewMain()
            Dim storage As SchedulerStorage = Timeline(main).Storage
            Assert.Equal("House", Assert.Single(CType(storage.Resources.DataSource, ProjectCollection)).Projectname)
            Assert.Equal("Walls", Assert.Single(CType(storage.Appointments.DataSource, ProjecttaskCollection)).Projecttaskname)
            Assert.Equal(project.Projectid, Assert.Single(storage.Appointments.Items).ResourceId)
        End Using
    End Sub

    <Fact>
    Public Sub PagesBringTheirPanelToTheFront()
        Using main As frmMain = NewMain()
            Dim ribbon As RibbonControl = Find(Of RibbonControl)(main, "RibbonControl")
            Dim projects As Control = Find(Of Control)(main, "UiProjects1")
            Dim home As Control = Find(Of Control)(main, "UiHome1")
            ribbon.SelectedPage = ribbon.Pages.Find(Function(p) p.Text = "Projects")
            Assert.Equal(0, projects.Parent.Controls.GetChildIndex(projects))
            ribbon.SelectedPage = ribbon.Pages.Find(Function(p) p.Text = "Home")
            Assert.Equal(0, home.Parent.Controls.GetChildIndex(home))
        End Using
    End Sub

End Class
