' Dialog for viewing and editing one project entity. The constructor takes an entity, which may be
' Nothing, and fills the detail and description panels from it. Save copies the panel values back
' into the entity, hands it to the owner's save callback, then saves the entity itself. Delete and
' New only pass an entity to callbacks the owner registers through the Set methods. Switching
' ribbon pages brings the matching panel to the front.
Imports TigerPM.Data.EntityClasses
Imports TigerPM.Data.CollectionClasses
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports TigerPM.Data.DatasourceClasses
Imports TigerPM.Data.FactoryClasses
Imports TigerPM.Data.HelperClasses

Public Class dlgProject

    ''' <summary>
    ''' Stays Nothing until Save creates an entity, when the dialog was opened without one.
    ''' </summary>
    Private Project As ProjectEntity
    Public Delegate Sub SaveClicked(ByVal item As ProjectEntity)
    ''' <summary>
    ''' Each callback field holds one delegate; calling its Set method again replaces the previous
    ''' one instead of adding to it.
    ''' </summary>
    Private Save_Clicked As SaveClicked
    Public Delegate Sub DeleteClicked(ByVal item As ProjectEntity)
    Private Delete_Clicked As DeleteClicked
    Public Delegate Sub NewClicked(ByVal item As ProjectEntity)
    Private New_Clicked As NewClicked


    Public Sub New(ByVal item As ProjectEntity)
        InitializeComponent()
        UiDescription1.SetGroupText("Project Description")
        Project = item
        UiProjectDetail1.BringToFront()
        ' The status control gets its storage before SetFields runs, so that storage is already in
        ' place when ProjectStatus is assigned.
        UiProjectDetail1.txtProjectStatus.Storage = SchedulerStorage1
        If Project Is Nothing = False Then
            SetFields()
        End If
    End Sub

    Public Sub SetNewClick(ByVal item As NewClicked)
        New_Clicked = item
    End Sub
    Public Sub SetDeleteClick(ByVal item As DeleteClicked)
        Delete_Clicked = item
    End Sub

    Public Sub SetSaveClick(ByVal item As SaveClicked)
        Save_Clicked = item
    End Sub


#Region "Set Form Fields"

    Private Sub SetFields()
        With UiProjectDetail1
            .ProjectBudget = Project.Projectbudgetcost
            .ProjectName = Project.Projectname
            .ProjectStatus = Project.Projectstatus
            .StartDate = Project.Projectstartdate
            .EndDate = Project.Projectcompletiondate
        End With
        ' An empty or Nothing description skips the call, because VB treats Nothing as equal to
        ' "". The control then keeps whatever text it already had.
        If Project.Projectdescription <> "" Then
            UiDescription1.SetTextControlText(Project.Projectdescription)
        End If
    End Sub

#End Region

#Region "Save Project to the database"
    Private Sub Save()
        Try
            ' A dialog opened with no project saves the fields as a new one.
            If Project Is Nothing Then Project = New ProjectEntity()
            With UiProjectDetail1
                Project.Projectbudgetcost = .ProjectBudget
                Project.Projectname = .ProjectName
                Project.Projectstatus = .ProjectStatus
                Project.Projectstartdate = .StartDate
                Project.Projectcompletiondate = .EndDate
            End With
            Project.Projectdescription = UiDescription1.GetTextControlText()
            ' The callback runs before the entity's own Save. It sees the new field values, and it
            ' has already run if the Save below throws.
            If Save_Clicked Is Nothing = False Then Save_Clicked.Invoke(Project)
            Project.Save(True)
        Catch ex As Exception
            ' Any failure, whether from the callback or from the save, is shown as the full
            ' exception text. The dialog stays open with its edits.
            XtraMessageBox.Show(ex.ToString, "Project Save Error")
        End Try

    End Sub
#End Region

#Region "Toolbar"
    Private Sub itmClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmClose.ItemClick
        Me.Close()
    End Sub

    Private Sub itmDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDelete.ItemClick
        ' With no delete handler registered, the button does nothing, and no confirmation is
        ' shown.
        If Delete_Clicked Is Nothing Then Return
        If XtraMessageBox.Show("Are you sure you want to delete the selected Project?", "Delete Confirmation", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' If the dialog was opened with Nothing and never saved, the handler receives Nothing.
            Delete_Clicked.Invoke(Project)
            Me.Close()
        End If
    End Sub

    Private Sub itmDescriptionDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDescriptionDelete.ItemClick
        UiDescription1.DeleteDetails()
    End Sub

    Private Sub itmDescriptionOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDescriptionOpen.ItemClick
        UiDescription1.OpenDetails()
    End Sub
    Private Sub itmDescriptionPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmDescriptionPrint.ItemClick
        UiDescription1.PrintDetails()
    End Sub

    Private Sub itmNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmNew.ItemClick
        ' The handler gets a fresh, unsaved project. This dialog is not reset.
        If New_Clicked Is Nothing = False Then New_Clicked.Invoke(New Data.EntityClasses.ProjectEntity)
    End Sub

    Private Sub itmRefresh_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmRefresh.ItemClick
        ' Reloads from the in-memory entity, not from the database. Unsaved edits to the detail
        ' fields are lost. With no project there is nothing to reload.
        If Project Is Nothing = False Then SetFields()
    End Sub

    Private Sub itmSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmSave.ItemClick
        Save()
    End Sub
#End Region

    Private Sub RibbonControl_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RibbonControl.SelectedPageChanged
        ' Pages are matched by caption text, so the first case wins if both pages share a caption.
        ' Any other page leaves the panel order unchanged.
        Select Case RibbonControl.SelectedPage.Text
            Case rbpDescription.Text
                UiDescription1.BringToFront()
            Case rbpHome.Text
                UiProjectDetail1.BringToFront()
        End Select
    End Sub
End Class
