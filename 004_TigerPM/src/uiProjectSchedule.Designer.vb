<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiProjectSchedule
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim timeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim timeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator()
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl()
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.ProjecttaskCollection1 = New TigerPM.Data.CollectionClasses.ProjecttaskCollection()
        Me.ProjectCollection1 = New TigerPM.Data.CollectionClasses.ProjectCollection()
        Me.ToolTip = New DevExpress.Utils.ToolTipController(Me.components)
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateNavigator1
        '
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DateNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.DateNavigator1.Name = "DateNavigator1"
        Me.DateNavigator1.SchedulerControl = Me.SchedulerControl1
        Me.DateNavigator1.Size = New System.Drawing.Size(752, 165)
        Me.ToolTip.SetSuperTip(Me.DateNavigator1, Nothing)
        Me.DateNavigator1.TabIndex = 0
        Me.DateNavigator1.View = DevExpress.XtraEditors.Controls.DateEditCalendarViewType.MonthInfo
        '
        'SchedulerControl1
        '
        Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Timeline
        Me.SchedulerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedulerControl1.GroupType = DevExpress.XtraScheduler.SchedulerGroupType.Resource
        Me.SchedulerControl1.Location = New System.Drawing.Point(0, 165)
        Me.SchedulerControl1.Name = "SchedulerControl1"
        Me.SchedulerControl1.OptionsBehavior.ShowRemindersForm = False
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.SchedulerControl1.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedulerControl1.OptionsView.ShowOnlyResourceAppointments = True
        Me.SchedulerControl1.OptionsView.ToolTipVisibility = DevExpress.XtraScheduler.ToolTipVisibility.Always
        Me.SchedulerControl1.Size = New System.Drawing.Size(752, 385)
        Me.SchedulerControl1.Start = New Date(2008, 2, 10, 0, 0, 0, 0)
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.TabIndex = 1
        Me.SchedulerControl1.Text = "SchedulerControl1"
        Me.SchedulerControl1.ToolTipController = Me.ToolTip
        Me.SchedulerControl1.Views.DayView.Enabled = False
        Me.SchedulerControl1.Views.DayView.TimeRulers.Add(timeRuler2)
        Me.SchedulerControl1.Views.MonthView.Enabled = False
        Me.SchedulerControl1.Views.WeekView.Enabled = False
        Me.SchedulerControl1.Views.WorkWeekView.Enabled = False
        Me.SchedulerControl1.Views.WorkWeekView.TimeRulers.Add(timeRuler1)
        '
        'SchedulerStorage1
        '
        Me.SchedulerStorage1.Appointments.DataSource = Me.ProjecttaskCollection1
        Me.SchedulerStorage1.Appointments.Mappings.Description = "Projecttaskdescription"
        Me.SchedulerStorage1.Appointments.Mappings.End = "Projecttasktodate"
        Me.SchedulerStorage1.Appointments.Mappings.Label = "Projecttasklabel"
        Me.SchedulerStorage1.Appointments.Mappings.ResourceId = "Projectid"
        Me.SchedulerStorage1.Appointments.Mappings.Start = "Projecttaskfromdate"
        Me.SchedulerStorage1.Appointments.Mappings.Status = "Projecttaskstatus"
        Me.SchedulerStorage1.Appointments.Mappings.Subject = "Projecttaskname"
        Me.SchedulerStorage1.EnableReminders = False
        Me.SchedulerStorage1.Resources.DataSource = Me.ProjectCollection1
        Me.SchedulerStorage1.Resources.Mappings.Caption = "Projectname"
        Me.SchedulerStorage1.Resources.Mappings.Id = "Projectid"
        '
        'ProjecttaskCollection1
        '
        Me.ProjecttaskCollection1.ActiveContext = Nothing
        Me.ProjecttaskCollection1.AllowEdit = True
        Me.ProjecttaskCollection1.AllowNew = True
        Me.ProjecttaskCollection1.AllowRemove = True
        Me.ProjecttaskCollection1.Capacity = 0
        Me.ProjecttaskCollection1.ConcurrencyPredicateFactoryToUse = Nothing
        Me.ProjecttaskCollection1.DoNotPerformAddIfPresent = False
        Me.ProjecttaskCollection1.EntityFactoryToUse = New TigerPM.Data.FactoryClasses.ProjecttaskEntityFactory()
        Me.ProjecttaskCollection1.IsReadOnly = False
        Me.ProjecttaskCollection1.MaxNumberOfItemsToReturn = CType(0, Long)
        Me.ProjecttaskCollection1.RemovedEntitiesTracker = Nothing
        Me.ProjecttaskCollection1.SortClauses = Nothing
        Me.ProjecttaskCollection1.SuppressClearInGetMulti = False
        Me.ProjecttaskCollection1.Transaction = Nothing
        '
        'ProjectCollection1
        '
        Me.ProjectCollection1.ActiveContext = Nothing
        Me.ProjectCollection1.AllowEdit = True
        Me.ProjectCollection1.AllowNew = True
        Me.ProjectCollection1.AllowRemove = True
        Me.ProjectCollection1.Capacity = 4
        Me.ProjectCollection1.ConcurrencyPredicateFactoryToUse = Nothing
        Me.ProjectCollection1.DoNotPerformAddIfPresent = False
        Me.ProjectCollection1.EntityFactoryToUse = New TigerPM.Data.FactoryClasses.ProjectEntityFactory()
        Me.ProjectCollection1.IsReadOnly = False
        Me.ProjectCollection1.MaxNumberOfItemsToReturn = CType(0, Long)
        Me.ProjectCollection1.RemovedEntitiesTracker = Nothing
        Me.ProjectCollection1.SortClauses = Nothing
        Me.ProjectCollection1.SuppressClearInGetMulti = False
        Me.ProjectCollection1.Transaction = Nothing
        '
        'ToolTip
        '
        Me.ToolTip.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolTip.Appearance.Options.UseBackColor = True
        Me.ToolTip.Rounded = True
        Me.ToolTip.RoundRadius = 10
        Me.ToolTip.ShowBeak = True
        '
        'uiProjectSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SchedulerControl1)
        Me.Controls.Add(Me.DateNavigator1)
        Me.Name = "uiProjectSchedule"
        Me.Size = New System.Drawing.Size(752, 550)
        Me.ToolTip.SetSuperTip(Me, Nothing)
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents ProjecttaskCollection1 As TigerPM.Data.CollectionClasses.ProjecttaskCollection
    Friend WithEvents ProjectCollection1 As TigerPM.Data.CollectionClasses.ProjectCollection
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents ToolTip As DevExpress.Utils.ToolTipController
End Class
