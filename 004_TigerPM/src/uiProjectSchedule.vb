' Shows projects as scheduler resources and project tasks as appointments, loading both through
' entity collections whose rows GetRow hands back as entities. The public commands (new, open,
' delete, print) find the current selection through GetSelectedProject and GetSelectedProjectTask,
' then open non-modal project or task dialogs. Those dialogs call back into the private *_Clicked
' handlers, which add entities to the collections, delete them, or refresh the scheduler. The
' SelectionChanged handler keeps SelectedAppointment in step with the scheduler selection, and the
' tooltip handler puts task status and cost into the appointment tooltip.
Imports TigerPM.Data.EntityClasses
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.HelperClasses
Imports SD.LLBLGen.Pro.ORMSupportClasses


Public Class uiProjectSchedule : Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' First selected appointment. Only SelectionChanged sets it and GetSelectedProjectTask reads
    ''' it, so it stays Nothing until the scheduler raises a selection change.
    ''' </summary>
    Private SelectedAppointment As DevExpress.XtraScheduler.Appointment

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SchedulerStorage1.Appointments.Labels.Clear()
        SchedulerStorage1.Appointments.Statuses.Clear()

        ScheduleItem.SetTaskLabel(SchedulerStorage1)
        ScheduleItem.SetTaskStatus(SchedulerStorage1)

    End Sub

    Public Sub FillData()
        'Retrieve all projects in database 
        Try
            ' A Nothing filter fetches every row; a failure shows the exception text and loading
            ' still goes on to the tasks.
            ProjectCollection1.GetMulti(Nothing)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.ToString(), "Error Retrieving Projects")
        End Try

        'Retrieve all Project Tasks in database 
        Try
            ProjecttaskCollection1.GetMulti(Nothing)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.ToString(), "Error Retrieving Project Tasks")
        End Try

    End Sub

    Public Sub PrintTimeline()
        SchedulerControl1.ShowPrintOptionsForm()
    End Sub

    Public Sub PrintPreviewTimeline()
        SchedulerControl1.ShowPrintPreview()
    End Sub

    Public Sub OpenProject()
        ' GetSelectedProject reads the selected resource again on each call, so it is called once
        ' to check and once to pass.
        If GetSelectedProject() Is Nothing Then
            Return
        End If
        OpenProjectDialog(GetSelectedProject())
    End Sub

    Private Sub OpenProjectDialog(ByVal item As TigerPM.Data.EntityClasses.ProjectEntity)
        If item Is Nothing Then
            Return
        End If

        Dim projectForm As New dlgProject(item)
        ' The delegates let the dialog's delete, new and save actions run this control's handlers,
        ' which keep the bound collections and the scheduler in step.
        projectForm.SetDeleteClick(AddressOf DeleteProject_Clicked)
        projectForm.SetNewClick(AddressOf NewProject_Clicked)
        projectForm.SetSaveClick(AddressOf SaveProject_Clicked)

        projectForm.Show()          'note that it's a non modal form
    End Sub
    Private Sub OpenTaskDialog(ByVal item As TigerPM.Data.EntityClasses.ProjecttaskEntity)
        If item Is Nothing Then
            Return
        End If

        Dim projecttaskForm As New dlgProjectTask(item)
        projecttaskForm.SetDeleteClick(AddressOf DeleteTask_Clicked)
        projecttaskForm.SetNewClick(AddressOf NewProjectTask_Clicked)
        projecttaskForm.SetSaveClick(AddressOf SaveProjectTask_Clicked)

        projecttaskForm.Show()          'note that it's a non modal form
    End Sub

    Public Sub OpenTask()
        If GetSelectedProjectTask() Is Nothing Then
            Return
        End If
        OpenTaskDialog(GetSelectedProjectTask())
    End Sub

    Public Sub NewTask()
        ' No selected resource means there is no project row to attach the task to.
        If SchedulerControl1.SelectedResource Is Nothing Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please create a project before adding project tasks.", "Project Task Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return
        End If

        Dim newTaskEntity As New ProjecttaskEntity
        ' The resource Id becomes the task's project, so the new task appears in that project's
        ' row.
        newTaskEntity.Projectid = SchedulerControl1.SelectedResource.Id
        ' Comparing a DateTime to Nothing compares it to its default value, so only interval
        ' bounds that were actually set are copied onto the task.
        If SchedulerControl1.SelectedInterval.Start <> Nothing Then
            newTaskEntity.Projecttaskfromdate = SchedulerControl1.SelectedInterval.Start
        End If
        If SchedulerControl1.SelectedInterval.End <> Nothing Then
            newTaskEntity.Projecttasktodate = SchedulerControl1.SelectedInterval.End
        End If
        OpenTaskDialog(newTaskEntity)
    End Sub

    Public Sub NewProject()
        Dim newProjectEntity As New ProjectEntity
        OpenProjectDialog(newProjectEntity)
    End Sub

    Public Sub DeleteTask()
        If GetSelectedProjectTask() Is Nothing Then
            Return
        End If

        ' The task is removed only after a Yes answer; any other answer leaves everything
        ' unchanged.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete the selected Project Task?", "Delete Confirmation", Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            DeleteTask_Clicked(GetSelectedProjectTask())
        End If
    End Sub

    Public Sub DeleteProject()
        If GetSelectedProject() Is Nothing Then
            Return
        End If

        If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete the selected Project?", "Delete Confirmation", Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            DeleteProject_Clicked(GetSelectedProject())
        End If
    End Sub

    Private Sub DeleteTask_Clicked(ByVal item As TigerPM.Data.EntityClasses.ProjecttaskEntity)
        Try
            ' The entity leaves the collection first and is then deleted in the database; if
            ' either step throws, its exception text is shown and the remaining step does not run.
            ProjecttaskCollection1.Remove(item)
            item.Delete()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.ToString, "Error Deleting Project Task")
        End Try
    End Sub

    Private Sub DeleteProject_Clicked(ByVal item As TigerPM.Data.EntityClasses.ProjectEntity)
        Try
            ProjectCollection1.Remove(item)
            item.Delete()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.ToString, "Error Deleting Project")
        End Try
    End Sub

    Private Sub NewProjectTask_Clicked(ByVal item As TigerPM.Data.EntityClasses.ProjecttaskEntity)
        ' The dialog's New action passes a fresh entity back here, so the user can chain new items
        ' from an open dialog.
        If item Is Nothing Then
            Return
        End If
        OpenTaskDialog(item)

    End Sub

    Private Sub NewProject_Clicked(ByVal item As TigerPM.Data.EntityClasses.ProjectEntity)
        If item Is Nothing Then
            Return
        End If
        OpenProjectDialog(item)

    End Sub

    Private Sub SaveProjectTask_Clicked(ByVal item As TigerPM.Data.EntityClasses.ProjecttaskEntity)
        ' Only entities flagged as new are added, so saving an existing project task does not put
        ' a second copy into the collection; RefreshData then redraws the timeline.
        If item.IsNew Then
            ProjecttaskCollection1.Add(item)
        End If
        SchedulerControl1.RefreshData()

    End Sub
    Private Sub SaveProject_Clicked(ByVal item As TigerPM.Data.EntityClasses.ProjectEntity)
        If item.IsNew Then
            ProjectCollection1.Add(item)
        End If
        SchedulerControl1.RefreshData()

    End Sub

    Public Function GetSelectedProject() As TigerPM.Data.EntityClasses.ProjectEntity

        If SchedulerControl1.SelectedResource Is Nothing Then
            Return Nothing
        End If

        ' GetRow returns the data object behind the resource, which is cast to ProjectEntity.
        Return CType(SchedulerControl1.SelectedResource.GetRow(SchedulerStorage1), ProjectEntity)

    End Function
    Public Function GetSelectedProjectTask() As TigerPM.Data.EntityClasses.ProjecttaskEntity

        ' The selection count is read from the control, but the entity comes from
        ' SelectedAppointment, which SelectionChanged sets to item 0 of the same selection.
        If SchedulerControl1.SelectedAppointments.Count = 0 Then
            Return Nothing
        End If

        Return CType(SelectedAppointment.GetRow(SchedulerStorage1), ProjecttaskEntity)

    End Function

    ''' <summary>
    ''' A double-click with no appointment selected starts a new task for the selected project and
    ''' interval; otherwise it opens the selected task.
    ''' </summary>
    Private Sub SchedulerControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedulerControl1.DoubleClick
        If SchedulerControl1.SelectedAppointments.Count = 0 Then
            NewTask()
        Else
            OpenTask()
        End If

    End Sub

    Private Sub SchedulerControl1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedulerControl1.SelectionChanged

        If SchedulerControl1.SelectedAppointments.Count = 0 Then
            SelectedAppointment = Nothing
        Else
            ' With several appointments selected, only the first one is tracked.
            SelectedAppointment = SchedulerControl1.SelectedAppointments.Item(0)
        End If

    End Sub

    Private Function GetCustomDescription(ByVal apt As DevExpress.XtraScheduler.Drawing.AppointmentViewInfo) As String
        Dim taskItem As TigerPM.Data.EntityClasses.ProjecttaskEntity
        taskItem = CType(apt.Appointment.GetRow(SchedulerStorage1), ProjecttaskEntity)
        If (taskItem Is Nothing) Then
            Return ""
        End If
        Dim str As String = ""
        ' Projecttaskstatus is used as an index into the status list: a value of 2 shows the
        ' DisplayName of the third status, and a cost of 150 gives the line "Task Cost: $150".
        str = String.Format("Task Status: {0}", SchedulerStorage1.Appointments.Statuses(taskItem.Projecttaskstatus).DisplayName)
        str = str + vbCrLf
        str = str + String.Format("Task Cost: ${0}", taskItem.Projecttaskcost)
        Return str

    End Function

    Private Sub ToolTip_BeforeShow(ByVal sender As Object, ByVal e As DevExpress.Utils.ToolTipControllerShowEventArgs) Handles ToolTip.BeforeShow
        Try
            Dim ttController As DevExpress.Utils.ToolTipController = CType(sender, DevExpress.Utils.ToolTipController)
            ' If the active object is not an AppointmentViewInfo, CType throws and the empty Catch
            ' leaves the default tooltip unchanged. A Nothing object passes the cast and exits at
            ' the check below.
            Dim appointmentViewInfo As DevExpress.XtraScheduler.Drawing.AppointmentViewInfo = CType(ttController.ActiveObject, DevExpress.XtraScheduler.Drawing.AppointmentViewInfo)
            If appointmentViewInfo Is Nothing Then
                Return
            End If

            e.IconType = DevExpress.Utils.ToolTipIconType.Information
            ' The original tooltip text becomes the title, and the body is replaced by the status
            ' and cost lines.
            e.Title = e.ToolTip
            e.ToolTip = GetCustomDescription(appointmentViewInfo)
        Catch ex As Exception
            ' nop
        End Try
    End Sub

End Class
