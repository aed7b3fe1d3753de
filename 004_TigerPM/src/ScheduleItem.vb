' Registers the project's task statuses and task labels, each with a color and menu caption, on a
' scheduler storage's appointment collections. Both routines only append, so entries already in
' the collections stay ahead of these ones. Calling a routine twice adds a second copy of every
' entry.
Imports Microsoft.VisualBasic
Imports System
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler
Imports System.Drawing

Public Class ScheduleItem
    ''' <summary>
    ''' Gives each of the five built-in status types used here a project name and color; the
    ''' ampersand in the last argument marks the access-key letter of the menu caption.
    ''' </summary>
    Public Shared Sub SetTaskStatus(ByVal storage As SchedulerStorage)
        ' Connect statuses with their display texts. 
        storage.Appointments.Statuses.Add(New AppointmentStatus(AppointmentStatusType.Free, Color.LightSeaGreen, "Completed", "&Completed"))
        storage.Appointments.Statuses.Add(New AppointmentStatus(AppointmentStatusType.Tentative, Color.FromArgb(74, 135, 226), "Delayed", "&Delayed"))
        ' Delayed and On Time share the same blue, so only their captions tell them apart.
        storage.Appointments.Statuses.Add(New AppointmentStatus(AppointmentStatusType.Busy, Color.FromArgb(74, 135, 226), "On Time", "&On Time"))
        storage.Appointments.Statuses.Add(New AppointmentStatus(AppointmentStatusType.OutOfOffice, Color.FromArgb(217, 83, 83), "Postponed", "&Postponed"))
        storage.Appointments.Statuses.Add(New AppointmentStatus(AppointmentStatusType.Custom, Color.Sienna, "Researching", "&Researching"))
    End Sub

    ''' <summary>
    ''' Adds seventeen labels in a fixed order, which sets each label's position in the collection
    ''' after any existing ones.
    ''' </summary>
    Public Shared Sub SetTaskLabel(ByVal storage As SchedulerStorage)
        ' Connect labels with their display texts. 
        storage.Appointments.Labels.Add(New AppointmentLabel(System.Drawing.SystemColors.Window, "None", "&None"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(255, 194, 190), "Adsense", "&Adsense"))
        ' The access key here is f, keeping it distinct from the A of &Adsense.
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(168, 213, 255), "Affiliate", "A&ffiliate"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(193, 244, 156), "Articles", "A&rticles"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(243, 228, 199), "Copywriting", "&Copywriting"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(244, 206, 147), "Ebook", "&Ebook"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(199, 244, 255), "Graphics", "&Graphics"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(207, 219, 152), "Hosting", "&Hosting"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(224, 207, 233), "Joint Venture", "&Joint Venture"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(141, 233, 223), "Keyword", "&Keyword"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(255, 247, 165), "Membership", "&Membership"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(255, 128, 128), "SEO", "&SEO"))
        ' Software reuses Ebook's color, so the two labels look alike in the scheduler.
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(244, 206, 147), "Software", "S&oftware"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(128, 255, 128), "Script", "S&cript"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(128, 128, 255), "Script Installation", "Script &Installation"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(255, 128, 255), "Website", "&Website"))
        storage.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(192, 64, 0), "Video", "&Video"))
    End Sub
End Class
