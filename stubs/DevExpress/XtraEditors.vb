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

        Public Shadows WriteOnly Property BorderStyle As Global.DevExpress.XtraEditors.Controls.BorderStyles
            Set(ByVal value As Global.DevExpress.XtraEditors.Controls.BorderStyles)
                MyBase.BorderStyle = If(value = Global.DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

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

        ' A numeric entry is shown again in the mask's format once it is accepted.
        Protected Overrides Sub OnValidated(ByVal e As EventArgs)
            MyBase.OnValidated(e)
            If Numeric Then EditValue = EditValue
        End Sub
    End Class

    ''' <summary>A date picker with a check box; EditValue is the Date, or Nothing while unchecked.</summary>
    Public Class DateEdit
        Inherits DateTimePicker

        Public Sub New()
            Format = DateTimePickerFormat.Short
            ShowCheckBox = True
            Checked = False
        End Sub

        Public ReadOnly Property Properties As New Repository.RepositoryItemDateEdit
        Public Property StyleController As Object

        Public Property EditValue As Object
            Get
                Return If(Checked, CObj(Value), Nothing)
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse CDate(value) < MinDate OrElse CDate(value) > MaxDate Then
                    Checked = False
                Else
                    Me.Value = CDate(value)
                    Checked = True
                End If
            End Set
        End Property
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
