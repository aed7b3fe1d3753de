''' <summary>
''' A dialog that edits one project task entity through three stacked panels: task fields,
''' description and criteria. Opening or refreshing copies the entity's values into the controls,
''' and saving copies them back before the entity persists itself. The owner registers save, delete
''' and new callbacks after construction; each one is optional and is checked for Nothing before
''' use. The entity given to the constructor is the state shared by loading, saving, deleting and
''' creating a new task, and choosing a ribbon page decides which panel is in front.
''' </summary>
Public Class dlgProjectTask

#Region " Class Member Declarations "
    ''' <summary>
    ''' The entity being edited; when it is Nothing the controls stay blank and Save does nothing.
    ''' </summary>
    Private task As Data.EntityClasses.ProjecttaskEntity
    ''' <summary>
    ''' Each callback stays Nothing until the owner calls the matching Set method, so clicks made
    ''' before that are ignored.
    ''' </summary>
    Private Save_Clicked As SaveClicked
    Private Delete_Clicked As DeleteClicked
    Private New_Clicked As NewClicked

    Public Delegate Sub DeleteClicked(ByVal task As Data.EntityClasses.ProjecttaskEntity)
    Public Delegate Sub NewClicked(ByVal task As Data.EntityClasses.ProjecttaskEntity)
    Public Delegate Sub SaveClicked(ByVal task As Data.EntityClasses.ProjecttaskEntity)
#End Region

#Region " Construction and Destructor "
    ''' <summary>
    ''' The scheduler storage is cleared and refilled with ScheduleItem's statuses and labels before
    ''' it is attached to the status and type editors, and SetFields runs only after that
    ''' attachment.
    ''' </summary>
    Public Sub New(ByVal ProjectTask As Data.EntityClasses.ProjecttaskEntity)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        UiDescription.SetGroupText("Task Description")
        uiCriteria.SetGroupText("Task Criteria")

        task = ProjectTask

        UiProjectTask1.BringToFront()
        SchedulerStorage1.Appointments.Statuses.Clear()
        SchedulerStorage1.Appointments.Labels.Clear()
        ScheduleItem.SetTaskStatus(SchedulerStorage1)
        ScheduleItem.SetTaskLabel(SchedulerStorage1)
        UiProjectTask1.txtTaskStatus.Storage = SchedulerStorage1
        UiProjectTask1.txtTaskType.Storage = SchedulerStorage1

        If Not task Is Nothing Then
            SetFields()
        End If
    End Sub
#End Region

#Region " Class Public Methods "
    Public Sub SetNewClick(ByVal item As NewClicked)
        New_Clicked = item
    End Sub

    Public Sub SetDeleteClick(ByVal item As DeleteClicked)
        Delete_Clicked = item
    End Sub

    Public Sub SetSaveClick(ByVal item As SaveClicked)
        Save_Clicked = item
    End Sub
#End Region

#Region " Class Private Methods "
    ''' <summary>
    ''' Shared by the constructor and Refresh. Cost moves through CDec here and CDbl in Save, so the
    ''' control holds a Decimal while the entity holds a Double.
    ''' </summary>
    Private Sub SetFields()
        If task Is Nothing Then
            Return
        End If

        With UiProjectTask1
            .TaskEndDate = task.Projecttasktodate
            .TaskStartDate = task.Projecttaskfromdate
            .TaskStatus = task.Projecttaskstatus
            .TaskName = task.Projecttaskname
            .TaskPrice = CDec(task.Projecttaskcost)
            .TaskType = task.Projecttasklabel
        End With

        ' An empty description or criteria leaves the control's current text in place, so a
        ' Refresh does not blank text that was typed but not saved.
        If task.Projecttaskdescription <> "" Then
            UiDescription.SetTextControlText(task.Projecttaskdescription)
        End If

        If task.Projecttaskcriteria <> "" Then
            uiCriteria.SetTextControlText(task.Projecttaskcriteria)
        End If

    End Sub
