<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProject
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgProject))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.itmNew = New DevExpress.XtraBars.BarButtonItem
        Me.itmSave = New DevExpress.XtraBars.BarButtonItem
        Me.itmRefresh = New DevExpress.XtraBars.BarButtonItem
        Me.itmDelete = New DevExpress.XtraBars.BarButtonItem
        Me.itmClose = New DevExpress.XtraBars.BarButtonItem
        Me.itmDescriptionOpen = New DevExpress.XtraBars.BarButtonItem
        Me.itmDescriptionPrint = New DevExpress.XtraBars.BarButtonItem
        Me.itmDescriptionDelete = New DevExpress.XtraBars.BarButtonItem
        Me.rbpHome = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.rbpDescription = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl
        Me.UiProjectDetail1 = New TigerPM.uiProjectDetail
        Me.UiDescription1 = New TigerPM.uiDescription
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
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.itmNew, Me.itmSave, Me.itmRefresh, Me.itmDelete, Me.itmClose, Me.itmDescriptionOpen, Me.itmDescriptionPrint, Me.itmDescriptionDelete})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 8
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rbpHome, Me.rbpDescription})
        Me.RibbonControl.SelectedPage = Me.rbpHome
        Me.RibbonControl.Size = New System.Drawing.Size(532, 149)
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
        'itmRefresh
        '
        Me.itmRefresh.Caption = "Refresh"
        Me.itmRefresh.Id = 2
        Me.itmRefresh.LargeGlyph = My.Resources.Resources.Refresh32
        Me.itmRefresh.Name = "itmRefresh"
        '
        'itmDelete
        '
        Me.itmDelete.Caption = "Delete"
        Me.itmDelete.Id = 3
        Me.itmDelete.LargeGlyph = My.Resources.Resources.Delete32
        Me.itmDelete.Name = "itmDelete"
        '
        'itmClose
        '
        Me.itmClose.Caption = "Close"
        Me.itmClose.Id = 4
        Me.itmClose.LargeGlyph = My.Resources.Resources.Close32
        Me.itmClose.Name = "itmClose"
        '
        'itmDescriptionOpen
        '
        Me.itmDescriptionOpen.Caption = "Open"
        Me.itmDescriptionOpen.Id = 5
        Me.itmDescriptionOpen.LargeGlyph = My.Resources.Resources.Open32
        Me.itmDescriptionOpen.Name = "itmDescriptionOpen"
        '
        'itmDescriptionPrint
        '
        Me.itmDescriptionPrint.Caption = "Print"
        Me.itmDescriptionPrint.Id = 6
        Me.itmDescriptionPrint.LargeGlyph = My.Resources.Resources.Print32
        Me.itmDescriptionPrint.Name = "itmDescriptionPrint"
        '
        'itmDescriptionDelete
        '
        Me.itmDescriptionDelete.Caption = "Delete"
        Me.itmDescriptionDelete.Id = 7
        Me.itmDescriptionDelete.LargeGlyph = My.Resources.Resources.Delete32
        Me.itmDescriptionDelete.Name = "itmDescriptionDelete"
        '
        'rbpHome
        '
        Me.rbpHome.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.rbpHome.KeyTip = ""
        Me.rbpHome.Name = "rbpHome"
        Me.rbpHome.Text = "Home"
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
        Me.RibbonPageGroup1.ShowCaptionButton = False
        '
        'rbpDescription
        '
        Me.rbpDescription.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.rbpDescription.KeyTip = ""
        Me.rbpDescription.Name = "rbpDescription"
        Me.rbpDescription.Text = "Description"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmDescriptionOpen)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmDescriptionPrint)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.itmDescriptionDelete)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "Description"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 386)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(532, 23)
        '
        'ClientPanel
        '
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Controls.Add(Me.UiProjectDetail1)
        Me.ClientPanel.Controls.Add(Me.UiDescription1)
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 149)
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(532, 237)
        Me.ClientPanel.TabIndex = 2
        '
        'UiProjectDetail1
        '
        Me.UiProjectDetail1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiProjectDetail1.EndDate = New Date(0)
        Me.UiProjectDetail1.Location = New System.Drawing.Point(0, 0)
        Me.UiProjectDetail1.Name = "UiProjectDetail1"
        Me.UiProjectDetail1.ProjectBudget = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UiProjectDetail1.ProjectName = ""
        Me.UiProjectDetail1.ProjectStatus = CType(-1, Long)
        Me.UiProjectDetail1.Size = New System.Drawing.Size(532, 237)
        Me.UiProjectDetail1.StartDate = New Date(0)
        Me.UiProjectDetail1.TabIndex = 0
        '
        'UiDescription1
        '
        Me.UiDescription1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiDescription1.Location = New System.Drawing.Point(0, 0)
        Me.UiDescription1.Name = "UiDescription1"
        Me.UiDescription1.Size = New System.Drawing.Size(532, 237)
        Me.UiDescription1.TabIndex = 1
        '
        'SchedulerStorage1
        '
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Free, System.Drawing.Color.LightSeaGreen, "Completed", "&Completed"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Tentative, System.Drawing.Color.FromArgb(74, 135, 226), "Delayed", "&Delayed"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Busy, System.Drawing.Color.FromArgb(74, 135, 226), "On Time", "&On Time"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.OutOfOffice, System.Drawing.Color.FromArgb(217, 83, 83), "Postponed", "&Postponed"))
        Me.SchedulerStorage1.Appointments.Statuses.Add(New DevExpress.XtraScheduler.AppointmentStatus(DevExpress.XtraScheduler.AppointmentStatusType.Custom, System.Drawing.Color.Sienna, "Researching", "&Researching"))
        '
        'dlgProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 409)
        Me.Controls.Add(Me.ClientPanel)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dlgProject"
        Me.Ribbon = Me.RibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "Project"
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents rbpHome As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents itmNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbpDescription As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents itmDescriptionOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmDescriptionPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents itmDescriptionDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents UiDescription1 As TigerPM.uiDescription
    Friend WithEvents UiProjectDetail1 As TigerPM.uiProjectDetail
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage

End Class
