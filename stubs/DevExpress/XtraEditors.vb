' Stand-in for DevExpress.XtraEditors (user control, panel, group, text and date editors, their Properties objects,
' Controls, Mask, Repository and Popup helpers): plain Windows Forms controls.
Imports System.ComponentModel
Imports System.Globalization

Namespace DevExpress.XtraEditors

    Public Class XtraUserControl
        Inherits UserControl
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        ''' <summary>
        ''' Write-only here, and the enum has only two values: NoBorder gives no border and Default
        ''' gives a single line. In DevExpress the property can also be read and the enum has more
        ''' styles.
        ''' </summary>
        Public Shadows WriteOnly Property BorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
            Set(ByVal value As Global.DevExpress.XtraEditors.Controls.BorderStyles)
                MyBase.BorderStyle = If(value = Global.DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        ''' <summary>
        ''' Empty in this stub, so nothing is held back between BeginInit and EndInit, whereas
        ''' DevExpress controls defer their updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A text box; with a numeric mask its EditValue is a Decimal (Nothing when empty or not a number).</summary>
    Public Class TextEdit
        Inherits TextBox

        Public ReadOnly Property Properties As New Repository.RepositoryItemTextEdit
        ''' <summary>
        ''' Stored but never read in this stub, whereas in DevExpress the assigned StyleController
        ''' supplies the editor's appearance.
        ''' </summary>
        Public Property StyleController As Object

        Private ReadOnly Property Numeric As Boolean
            Get
                Return Properties.Mask.MaskType = Global.DevExpress.XtraEditors.Mask.MaskType.Numeric
            End Get
        End Property

        Public Property EditValue As Object
            Get
                If Not Numeric Then Return Text
                Dim value As Decimal
                ' Nothing limits what is typed: a DevExpress numeric mask accepts only input that
                ' fits it, while here any text can be entered and a non-number just reads back as
                ' Nothing.
                If Decimal.TryParse(Text, NumberStyles.Currency, CultureInfo.CurrentCulture, value) Then Return value
                Return Nothing
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse Not Numeric Then
                    Text = CStr(value)
                Else
                    Text = CDec(value).ToString(If(Properties.Mask.UseMaskAsDisplayFormat, Properties.Mask.EditMask, ""))
                End If
            End Set
        End Property

        ' A number typed in is shown again in the mask's format once the box is left.
        Protected Overrides Sub OnValidated(ByVal e As EventArgs)
            MyBase.OnValidated(e)
            If Numeric AndAlso EditValue IsNot Nothing Then EditValue = EditValue
        End Sub
    End Class

    ''' <summary>A small button with a down arrow, docked at the right, that opens a drop-down.</summary>
    Friend Class DropDownButton
        Inherits Button

        Public Sub New()
            Dock = DockStyle.Right
            Width = 18
            BackColor = SystemColors.Control
            Cursor = Cursors.Default
            ' Tab leaves the editor instead of stopping on its own button, so the editor is validated.
            TabStop = False
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim x As Integer = Width \ 2
            Dim y As Integer = Height \ 2
            e.Graphics.FillPolygon(Brushes.Black, {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 2)})
        End Sub
    End Class

    ''' <summary>
    ''' A date box: EditValue is the Date (Nothing when empty). A date typed in replaces the day when the box is left;
    ''' the button drops down a calendar.
    ''' </summary>
    Public Class DateEdit
        Inherits TextBox
        Private fValue As Object
        Private ReadOnly dropDown As New ToolStripDropDown
        Private WithEvents calendar As New Global.DevExpress.XtraEditors.Controls.CalendarControl With {.Size = New Size(194, 150)}

        Public Sub New()
            Dim button As New DropDownButton
            AddHandler button.Click, Sub()
                                         calendar.FirstMonth = If(fValue Is Nothing, Date.Today, CDate(fValue))
                                         dropDown.Show(Me, New Point(0, Height))
                                     End Sub
            Controls.Add(button)
            dropDown.Items.Add(New ToolStripControlHost(calendar) With {.AutoSize = False, .Size = calendar.Size})
        End Sub

        ''' <summary>
        ''' The properties of DateEdit, including Buttons and VistaTimeProperties, are never read
        ''' here, and the box always has one drop-down button and a calendar; in DevExpress the
        ''' Buttons collection decides which buttons the editor shows.
        ''' </summary>
        Public ReadOnly Property Properties As New Repository.RepositoryItemDateEdit
        Public Property StyleController As Object

        Public Property EditValue As Object
            Get
                Return fValue
            End Get
            Set(ByVal value As Object)
                fValue = If(value Is Nothing, Nothing, CObj(CDate(value)))
                Text = If(value Is Nothing, "", CDate(value).ToShortDateString())
                calendar.Marked = If(value Is Nothing, Nothing, CDate(value).Date)
            End Set
        End Property

        Private Sub Calendar_DayClick(ByVal day As Date) Handles calendar.DayClick
            dropDown.Close()
            EditValue = day
        End Sub

        Protected Overrides Sub OnValidated(ByVal e As EventArgs)
            MyBase.OnValidated(e)
            Dim typed As Date
            If Text.Trim() = "" Then
                EditValue = Nothing
            ElseIf Not Date.TryParse(Text, typed) Then
                EditValue = fValue
            ElseIf fValue Is Nothing OrElse typed.Date <> CDate(fValue).Date Then
                EditValue = typed
            End If
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum ButtonPredefines
        Ellipsis
        Combo
    End Enum

    Public Enum DateEditCalendarViewType
        [Default]
        MonthInfo
    End Enum

    Public Enum PictureSizeMode
        Clip
        Stretch
        Zoom
        StretchHorizontal
        StretchVertical
    End Enum

    ''' <summary>
    ''' Months side by side from FirstMonth, the marked day shaded; a click on a day calls OnDayClick, a click on either
    ''' end of the title row shows earlier or later months.
    ''' </summary>
    Public Class CalendarControl
        Inherits Control
        Private Const CellWidth As Integer = 26
        Private Const CellHeight As Integer = 18
        Private Const MonthWidth As Integer = 7 * CellWidth + 12
        Private fFirst As Date = Date.Today.AddDays(1 - Date.Today.Day)

        Friend Event DayClick(ByVal day As Date)

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
        End Sub

        Friend Property Marked As Date

        ''' <summary>The first month shown (the month of the date given).</summary>
        Protected Friend Property FirstMonth As Date
            Get
                Return fFirst
            End Get
            Set(ByVal value As Date)
                fFirst = value.Date.AddDays(1 - value.Day)
                Invalidate()
            End Set
        End Property

        Protected Overridable Function MarkedDay() As Date
            Return Marked
        End Function

        Protected Overridable Sub OnDayClick(ByVal day As Date)
            RaiseEvent DayClick(day)
        End Sub

        Private ReadOnly Property Months As Integer
            Get
                Return Math.Max(1, Width \ MonthWidth)
            End Get
        End Property

        ' Each day shown with its cell: under each month's title and day names, one row a week.
        Private Function Days() As List(Of KeyValuePair(Of Date, Rectangle))
            Dim result As New List(Of KeyValuePair(Of Date, Rectangle))
            For m As Integer = 0 To Months - 1
                Dim month As Date = fFirst.AddMonths(m)
                For d As Integer = 0 To Date.DaysInMonth(month.Year, month.Month) - 1
                    Dim cell As Integer = CInt(month.DayOfWeek) + d
                    result.Add(New KeyValuePair(Of Date, Rectangle)(month.AddDays(d), New Rectangle(m * MonthWidth + 6 + (cell Mod 7) * CellWidth, 2 * CellHeight + (cell \ 7) * CellHeight, CellWidth, CellHeight)))
                Next
            Next
            Return result
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.FillRectangle(Brushes.LightSteelBlue, 0, 0, Months * MonthWidth, CellHeight)
            g.DrawString("<", Font, Brushes.Black, 4, 2)
            g.DrawString(">", Font, Brushes.Black, Months * MonthWidth - 14, 2)
            Dim names As String() = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortestDayNames
            For m As Integer = 0 To Months - 1
                Dim title As String = fFirst.AddMonths(m).ToString("MMMM yyyy")
                g.DrawString(title, Font, Brushes.Black, m * MonthWidth + (MonthWidth - g.MeasureString(title, Font).Width) / 2, 2)
                For d As Integer = 0 To 6
                    g.DrawString(names(d), Font, Brushes.Gray, m * MonthWidth + 8 + d * CellWidth, CellHeight + 2)
                Next
            Next
            Using bold As New Font(Font, FontStyle.Bold)
                For Each day As KeyValuePair(Of Date, Rectangle) In Days()
                    If day.Key = MarkedDay() Then g.FillRectangle(Brushes.LightSteelBlue, day.Value)
                    g.DrawString(day.Key.Day.ToString(), If(day.Key = Date.Today, bold, Font), Brushes.Black, day.Value.X + 2, day.Value.Y + 2)
                Next
            End Using
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Y < CellHeight Then
                If e.X < 20 Then FirstMonth = fFirst.AddMonths(-1)
                If e.X > Months * MonthWidth - 20 Then FirstMonth = fFirst.AddMonths(1)
            Else
                Dim hit As KeyValuePair(Of Date, Rectangle) = Days().FirstOrDefault(Function(day) day.Value.Contains(e.Location))
                If hit.Key <> Nothing Then OnDayClick(hit.Key)
            End If
            Invalidate()
        End Sub
    End Class

    Public Class EditorButton
        Public Sub New()
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public ReadOnly Property Mask As New Global.DevExpress.XtraEditors.Mask.MaskProperties
        ''' <summary>
        ''' Never read in this stub, so an empty editor shows a blank box, whereas DevExpress shows
        ''' NullText when the editor's value is null.
        ''' </summary>
        Public Property NullText As String = ""
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New List(Of Global.DevExpress.XtraEditors.Controls.EditorButton)
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property VistaTimeProperties As New RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        ''' <summary>
        ''' Never read in this stub, whereas a DevExpress picture editor shows its context menu
        ''' (cut, copy, paste, load, save) when this is true.
        ''' </summary>
        Public Property ShowMenu As Boolean = True
        Public Property SizeMode As Global.DevExpress.XtraEditors.Controls.PictureSizeMode
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Popup

    Public NotInheritable Class ColorListBoxViewInfo
        ''' <summary>The named colours that are not system colours.</summary>
        Public Shared ReadOnly Property WebColors As Color() = KnownColors(False)
        Public Shared ReadOnly Property SystemColors As Color() = KnownColors(True)

        Private Shared Function KnownColors(ByVal system As Boolean) As Color()
            Return [Enum].GetValues(GetType(KnownColor)).Cast(Of KnownColor).Select(Function(k) Color.FromKnownColor(k)).Where(Function(c) c.IsSystemColor = system).ToArray()
        End Function
    End Class

End Namespace
