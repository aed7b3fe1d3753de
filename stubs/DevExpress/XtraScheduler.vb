' Stand-in for DevExpress.XtraScheduler (+ .UI, .Drawing): a storage that reads appointments and resources from bound
' lists through mapped property names, and a timeline control (one row per resource, one bar per appointment) with
' selection, hints through its ToolTipController, a date navigator, and printing through a PrintDocument.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.Utils

Namespace DevExpress.XtraScheduler

    Public Enum SchedulerViewType
        Day
        Week
        Month
        WorkWeek
        Timeline
    End Enum

    Public Enum SchedulerGroupType
        None
        [Date]
        Resource
    End Enum

    ''' <summary>
    ''' Only None and All exist in this stub; the DevExpress enum also has Recurring, NonRecurring
    ''' and Custom.
    ''' </summary>
    Public Enum UsedAppointmentType
        None
        All
    End Enum

    Public Enum AllowDisplayAppointmentForm
        Auto
        Always
        Never
    End Enum

    Public Enum ToolTipVisibility
        Standard
        Always
        Never
    End Enum

    Public Enum AppointmentStatusType
        Free
        Tentative
        Busy
        OutOfOffice
        Custom
    End Enum

    ''' <summary>A named colour offered to the user (an appointment's label or status).</summary>
    Public Class UserInterfaceObject
        Public Sub New(ByVal color As Color, ByVal displayName As String, ByVal menuCaption As String)
            Me.Color = color
            Me.DisplayName = displayName
            Me.MenuCaption = menuCaption
        End Sub

        Public ReadOnly Property Color As Color
        Public ReadOnly Property DisplayName As String
        Public ReadOnly Property MenuCaption As String

        Public Overrides Function ToString() As String
            Return DisplayName
        End Function
    End Class

    Public Class AppointmentLabel
        Inherits UserInterfaceObject

        Public Sub New(ByVal color As Color, ByVal displayName As String, ByVal menuCaption As String)
            MyBase.New(color, displayName, menuCaption)
        End Sub
    End Class

    Public Class AppointmentStatus
        Inherits UserInterfaceObject

        Public Sub New(ByVal type As AppointmentStatusType, ByVal color As Color, ByVal displayName As String, ByVal menuCaption As String)
            MyBase.New(color, displayName, menuCaption)
            Me.Type = type
        End Sub

        Public ReadOnly Property Type As AppointmentStatusType
    End Class

    Public Class TimeInterval
        Public Sub New(ByVal start As Date, ByVal [end] As Date)
            Me.Start = start
            Me.End = [end]
        End Sub

        Public ReadOnly Property Start As Date
        Public ReadOnly Property [End] As Date
    End Class

    Public Class AppointmentMappingInfo
        Public Property Subject As String = ""
        Public Property Description As String = ""
        Public Property Start As String = ""
        Public Property [End] As String = ""
        Public Property Label As String = ""
        Public Property Status As String = ""
        Public Property ResourceId As String = ""
    End Class

    Public Class ResourceMappingInfo
        Public Property Id As String = ""
        Public Property Caption As String = ""
    End Class

    ''' <summary>An appointment read from a row of the bound list.</summary>
    Public Class Appointment
        Friend ReadOnly Row As Object

        Friend Sub New(ByVal row As Object, ByVal storage As AppointmentStorage)
            Me.Row = row
            Dim m As AppointmentMappingInfo = storage.Mappings
            Subject = CStr(storage.Value(row, m.Subject))
            Description = CStr(storage.Value(row, m.Description))
            Start = CDate(storage.Value(row, m.Start))
            [End] = CDate(storage.Value(row, m.End))
            LabelId = CInt(storage.Value(row, m.Label))
            StatusId = CInt(storage.Value(row, m.Status))
            ResourceId = storage.Value(row, m.ResourceId)
        End Sub

        ''' <summary>
        ''' Values are read from the row once, when the appointment is made, and are read-only in
        ''' this stub; a DevExpress appointment's Subject, Start and End can be set.
        ''' </summary>
        Public ReadOnly Property Subject As String
        Public ReadOnly Property Description As String
        Public ReadOnly Property Start As Date
        Public ReadOnly Property [End] As Date
        Public ReadOnly Property LabelId As Integer
        Public ReadOnly Property StatusId As Integer
        Public ReadOnly Property ResourceId As Object

        ''' <summary>The bound object this appointment was read from.</summary>
        Public Function GetRow(ByVal storage As SchedulerStorage) As Object
            Return Row
        End Function
    End Class

    ''' <summary>A resource read from a row of the bound list.</summary>
    Public Class Resource
        Friend ReadOnly Row As Object

        Friend Sub New(ByVal row As Object, ByVal storage As ResourceStorage)
            Me.Row = row
            Id = storage.Value(row, storage.Mappings.Id)
            Caption = CStr(storage.Value(row, storage.Mappings.Caption))
        End Sub

        Public ReadOnly Property Id As Object
        Public ReadOnly Property Caption As String

        Public Function GetRow(ByVal storage As SchedulerStorage) As Object
            Return Row
        End Function
    End Class

    ''' <summary>A bound list (DataSource) whose rows are read by property name; a binding list's changes raise Changed.</summary>
    Public MustInherit Class PersistentObjectStorage
        Private fSource As Object

        Friend Event Changed As EventHandler

        Public Property DataSource As Object
            Get
                Return fSource
            End Get
            Set(ByVal value As Object)
                If TypeOf fSource Is IBindingList Then RemoveHandler CType(fSource, IBindingList).ListChanged, AddressOf OnListChanged
                fSource = value
                If TypeOf fSource Is IBindingList Then AddHandler CType(fSource, IBindingList).ListChanged, AddressOf OnListChanged
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub OnListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Friend Function Rows() As IEnumerable(Of Object)
            Dim list As IEnumerable = TryCast(ListBindingHelper.GetList(fSource), IEnumerable)
            Return If(list Is Nothing, Enumerable.Empty(Of Object)(), list.Cast(Of Object)())
        End Function

        ' The value of the row's property of that name (Nothing for no name, no such property or DBNull).
        Friend Function Value(ByVal row As Object, ByVal name As String) As Object
            Dim prop As PropertyDescriptor = If(name = "", Nothing, TypeDescriptor.GetProperties(row).Find(name, False))
            Dim result As Object = If(prop Is Nothing, Nothing, prop.GetValue(row))
            Return If(TypeOf result Is DBNull, Nothing, result)
        End Function
    End Class

    Public Class AppointmentStorage
        Inherits PersistentObjectStorage

        Public ReadOnly Property Mappings As New AppointmentMappingInfo
        Public ReadOnly Property Labels As New List(Of AppointmentLabel)
        Public ReadOnly Property Statuses As New List(Of AppointmentStatus)

        ''' <summary>The appointments of the bound list as it is now.</summary>
        Public ReadOnly Property Items As List(Of Appointment)
            Get
                ' A new list of new Appointment objects is built from the rows on every read, so
                ' two reads give different objects for one row (this stub's own code matches them
                ' by Row); DevExpress keeps one collection of appointment objects.
                Return Rows().Select(Function(row) New Appointment(row, Me)).ToList()
            End Get
        End Property
    End Class

    Public Class ResourceStorage
        Inherits PersistentObjectStorage

        Public ReadOnly Property Mappings As New ResourceMappingInfo

        Public ReadOnly Property Items As List(Of Resource)
            Get
                Return Rows().Select(Function(row) New Resource(row, Me)).ToList()
            End Get
        End Property
    End Class

    Public Class SchedulerStorage
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Appointments As New AppointmentStorage
        Public ReadOnly Property Resources As New ResourceStorage
        ''' <summary>
        ''' Stored only: this stub raises no reminders and shows no reminder form whatever this or
        ''' OptionsBehavior.ShowRemindersForm holds, unlike DevExpress, which raises reminders when
        ''' they are enabled.
        ''' </summary>
        Public Property EnableReminders As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TimeRuler
    End Class

    Public Class SchedulerViewBase
        Public Property Enabled As Boolean = True
        Public ReadOnly Property TimeRulers As New List(Of TimeRuler)
    End Class

    Public Class SchedulerViewRepository
        Public ReadOnly Property DayView As New SchedulerViewBase
        Public ReadOnly Property WeekView As New SchedulerViewBase
        Public ReadOnly Property WorkWeekView As New SchedulerViewBase
        Public ReadOnly Property MonthView As New SchedulerViewBase
    End Class

    Public Class SchedulerOptionsBehavior
        Public Property ShowRemindersForm As Boolean = True
    End Class

    Public Class SchedulerOptionsCustomization
        ''' <summary>
        ''' These flags are stored only: the stub has no in-place editor or appointment form, and a
        ''' click or double-click creates or opens nothing, where the DevExpress scheduler creates
        ''' and edits appointments under these options.
        ''' </summary>
        Public Property AllowAppointmentCreate As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowAppointmentEdit As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowInplaceEditor As UsedAppointmentType = UsedAppointmentType.All
        Public Property AllowDisplayAppointmentForm As AllowDisplayAppointmentForm
    End Class

    Public Class SchedulerOptionsView
        Public Property ShowOnlyResourceAppointments As Boolean
        Public Property ToolTipVisibility As ToolTipVisibility
    End Class

    ''' <summary>
    ''' A timeline from Start on, one day a column: one row per resource (one empty row when there are none), each
    ''' appointment a bar from Start to End in its label's colour with its status as a strip. A click selects a row,
    ''' a day (dragging selects more days) and the appointment under it; the wheel scrolls by weeks.
    ''' </summary>
    Public Class SchedulerControl
        Inherits Control
        Implements ISupportInitialize
        Private Const CaptionWidth As Integer = 140
        Private Const DayWidth As Integer = 30
        Private Const HeaderHeight As Integer = 36
        Private fStorage As SchedulerStorage
        Private fStart As Date = Date.Today
        Private fInterval As TimeInterval
        Private selectedRow As Object
        Private ReadOnly selected As New List(Of Appointment)
        Private anchorDay As Date
        Private hinted As Appointment
        Private ReadOnly document As PrintDocument = NewDocument()

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
        End Sub

        ''' <summary>
        ''' ActiveViewType and GroupType are ignored: the stub always draws a timeline with one row
        ''' per resource, whereas the DevExpress control shows the chosen view (Day by default
        ''' there, not Timeline) and groups by resource only when GroupType says so.
        ''' </summary>
        Public Property ActiveViewType As SchedulerViewType = SchedulerViewType.Timeline
        Public Property GroupType As SchedulerGroupType
        Public ReadOnly Property OptionsBehavior As New SchedulerOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New SchedulerOptionsCustomization
        Public ReadOnly Property OptionsView As New SchedulerOptionsView
        Public ReadOnly Property Views As New SchedulerViewRepository
        Public Property ToolTipController As ToolTipController

        Public Event SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>The first day shown.</summary>
        Public Property Start As Date
            Get
                Return fStart
            End Get
            Set(ByVal value As Date)
                fStart = value.Date
                Invalidate()
            End Set
        End Property

        Public Property Storage As SchedulerStorage
            Get
                Return fStorage
            End Get
            Set(ByVal value As SchedulerStorage)
                If fStorage IsNot Nothing Then
                    RemoveHandler fStorage.Appointments.Changed, AddressOf OnDataChanged
                    RemoveHandler fStorage.Resources.Changed, AddressOf OnDataChanged
                End If
                fStorage = value
                AddHandler fStorage.Appointments.Changed, AddressOf OnDataChanged
                AddHandler fStorage.Resources.Changed, AddressOf OnDataChanged
                Invalidate()
            End Set
        End Property

        ''' <summary>The resource of the selected row (the first resource until a row is chosen); Nothing when there are none.</summary>
        Public ReadOnly Property SelectedResource As Resource
            Get
                Dim all As List(Of Resource) = ResourceList()
                Return If(all.FirstOrDefault(Function(r) r.Row Is selectedRow), all.FirstOrDefault())
            End Get
        End Property

        ''' <summary>The selected days (the first day shown until days are chosen).</summary>
        Public ReadOnly Property SelectedInterval As TimeInterval
            Get
                Return If(fInterval, New TimeInterval(fStart, fStart.AddDays(1)))
            End Get
        End Property

        Public ReadOnly Property SelectedAppointments As IList(Of Appointment)
            Get
                Return selected.AsReadOnly()
            End Get
        End Property

        ''' <summary>Selects days on a resource's row (resource Nothing: the first row) and no appointment.</summary>
        Public Sub SetSelection(ByVal interval As TimeInterval, ByVal resource As Resource)
            SelectCore(interval, If(resource Is Nothing, Nothing, resource.Row), Nothing)
        End Sub

        ''' <summary>Selects an appointment with its row and its first day.</summary>
        Public Sub SelectAppointment(ByVal apt As Appointment)
            Dim resource As Resource = ResourceList().FirstOrDefault(Function(r) Equals(r.Id, apt.ResourceId))
            SelectCore(New TimeInterval(apt.Start.Date, apt.Start.Date.AddDays(1)), If(resource Is Nothing, selectedRow, resource.Row), apt)
        End Sub

        Private Sub SelectCore(ByVal interval As TimeInterval, ByVal row As Object, ByVal apt As Appointment)
            fInterval = interval
            selectedRow = row
            selected.Clear()
            If apt IsNot Nothing Then selected.Add(apt)
            Invalidate()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Reads the bound lists again; selected appointments no longer in them are unselected.</summary>
        Public Sub RefreshData()
            OnDataChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub OnDataChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim rows As List(Of Object) = fStorage.Appointments.Rows().ToList()
            If selected.RemoveAll(Function(a) Not rows.Any(Function(row) row Is a.Row)) > 0 Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            Invalidate()
        End Sub

        ''' <summary>Shows the appointment's hint through the ToolTipController; returns what was shown (Nothing: no hint).</summary>
        Public Function ShowAppointmentHint(ByVal apt As Appointment, ByVal location As Point) As ToolTipControllerShowEventArgs
            If ToolTipController Is Nothing OrElse OptionsView.ToolTipVisibility = ToolTipVisibility.Never Then Return Nothing
            Return ToolTipController.ShowHint(New Drawing.AppointmentViewInfo(apt), apt.Subject, Me, location)
        End Function

        ''' <summary>
        ''' A standard print dialog is shown here, and printing starts at once on OK; DevExpress
        ''' instead opens its own print options form for choosing a print style.
        ''' </summary>
        Public Sub ShowPrintOptionsForm()
            Using dialog As New PrintDialog With {.Document = document, .UseEXDialog = True}
                If dialog.ShowDialog(Me) = DialogResult.OK Then document.Print()
            End Using
        End Sub

        ' The timeline on landscape pages. The preview gets a document of its own: Mono's preview leaves its
        ' print controller on the document it shows, which then prints no more.
        Private Function NewDocument() As PrintDocument
            Dim doc As New PrintDocument
            AddHandler doc.QueryPageSettings, Sub(sender, e) e.PageSettings.Landscape = True
            AddHandler doc.PrintPage, Sub(sender, e) Draw(e.Graphics, e.MarginBounds)
            Return doc
        End Function

        Public Sub ShowPrintPreview()
            Using preview As PrintDocument = NewDocument(), dialog As New PrintPreviewDialog With {.Document = preview}
                dialog.ShowDialog(Me)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Function ResourceList() As List(Of Resource)
            Return If(fStorage Is Nothing, New List(Of Resource), fStorage.Resources.Items)
        End Function

        ' The rows' resources: a single Nothing when there are none.
        Private Function RowResources() As List(Of Resource)
            Dim rows As List(Of Resource) = ResourceList()
            If rows.Count = 0 Then rows.Add(Nothing)
            Return rows
        End Function

        Private Shared Function RowBounds(ByVal bounds As Rectangle, ByVal count As Integer, ByVal index As Integer) As Rectangle
            Dim height As Integer = Math.Max(30, (bounds.Height - HeaderHeight) \ count)
            Return New Rectangle(bounds.X, bounds.Y + HeaderHeight + index * height, bounds.Width, height)
        End Function

        Private Function XOf(ByVal bounds As Rectangle, ByVal time As Date) As Integer
            Return bounds.X + CaptionWidth + CInt(Math.Max(-1000000, Math.Min(1000000, (time - fStart).TotalDays * DayWidth)))
        End Function

        Private Function DayAt(ByVal bounds As Rectangle, ByVal x As Integer) As Date
            Return fStart.AddDays(Math.Max(0, (x - bounds.X - CaptionWidth) \ DayWidth))
        End Function

        ' Whether the appointment is drawn on the row of resource (Nothing: the row when there are no resources).
        Private Function BelongsTo(ByVal apt As Appointment, ByVal resource As Resource, ByVal rows As List(Of Resource)) As Boolean
            If resource IsNot Nothing AndAlso Equals(apt.ResourceId, resource.Id) Then Return True
            Return Not OptionsView.ShowOnlyResourceAppointments AndAlso Not rows.Any(Function(r) r IsNot Nothing AndAlso Equals(r.Id, apt.ResourceId))
        End Function

        ' Each visible appointment with its bar; overlapping appointments of a row go in separate lanes.
        Private Function Bars(ByVal bounds As Rectangle) As List(Of KeyValuePair(Of Appointment, Rectangle))
            Dim result As New List(Of KeyValuePair(Of Appointment, Rectangle))
            If fStorage Is Nothing Then Return result
            Dim rows As List(Of Resource) = RowResources()
            Dim all As List(Of Appointment) = fStorage.Appointments.Items
            For i As Integer = 0 To rows.Count - 1
                Dim row As Rectangle = RowBounds(bounds, rows.Count, i)
                Dim resource As Resource = rows(i)
                Dim mine As List(Of Appointment) = all.Where(Function(a) BelongsTo(a, resource, rows)).OrderBy(Function(a) a.Start).ToList()
                Dim laneEnds As New List(Of Date)
                Dim lanes As New List(Of Integer)
                For Each apt As Appointment In mine
                    Dim lane As Integer = laneEnds.FindIndex(Function(laneEnd) laneEnd <= apt.Start)
                    If lane < 0 Then
                        lane = laneEnds.Count
                        laneEnds.Add(apt.End)
                    Else
                        laneEnds(lane) = apt.End
                    End If
                    lanes.Add(lane)
                Next
                Dim laneHeight As Integer = Math.Min(24, (row.Height - 4) \ Math.Max(1, laneEnds.Count))
                For j As Integer = 0 To mine.Count - 1
                    If XOf(bounds, mine(j).End) < bounds.X + CaptionWidth Then Continue For
                    Dim left As Integer = Math.Max(XOf(bounds, mine(j).Start), bounds.X + CaptionWidth)
                    Dim right As Integer = Math.Max(XOf(bounds, mine(j).End), left + 4)
                    result.Add(New KeyValuePair(Of Appointment, Rectangle)(mine(j), New Rectangle(left, row.Y + 2 + lanes(j) * laneHeight, right - left, laneHeight - 2)))
                Next
            Next
            Return result
        End Function

        Private Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            Dim rows As List(Of Resource) = RowResources()
            Dim current As Resource = SelectedResource
            g.FillRectangle(SystemBrushes.Control, bounds.X, bounds.Y, bounds.Width, HeaderHeight)
            ' The selected days on the selected row.
            For i As Integer = 0 To rows.Count - 1
                Dim row As Rectangle = RowBounds(bounds, rows.Count, i)
                If rows(i) Is Nothing OrElse rows(i).Row Is current.Row Then
                    Dim left As Integer = Math.Max(XOf(bounds, SelectedInterval.Start), bounds.X + CaptionWidth)
                    g.FillRectangle(Brushes.LightSteelBlue, left, row.Y, XOf(bounds, SelectedInterval.End) - left, row.Height)
                End If
                g.DrawLine(Pens.Gray, row.X, row.Bottom - 1, row.Right, row.Bottom - 1)
                If rows(i) IsNot Nothing Then g.DrawString(rows(i).Caption, Font, Brushes.Black, New RectangleF(row.X + 4, row.Y + 4, CaptionWidth - 8, row.Height - 8))
            Next
            ' Month names over day numbers, a line between days.
            For d As Integer = 0 To (bounds.Width - CaptionWidth) \ DayWidth
                Dim day As Date = fStart.AddDays(d)
                Dim x As Integer = bounds.X + CaptionWidth + d * DayWidth
                If d = 0 OrElse day.Day = 1 Then g.DrawString(day.ToString("MMMM yyyy"), Font, Brushes.Black, x + 2, bounds.Y + 2)
                Dim weekend As Boolean = day.DayOfWeek = DayOfWeek.Saturday OrElse day.DayOfWeek = DayOfWeek.Sunday
                g.DrawString(day.Day.ToString(), Font, If(weekend, Brushes.Firebrick, Brushes.Black), x + 2, bounds.Y + 19)
                g.DrawLine(If(day.Day = 1, Pens.Gray, Pens.Gainsboro), x, bounds.Y + If(day.Day = 1, 0, 18), x, bounds.Bottom)
            Next
            g.DrawLine(Pens.Gray, bounds.X, bounds.Y + HeaderHeight, bounds.Right, bounds.Y + HeaderHeight)
            g.DrawLine(Pens.Gray, bounds.X + CaptionWidth, bounds.Y, bounds.X + CaptionWidth, bounds.Bottom)
            Dim labels As List(Of AppointmentLabel) = fStorage.Appointments.Labels
            Dim statuses As List(Of AppointmentStatus) = fStorage.Appointments.Statuses
            For Each bar As KeyValuePair(Of Appointment, Rectangle) In Bars(bounds)
                Dim apt As Appointment = bar.Key
                Dim r As Rectangle = bar.Value
                Using fill As New SolidBrush(If(apt.LabelId >= 0 AndAlso apt.LabelId < labels.Count, labels(apt.LabelId).Color, SystemColors.Window))
                    g.FillRectangle(fill, r)
                End Using
                If apt.StatusId >= 0 AndAlso apt.StatusId < statuses.Count Then
                    Using strip As New SolidBrush(statuses(apt.StatusId).Color)
                        g.FillRectangle(strip, r.X, r.Y, 5, r.Height)
                    End Using
                End If
                Using border As New Pen(Color.Black, If(selected.Any(Function(a) a.Row Is apt.Row), 3, 1))
                    g.DrawRectangle(border, r)
                End Using
                g.DrawString(apt.Subject, Font, Brushes.Black, New RectangleF(r.X + 7, r.Y + 3, r.Width - 8, r.Height - 3))
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If fStorage IsNot Nothing Then Draw(e.Graphics, ClientRectangle)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If fStorage Is Nothing Then Return
            Dim rows As List(Of Resource) = RowResources()
            For i As Integer = 0 To rows.Count - 1
                If Not RowBounds(ClientRectangle, rows.Count, i).Contains(e.Location) Then Continue For
                anchorDay = DayAt(ClientRectangle, e.X)
                Dim hit As Appointment = Bars(ClientRectangle).FirstOrDefault(Function(b) b.Value.Contains(e.Location)).Key
                SelectCore(New TimeInterval(anchorDay, anchorDay.AddDays(1)), If(rows(i) Is Nothing, Nothing, rows(i).Row), hit)
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If fStorage Is Nothing Then Return
            If e.Button = MouseButtons.Left Then
                If selected.Count > 0 Then Return
                Dim day As Date = DayAt(ClientRectangle, e.X)
                Dim first As Date = If(day < anchorDay, day, anchorDay)
                Dim last As Date = If(day < anchorDay, anchorDay, day)
                If first <> SelectedInterval.Start OrElse last.AddDays(1) <> SelectedInterval.End Then SelectCore(New TimeInterval(first, last.AddDays(1)), selectedRow, Nothing)
                Return
            End If
            Dim hit As Appointment = Bars(ClientRectangle).FirstOrDefault(Function(b) b.Value.Contains(e.Location)).Key
            If hit Is Nothing OrElse hinted Is Nothing OrElse hit.Row IsNot hinted.Row Then
                If hinted IsNot Nothing AndAlso ToolTipController IsNot Nothing Then ToolTipController.HideHint()
                hinted = hit
                If hit IsNot Nothing Then ShowAppointmentHint(hit, e.Location)
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            If hinted IsNot Nothing AndAlso ToolTipController IsNot Nothing Then ToolTipController.HideHint()
            hinted = Nothing
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Start = fStart.AddDays(-7 * Math.Sign(e.Delta))
        End Sub
    End Class

    ''' <summary>A calendar whose marked day is its SchedulerControl's Start; clicking a day moves the timeline there.</summary>
    Public Class DateNavigator
        Inherits Global.DevExpress.XtraEditors.Controls.CalendarControl
        Implements ISupportInitialize

        Public Property SchedulerControl As SchedulerControl
        Public Property View As Global.DevExpress.XtraEditors.Controls.DateEditCalendarViewType

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If SchedulerControl IsNot Nothing Then FirstMonth = SchedulerControl.Start
        End Sub

        Protected Overrides Function MarkedDay() As Date
            Return If(SchedulerControl Is Nothing, Nothing, SchedulerControl.Start)
        End Function

        Protected Overrides Sub OnDayClick(ByVal day As Date)
            MyBase.OnDayClick(day)
            If SchedulerControl IsNot Nothing Then SchedulerControl.Start = day
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraScheduler.Drawing

    Public Class AppointmentViewInfo
        Public Sub New(ByVal appointment As Appointment)
            Me.Appointment = appointment
        End Sub

        Public ReadOnly Property Appointment As Appointment
    End Class

End Namespace

Namespace DevExpress.XtraScheduler.UI

    ''' <summary>A drop-down list of a storage's labels or statuses, each with its colour; SelectedIndex is the position.</summary>
    Public MustInherit Class UserInterfaceObjectEdit
        Inherits ComboBox
        Private fStorage As SchedulerStorage

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        ''' <summary>
        ''' Properties and StyleController are stored only; unlike DevExpress editors, where a style
        ''' controller sets the look, nothing here reads them.
        ''' </summary>
        Public ReadOnly Property Properties As New Global.DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Public Property StyleController As Object

        Public Property Storage As SchedulerStorage
            Get
                Return fStorage
            End Get
            Set(ByVal value As SchedulerStorage)
                fStorage = value
                Items.Clear()
                If value IsNot Nothing Then Items.AddRange(Entries(value.Appointments).ToArray())
            End Set
        End Property

        Protected MustOverride Function Entries(ByVal appointments As AppointmentStorage) As IEnumerable(Of UserInterfaceObject)

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim entry As UserInterfaceObject = CType(Items(e.Index), UserInterfaceObject)
                Dim swatch As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, 14, e.Bounds.Height - 5)
                Using fill As New SolidBrush(entry.Color)
                    e.Graphics.FillRectangle(fill, swatch)
                End Using
                e.Graphics.DrawRectangle(Pens.Gray, swatch)
                TextRenderer.DrawText(e.Graphics, entry.DisplayName, e.Font, New Point(e.Bounds.X + 20, e.Bounds.Y + 1), e.ForeColor)
            End If
            e.DrawFocusRectangle()
        End Sub
    End Class

    Public Class AppointmentStatusEdit
        Inherits UserInterfaceObjectEdit

        Protected Overrides Function Entries(ByVal appointments As AppointmentStorage) As IEnumerable(Of UserInterfaceObject)
            Return appointments.Statuses
        End Function
    End Class

    Public Class AppointmentLabelEdit
        Inherits UserInterfaceObjectEdit

        Protected Overrides Function Entries(ByVal appointments As AppointmentStorage) As IEnumerable(Of UserInterfaceObject)
            Return appointments.Labels
        End Function
    End Class

End Namespace
