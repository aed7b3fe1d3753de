' Builds the main window, which hosts a home view and a projects view and switches between them as
' the ribbon page changes. At startup the constructor creates the database file if it is absent,
' then loads the home site, applies branding to the banner item and fills the projects view, in
' that order. Menu, project and task buttons pass straight through to the projects view, which
' holds the project list and the current selection. Chart buttons read that list or selection and
' open modeless chart dialogs, reloading a project's tasks from the database for task charts.
Imports TigerPM.Data
Imports System.IO
Imports DevExpress.Utils
Imports TigerPM.Data.EntityClasses
Imports DevExpress.XtraEditors

Public Class frmMain

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try

            ' The database must exist before LoadSite and FillData run, because both read from it;
            ' an existing file is left untouched.
            If Not File.Exists(Database.DataPath) Then
                Database.CreateDatabase()
            End If

            'Set first "page (tab)"
            RibbonControl.SelectedPage = rbpHome

            'Load site
            UiHome1.LoadSite()

            'Apply branding
            AlneLio.Rebrander.Brand.GetCurrentBranding.AddPictureBarItem(itmBanner)

            UiProjects1.FillData()

        Catch ex As Exception
            ' Any failure during startup lands here, and ex.ToString shows the full exception
            ' text, stack trace included, before the form is closed.
            XtraMessageBox.Show(ex.ToString, "Software Initialization Error")
            Me.Close()
        End Try
    End Sub

#Region "SelectedPageChanged"
    Private Sub RibbonControl_SelectedPageChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonControl.SelectedPageChanged
        ' Pages are matched by caption text, so two pages sharing a caption would always take the
        ' first matching case; a page with no case leaves the current view in front.
        Select Case RibbonControl.SelectedPage.Text
            Case rbpHome.Text
                UiHome1.BringToFront()
            Case rbpProjects.Text
                UiProjects1.BringToFront()
        End Select
    End Sub
#End Region

#Region "Global Menu Click handlers"
    Private Sub itmClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmClose.ItemClick
        Me.Close()
    End Sub
    Private Sub itmPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPrint.ItemClick
        ' Printing and preview act on the projects view's timeline, whichever ribbon page is
        ' selected.
        UiProjects1.PrintTimeline()
    End Sub
    Private Sub itmPrintPreview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPrintPreview.ItemClick
        UiProjects1.PrintPreviewTimeline()
    End Sub
#End Region

#Region "Project Click handlers"
    Private Sub itmProjectDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmProjectDelete.ItemClick
        UiProjects1.DeleteProject()
    End Sub
    Private Sub itmProjectNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmProjectNew.ItemClick
        UiProjects1.NewProject()
    End Sub
    Private Sub itmProjectOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmProjectOpen.ItemClick
        UiProjects1.OpenProject()
    End Sub
#End Region

#Region "Task Click handlers"
    Private Sub itmTaskDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTaskDelete.ItemClick
        UiProjects1.DeleteTask()
    End Sub
    Private Sub itmTaskNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTaskNew.ItemClick
        UiProjects1.NewTask()
    End Sub
    Private Sub itmTaskOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmTaskOpen.ItemClick
        UiProjects1.OpenTask()
    End Sub
#End Region

#Region "Chart Handlers"
    Private Sub itmChartProjectBudget_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmChartProjectBudget.ItemClick
        ' With no projects loaded the button does nothing and no message is shown.
        If UiProjects1.ProjectCollection1.Count = 0 Then Exit Sub
        Dim chartDialog As New dlgProjectBudgetChart
        ' The dialog receives the same collection object the projects view holds.
        chartDialog.Projects = UiProjects1.ProjectCollection1
        chartDialog.Show()
    End Sub
    Private Sub itmChartProjectTimeline_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmChartProjectTimeline.ItemClick
        If UiProjects1.ProjectCollection1.Count = 0 Then Exit Sub
        Dim chartDialog As New dlgProjectGantChart
        chartDialog.Projects = UiProjects1.ProjectCollection1
        chartDialog.Show()
    End Sub
    Private Sub itmChartTasksBudget_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmChartTasksBudget.ItemClick
        ' Task charts need a selected project; with none, the click is ignored.
        If UiProjects1.GetSelectedProject Is Nothing Then Exit Sub
        Try
            Dim Chart As New dlgTaskBudgetChart
            ' A new entity is fetched by the selected project's key, so the chart gets tasks as
            ' currently stored in the database rather than whatever the selected object holds in
            ' memory.
            Dim project As New ProjectEntity
            project.FetchUsingPK(UiProjects1.GetSelectedProject.Projectid) 'Load the tasks from the db

            Chart.Tasks = project.Projecttask
            Chart.Show()
        Catch ex As Exception
            ' A failed fetch or dialog load is reported here and the handler returns without
            ' opening a chart.
            XtraMessageBox.Show(ex.ToString, "Error Loading Chart")
        End Try

    End Sub
    Private Sub itmChartTaskTimeline_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmChartTaskTimeline.ItemClick
        ' Same flow as the task budget chart, only a timeline dialog is opened instead.
        If UiProjects1.GetSelectedProject Is Nothing Then Exit Sub
        Try
            Dim Chart As New dlgTaskTimeChart
            Dim project As New ProjectEntity
            project.FetchUsingPK(UiProjects1.GetSelectedProject.Projectid) 'Load the tasks from the db

            Chart.Tasks = project.Projecttask
            Chart.Show()
        Catch ex As Exception
            XtraMessageBox.Show(ex.ToString, "Error Loading Chart")
        End Try
    End Sub
#End Region

End Class
