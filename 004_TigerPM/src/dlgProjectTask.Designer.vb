<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProjectTask
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgProjectTask))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.itmNew = New DevExpress.XtraBars.BarButtonItem
        Me.itmSave = New DevExpress.XtraBars.BarButtonItem
        Me.itmDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmClose = New DevExpress.XtraBars.BarButtonItem
        Me.itmRefresh = New DevExpress.XtraBars.BarButtonItem
        Me.itmDescriptionOpen = New DevExpress.XtraBars.BarButtonItem
        Me.itmDescriptionDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmCriteriaOpen = New DevExpress.XtraBars.BarButtonItem
        Me.itmCriteriaDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmDescriptionPrint = New DevExpress.XtraBars.BarButtonItem
        Me.itmCriteriaPrint = New DevExpress.XtraBars.BarButtonItem
        Me.rbpTask = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbpDescription = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbpCriteria = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl
        Me.UiProjectTask1 = New TigerPM.uiProjectTask
        Me.uiCriteria = New TigerPM.uiDescription
        Me.UiDescription = New TigerPM.uiDescription
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonKeyTip = ""
        Me.RibbonControl.ApplicationIcon = My.Resources.Resources.TigerBlue32
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.itmNew, Me.itmSave, Me.itmDelete, Me.itmClose, Me.itmRefresh, Me.itmDescriptionOpen, Me.itmDescriptionDelete, Me.itmCriteriaOpen, Me.itmCriteriaDelete, Me.itmDescriptionPrint, Me.itmCriteriaPrint})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 11
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rbpTask, Me.rbpDescription, Me.rbpCriteria})
        Me.RibbonControl.SelectedPage = Me.rbpTask
        Me.RibbonControl.Size = New System.Drawing.Size(729, 143)
        '
        'itmNew
        '
        Me.itmNew.Caption = "New"
        Me.itmNew.Id = 0
        Me.itmNew.LargeGlyph = My.Resources.Resources.New32
        Me.itmNew.Name = "itmNew"
        '
        'itmSave
        '
        Me.itmSave.Caption = "Save"
        Me.itmSave.Id = 1
        Me.itmSave.LargeGlyph = My.Resources.Resources.Save32
        Me.itmSave.Name = "itmSave"
        '
        'itmDelete
        '
        Me.itmDelete.Caption = "Delete"
        Me.itmDelete.Id = 2
        Me.itmDelete.LargeGlyph = My.Resources.Resources.Delete32
        Me.itmDelete.Name = "itmDelete"
        '
        'itmClose
        '
        Me.itmClose.Caption = "Close"
        Me.itmClose.Id = 3
        Me.itmClose.LargeGlyph = My.Resources.Resources.Close32
        Me.itmClose.Name = "itmClose"
        '
        'itmRefresh
        '
        Me.itmRefresh.Caption = "Refresh"
        Me.itmRefresh.Id = 4
        Me.itmRefresh.LargeGlyph = My.Resources.Resources.Refresh32
        Me.itmRefresh.Name = "itmRefresh"
        '
        'itmDescriptionOpen
        '
        Me.itmDescriptionOpen.Caption = "Open"
        Me.itmDescriptionOpen.Id = 5
        Me.itmDescriptionOpen.LargeGlyph = My.Resources.Resources.Open32
        Me.itmDescriptionOpen.Name = "itmDescriptionOpen"
        '
        'itmDescriptionDelete
        '
        Me.itmDescriptionDelete.Caption = "Delete"
        Me.itmDescriptionDelete.Id = 6
        Me.itmDescriptionDelete.LargeGlyph = My.Resources.Resources.Delete32
        Me.itmDescriptionDelete.Name = "itmDescriptionDelete"
        '
        'itmCriteriaOpen
        '
        Me.itmCriteriaOpen.Caption = "Open"
        Me.itmCriteriaOpen.Id = 7
        Me.itmCriteriaOpen.LargeGlyph = My.Resources.Resources.Open32
        Me.itmCriteriaOpen.Name = "itmCriteriaOpen"
        '
        'itmCriteriaDelete
        '
        Me.itmCriteriaDelete.Caption = "Delete"
        Me.itmCriteriaDelete.Id = 8
        Me.itmCriteriaDelete.LargeGlyph = My.Resources.Resources.Delete32
        Me.itmCriteriaDelete.Name = "itmCriteriaDelete"
        '
        'itmDescriptionPrint
        '
        Me.itmDescriptionPrint.Caption = "Print"
        Me.itmDescriptionPrint.Id = 9
        Me.itmDescriptionPrint.LargeGlyph = My.Resources.Resources.Print32
        Me.itmDescriptionPrint.Name = "itmDescriptionPrint"
        '
        'itmCriteriaPrint
        '
        Me.itmCriteriaPrint.Caption = "Print"
        Me.itmCriteriaPrint.Id = 10
        Me.itmCriteriaPrint.LargeGlyph = My.Resources.Resources.Print32
        Me.itmCriteriaPrint.Name = "itmCriteriaPrint"
        '
        'rbpTask
        '
        Me.rbpTask.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.rbpTask.KeyTip = ""
        Me.rbpTask.Name = "rbpTask"
        Me.rbpTask.Text = "Task"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmNew)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmSave)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmRefresh)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmDelete, True)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.itmClose)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        '
        'rbpDescription
        '
        Me.rbpDescription.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3})
        Me.rbpDescription.KeyTip = ""
        Me.rbpDescription.Name = "rbpDescription"
        Me.rbpDescription.Text = "Description"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmDescriptionOpen)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmDescriptionPrint)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.itmDescriptionDelete)
        Me.RibbonPageGroup3.KeyTip = ""
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.ShowCaptionButton = False
        Me.RibbonPageGroup3.Text = "Description"
        '
        'rbpCriteria
        '
        Me.rbpCriteria.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.rbpCriteria.KeyTip = ""
        Me.rbpCriteria.Name = "rbpCriteria"
        Me.rbpCriteria.Text = "Criteria"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmCriteriaOpen)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmCriteriaPrint)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmCriteriaDelete)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "Criteria"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 428)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(729, 25)
        '
        'ClientPanel
        '
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Controls.Add(Me.UiProjectTask1)
        Me.ClientPanel.Controls.Add(Me.uiCriteria)
        Me.ClientPanel.Controls.Add(Me.UiDescription)
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 143)
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(729, 285)
        Me.ClientPanel.TabIndex = 2
        '
        'UiProjectTask1
        '
        Me.UiProjectTask1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiProjectTask1.Location = New System.Drawing.Point(0, 0)
        Me.UiProjectTask1.Name = "UiProjectTask1"
        Me.UiProjectTask1.Size = New System.Drawing.Size(729, 285)
        Me.UiProjectTask1.TabIndex = 0
        Me.UiProjectTask1.TaskEndDate = New Date(CType(0, Long))
        Me.UiProjectTask1.TaskName = ""
        Me.UiProjectTask1.TaskPrice = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UiProjectTask1.TaskStartDate = New Date(CType(0, Long))
        '
        'uiCriteria
        '
        Me.uiCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiCriteria.Location = New System.Drawing.Point(0, 0)
        Me.uiCriteria.Name = "uiCriteria"
        Me.uiCriteria.Size = New System.Drawing.Size(729, 285)
        Me.uiCriteria.TabIndex = 2
        '
        'UiDescription
        '
        Me.UiDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiDescription.Location = New System.Drawing.Point(0, 0)
        Me.UiDescription.Name = "UiDescription"
        Me.UiDescription.Size = New System.Drawing.Size(729, 285)
        Me.UiDescription.TabIndex = 1
        '
        'SchedulerStorage1
        '
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.SystemColors.Window, "None", "&None"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(190, Byte), Integer)), "Adsense", "&Adsense"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(255, Byte), Integer)), "Affiliate", "A&ffiliate"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(156, Byte), Integer)), "Articles", "A&rticles"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(199, Byte), Integer)), "Copywriting", "&Copywriting"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(147, Byte), Integer)), "Ebook", "&Ebook"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer)), "Graphics", "&Graphics"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(152, Byte), Integer)), "Hosting", "&Hosting"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(233, Byte), Integer)), "Joint Venture", "&Joint Venture"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(223, Byte), Integer)), "Keyword", "&Keyword"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(165, Byte), Integer)), "Membership", "&Membership"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), "SEO", "&SEO"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(147, Byte), Integer)), "Software", "S&oftware"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer)), "Script", "S&cript"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer)), "Script Installation", "Script &Installation"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer)), "Website", "&Website"))
        Me.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer)), "Video", "&Video"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Free, System.Drawing.Color.LightSeaGreen, "Completed", "&Completed"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Tentative, System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(226, Byte), Integer)), "Delayed", "&Delayed"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Busy, System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(226, Byte), Integer)), "On Time", "&On Time"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.OutOfOffice, System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer)), "Postponed", "&Postponed"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Custom, System.Drawing.Color.Sienna, "Researching", "&Researching"))
        '
        'dlgProjectTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 453)
        Me.Controls.Add(Me.ClientPanel)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlgProjectTask"
        Me.Ribbon = Me.RibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "Project Task"
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents rbpTask As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents itmNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbpDescription As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rbpCriteria As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents UiDescription As TigerPM.uiDescription
    Friend WithEvents UiProjectTask1 As TigerPM.uiProjectTask
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents itmDescriptionOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmDescriptionDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmCriteriaOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmCriteriaDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents uiCriteria As TigerPM.uiDescription
    Friend WithEvents itmDescriptionPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmCriteriaPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
End Class
