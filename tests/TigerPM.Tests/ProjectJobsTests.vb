Imports System.IO
Imports DevExpress.XtraScheduler
Imports TigerPM.Data
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.EntityClasses
Imports TigerPM.Data.HelperClasses
Imports TXTextControl

''' <summary>
''' The project and task jobs of TigerPM's main window and its project and task dialogs, started from their ribbon
''' items on a fresh PM.tgr; the question and error boxes they show are answered by a DialogDriver.
''' </summary>
Public Class ProjectJobsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance, so the database is created beside the test assembly and the
    ''' connection string is set before any query.
    ''' </summary>
    Public Sub New()
        Database.DataPath = Path.Combine(Path.GetDirectoryName(GetType(ProjectJobsTests).Assembly.Location), Database.DatabaseName)
        Assert.True(Database.CreateDatabase())
        DbUtils.ActualConnectionString = Database.GetConnectionString()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposes every open form, including the modeless dialogs the jobs leave open.
        MainWindowTests.CloseAll()
    End Sub

    ''' <summary>
    ''' Reads every stored project with no filter, to check what reached the database.
    ''' </summary>
    Private Shared Function StoredProjects() As ProjectCollection
        StoredProjects = New ProjectCollection()
        StoredProjects.GetMulti(Nothing)
    End Function

    Private Shared Function StoredTasks() As ProjecttaskCollection
        StoredTasks = New ProjecttaskCollection()
        StoredTasks.GetMulti(Nothing)
    End Function

    ''' <summary>The dialog of that type opened last (the jobs show them modeless).</summary>
    Private Shared Function Opened(Of T As Form)() As T
        ' Last() takes the most recently opened form of type T, and throws if none of that type is
        ' open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Shared Function StoredProject(ByVal name As String) As ProjectEntity
        ' Budget 1500 and status 3 are the values the opened dialog is expected to show back.
        StoredProject = New ProjectEntity() With {.Projectname = name, .Projectbudgetcost = 1500, .Projectstatus = 3}
        StoredProject.Save(True)
    End Function

    Private Shared Function StoredTask(ByVal project As ProjectEntity) As ProjecttaskEntity
        ' Fixed task values: the tooltip test expects cost 99.5 shown as "$99.5" and status 4
        ' shown as "Researching".
        StoredTask = New ProjecttaskEntity() With {.Projecttaskname = "Roof", .Projectid = project.Projectid, .Projecttaskcost = 99.5,
                                                   .Projecttaskfromdate = #3/3/2008#, .Projecttasktodate = #3/6/2008#, .Projecttaskstatus = 4}
        StoredTask.Save(True)
    End Function

    <Fact>
    Public Sub NewProjectSavedThroughItsDialogIsStoredAndIsATimelineRow()
        Using main As frmMain = MainWindowTests.NewMain()
            ' The project dialog is shown modeless, so Click returns and the dialog is then found
            ' among the open forms.
            MainWindowTests.Click(main, "itmProjectNew")
            Dim dialog As dlgProject = Opened(Of dlgProject)()
            MainWindowTests.Find(Of uiProjectDetail)(dialog, "UiProjectDetail1").ProjectName = "House"
            MainWindowTests.Click(dialog, "itmSave")

            Assert.Equal("House", Assert.Single(StoredProjects()).Projectname)
            ' The timeline's resource data source holds the new project, so a saved project
            ' becomes a timeline row without reopening the window.
            Dim row As ProjectEntity = Assert.Single(CType(MainWindowTests.Timeline(main).Storage.Resources.DataSource, ProjectCollection))
            Assert.Equal("House", row.Projectname)
            ' The dialog's New opens another dialog, on a new project.
            MainWindowTests.Click(dialog, "itmNew")
            ' New from the dialog opens a second dlgProject. Opened now returns that one, and its
            ' name starts empty.
            Assert.NotSame(dialog, Opened(Of dlgProject)())
            Assert.Equal("", MainWindowTests.Find(Of uiProjectDetail)(Opened(Of dlgProject)(), "UiProjectDetail1").ProjectName)
        End Using
    End Sub

    <Fact>
    Public Sub DialogOpenedWithNoProjectRefreshesAndSavesANewOne()
        ' With no project given, Refresh must not fail and Save must create a new project.
        ' DialogDriver answers any box Save shows.
        Using dialog As New dlgProject(Nothing)
            dialog.Show()
            MainWindowTests.Click(dialog, "itmRefresh")
            MainWindowTests.Find(Of uiProjectDetail)(dialog, "UiProjectDetail1").ProjectName = "Shed"
            Using New DialogDriver(Function(f) DialogResult.OK)
                MainWindowTests.Click(dialog, "itmSave")
            End Using
        End Using
        Assert.Equal("Shed", Assert.Single(StoredProjects()).Projectname)
    End Sub

    <Fact>
    Public Sub OpenedProjectShowsItsFieldsAndItsEditsAreStored()
        StoredProject("House")
        Using main As frmMain = MainWindowTests.NewMain()
            MainWindowTests.Click(main, "itmProjectOpen")
            Dim dialog As dlgProject = Opened(Of dlgProject)()
            Dim fields As uiProjectDetail = MainWindowTests.Find(Of uiProjectDetail)(dialog, "UiProjectDetail1")
            Assert.Equal("House", fields.ProjectName)
            Assert.Equal(1500D, fields.ProjectBudget)
            Assert.Equal(3, fields.ProjectStatus)
            fields.ProjectName = "Home"
            ' Save stores "Home". The later "Typo" is never saved, so Refresh reloads "Home" from
            ' the database.
            MainWindowTests.Click(dialog, "itmSave")
            fields.ProjectName = "Typo"
            MainWindowTests.Click(dialog, "itmRefresh")
            Assert.Equal("Home", fields.ProjectName)
        End Using
        Assert.Equal("Home", Assert.Single(StoredProjects()).Projectname)
    End Sub

    <Fact>
    Public Sub NewTaskWithoutAProjectShowsTheErrorAndStoresNothing()
        ' The driver starts before the click because the error box is modal and would otherwise
        ' block the test.
        Using main As frmMain = MainWindowTests.NewMain(), driver As New DialogDriver(Function(f) DialogResult.OK)
            MainWindowTests.Click(main, "itmTaskNew")
            ' The error box is the only window seen. No task dialog is left open and no task is
            ' stored.
            Assert.Equal({"Project Task Error"}, driver.Captions)
        End Using
        Assert.Empty(Application.OpenForms.OfType(Of dlgProjectTask)())
        Assert.Empty(StoredTasks())
    End Sub

    <Fact>
    Public Sub TaskSavedThroughItsDialogKeepsItsLabelAndStatusPositions()
        Dim project As ProjectEntity = StoredProject("House")
        Using main As frmMain = MainWindowTests.NewMain()
            Dim timeline As SchedulerControl = MainWindowTests.Timeline(main)
            ' Selecting a time range on the project's row gives the new task its dates and its
            ' project.
            timeline.SetSelection(New TimeInterval(#3/3/2008#, #3/6/2008#), timeline.Storage.Resources.Items(0))
            MainWindowTests.Click(main, "itmTaskNew")
            Dim dialog As dlgProjectTask = Opened(Of dlgProjectTask)()
            Dim fields As uiProjectTask = MainWindowTests.Find(Of uiProjectTask)(dialog, "UiProjectTask1")
            Assert.Equal(#3/3/2008#, fields.TaskStartDate)
            Assert.Equal(#3/6/2008#, fields.TaskEndDate)
            fields.TaskName = "Roof"
            ' TaskType 3 is expected to be stored as Projecttasklabel 3 and shown under the label
            ' named "Articles".
            fields.TaskType = 3
            fields.TaskStatus = 4
            MainWindowTests.Click(dialog, "itmSave")

            Dim bar As Appointment = Assert.Single(timeline.Storage.Appointments.Items)
            Assert.Equal("Articles", timeline.Storage.Appointments.Labels(bar.LabelId).DisplayName)
            ' The saved bar is reopened to check that type and status come back at the same
            ' positions.
            timeline.SelectAppointment(bar)
            MainWindowTests.Click(main, "itmTaskOpen")
            fields = MainWindowTests.Find(Of uiProjectTask)(Opened(Of dlgProjectTask)(), "UiProjectTask1")
            Assert.Equal(3, fields.TaskType)
            Assert.Equal(4, fields.TaskStatus)
        End Using
        Dim task As ProjecttaskEntity = Assert.Single(StoredTasks())
        Assert.Equal(project.Projectid, task.Projectid)
        Assert.Equal(3, task.Projecttasklabel)
        Assert.Equal(4, task.Projecttaskstatus)
    End Sub

    <Fact>
    Public Sub NewFromATaskDialogIsATaskOfTheSameProject()
        Dim project As ProjectEntity = StoredProject("House")
        StoredTask(project)
        Using main As frmMain = MainWindowTests.NewMain()
            Dim timeline As SchedulerControl = MainWindowTests.Timeline(main)
            ' The one stored task is opened. New from its dialog then opens another task dialog on
            ' the same project.
            timeline.SelectAppointment(timeline.Storage.Appointments.Items(0))
            MainWindowTests.Click(main, "itmTaskOpen")
            MainWindowTests.Click(Opened(Of dlgProjectTask)(), "itmNew")
            Dim dialog As dlgProjectTask = Opened(Of dlgProjectTask)()
            Dim fields As uiProjectTask = MainWindowTests.Find(Of uiProjectTask)(dialog, "UiProjectTask1")
            fields.TaskName = "Walls"
            fields.TaskStartDate = #3/7/2008#
            fields.TaskEndDate = #3/9/2008#
            MainWindowTests.Click(dialog, "itmSave")
            Assert.Equal(2, timeline.Storage.Appointments.Items.Count)
        End Using
        ' Both stored tasks must belong to House.
        Assert.All(StoredTasks(), Sub(task) Assert.Equal(project.Projectid, task.Projectid))
    End Sub

    <Fact>
    Public Sub DeleteAsksThenRemovesTheRow()
        Dim house As ProjectEntity = StoredProject("House")
        StoredTask(house)
        StoredTask(house)
        ' The lambda captures answer, so changing it later changes what the driver returns for the
        ' next box.
        Dim answer As DialogResult = DialogResult.No
        Using main As frmMain = MainWindowTests.NewMain(), driver As New DialogDriver(Function(f) answer)
            Dim timeline As SchedulerControl = MainWindowTests.Timeline(main)
            timeline.SelectAppointment(timeline.Storage.Appointments.Items(0))
            ' Answering No to the question keeps both tasks.
            MainWindowTests.Click(main, "itmTaskDelete")
            Assert.Equal(2, timeline.Storage.Appointments.Items.Count)
            answer = DialogResult.Yes
            MainWindowTests.Click(main, "itmTaskDelete")
            Assert.Single(timeline.Storage.Appointments.Items)
            ' The project goes with its remaining task.
            MainWindowTests.Click(main, "itmProjectDelete")
            Assert.Empty(timeline.Storage.Resources.Items)
            Assert.Equal(3, driver.Captions.Count)
        End Using
        Assert.Empty(StoredTasks())
        Assert.Empty(StoredProjects())
    End Sub

    <Fact>
    Public Sub BarTooltipShowsTheTaskStatusAndCost()
        StoredTask(StoredProject("House"))
        Using main As frmMain = MainWindowTests.NewMain()
            Dim timeline As SchedulerControl = MainWindowTests.Timeline(main)
            ' ShowAppointmentHint returns the hint's arguments for the first bar, built from its
            ' task.
            Dim hint As DevExpress.Utils.ToolTipControllerShowEventArgs = timeline.ShowAppointmentHint(timeline.Storage.Appointments.Items(0), System.Drawing.Point.Empty)
            Assert.Equal("Roof", hint.Title)
            Assert.Equal("Task Status: Researching" & vbCrLf & "Task Cost: $99.5", hint.ToolTip)
        End Using
    End Sub

    <Fact>
    Public Sub DescriptionHandedBackFromTheEditorIsStoredWithTheProject()
        Using main As frmMain = MainWindowTests.NewMain()
            MainWindowTests.Click(main, "itmProjectNew")
            Dim dialog As dlgProject = Opened(Of dlgProject)()
            MainWindowTests.Click(dialog, "itmDescriptionOpen")
            Dim editor As frmDescription = Opened(Of frmDescription)()
            ' The text is set straight on the editor's TextControl. The editor's Save hands it
            ' back to the project dialog, and the dialog's Save stores it as RTF.
            MainWindowTests.Find(Of TextControl)(editor, "TextControl").Text = "Build it by spring"
            MainWindowTests.Click(editor, "itmSave")
            MainWindowTests.Click(dialog, "itmSave")
            Dim description As String = Assert.Single(StoredProjects()).Projectdescription
            Assert.StartsWith("{\rtf", description)
            Assert.Contains("Build it by spring", description)
            ' Delete clears the page; the next Save stores it cleared.
            MainWindowTests.Click(dialog, "itmDescriptionDelete")
            MainWindowTests.Click(dialog, "itmSave")
            Assert.DoesNotContain("Build it by spring", Assert.Single(StoredProjects()).Projectdescription)
        End Using
    End Sub

End Class