#End Region

#Region " Control Event Handlers "
    Private Sub itmClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmClose.ItemClick
        Me.Close()
    End Sub
    Private Sub itmCriteriaDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmCriteriaDelete.ItemClick

        uiCriteria.DeleteDetails()
    End Sub

    Private Sub itmCriteriaOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmCriteriaOpen.ItemClick
        uiCriteria.OpenDetails()
    End Sub

    ''' <summary>
    ''' The dialog never deletes the entity itself; it only hands the task to the owner's callback.
    ''' </summary>
    Private Sub itmDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDelete.ItemClick

        If Delete_Clicked Is Nothing Then
            Return
        End If
        ' The prompt appears only when a delete callback exists. Answering Yes invokes the
        ' callback and then closes the dialog, and answering No leaves everything unchanged.
        If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete the selected Project Task?", "Delete Confirmation", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Delete_Clicked.Invoke(task)
            Me.Close()
        End If

    End Sub

    Private Sub itmDescriptionDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDescriptionDelete.ItemClick

        UiDescription.DeleteDetails()

    End Sub

    Private Sub itmDescriptionOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDescriptionOpen.ItemClick

        UiDescription.OpenDetails()

    End Sub

    Private Sub itmNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmNew.ItemClick

        If Not New_Clicked Is Nothing Then
            ' The handler gets a fresh, unsaved task of the same project. This dialog keeps editing its own task.
            New_Clicked.Invoke(New Data.EntityClasses.ProjecttaskEntity With {.Projectid = task.Projectid})
        End If

    End Sub

    Private Sub itmRefresh_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmRefresh.ItemClick
        ' Reloads the controls from the in-memory entity rather than the database, overwriting
        ' unsaved edits except where the entity's text is empty.
        SetFields()
    End Sub

    Private Sub itmSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmSave.ItemClick

        ' Save the Current Project Task
        Save()

    End Sub
    ''' <summary>
    ''' Every control value is written into the entity first, so the save callback receives the
    ''' fully updated task.
    ''' </summary>
    Private Sub Save()

        If Not task Is Nothing Then

            Try
                With Me.UiProjectTask1
                    task.Projecttasktodate = .TaskEndDate
                    task.Projecttaskfromdate = .TaskStartDate
                    task.Projecttaskstatus = .TaskStatus
                    task.Projecttaskname = .TaskName
                    task.Projecttaskcost = CDbl(.TaskPrice)
                    task.Projecttasklabel = .TaskType
                End With

                task.Projecttaskdescription = UiDescription.GetTextControlText

                task.Projecttaskcriteria = uiCriteria.GetTextControlText

                ' The callback runs before task.Save, so it sees changes that are not yet
                ' persisted. If it throws, the persist step is skipped and the error is shown
                ' instead.
                If Not Save_Clicked Is Nothing Then

                    Save_Clicked.Invoke(task)

                End If

                task.Save(True)
            Catch ex As Exception
                ' Exceptions are shown in full and not rethrown, so the dialog stays open with the
                ' user's edits intact.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.ToString, "Save Error")
            End Try

        End If

    End Sub

    Private Sub RibbonControl_SelectedPageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonControl.SelectedPageChanged
        ' Pages are matched by caption text, so the first Case with an equal caption wins. A page
        ' whose caption matches none of the cases leaves the current panel in front.
        Select Case RibbonControl.SelectedPage.Text
            Case rbpCriteria.Text
                uiCriteria.BringToFront()
            Case rbpDescription.Text
                UiDescription.BringToFront()
            Case rbpTask.Text
                UiProjectTask1.BringToFront()
        End Select

    End Sub
    Private Sub itmDescriptionPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDescriptionPrint.ItemClick
        UiDescription.PrintDetails()
    End Sub

    Private Sub itmCriteriaPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmCriteriaPrint.ItemClick
        uiCriteria.PrintDetails()
    End Sub
#End Region


End Class
