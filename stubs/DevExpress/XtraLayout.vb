' Stand-in for DevExpress.XtraLayout (layout control, group, control items, empty space items, Utils.Padding):
' each control item places its control, with a caption label before it, at the item's location.
Imports System.ComponentModel

Namespace DevExpress.XtraLayout

    Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Public Property CustomizationFormText As String = ""
        Public Property Location As Point
        Public Property Name As String = ""
        Public Property Size As Size
        Public Property Text As String = ""
        Public Property TextSize As Size
        Public Property TextLocation As Global.DevExpress.Utils.Locations
        Public Property TextVisible As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Public Property Control As Control
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public ReadOnly Property Items As New List(Of BaseLayoutItem)
        Public Property Spacing As Utils.Padding
    End Class

    ''' <summary>A panel whose Root group's items place the controls; the placing is done at EndInit.</summary>
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Public Property AllowCustomizationMenu As Boolean
        Public Property Root As LayoutControlGroup

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Control items are placed once, here; unlike the DevExpress layout control, which
        ''' re-arranges items when it resizes and honours TextVisible, TextLocation and Spacing,
        ''' this stub ignores those and always puts a caption label left of each control.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Root Is Nothing Then Return
            For Each item As LayoutControlItem In Root.Items.OfType(Of LayoutControlItem)()
                If item.Control Is Nothing Then Continue For
                Dim captionWidth As Integer = item.TextSize.Width + 5
                Controls.Add(New Label With {.Text = item.Text, .AutoSize = False, .TextAlign = ContentAlignment.MiddleLeft,
                                             .Location = New Point(item.Location.X + 5, item.Location.Y + 5), .Size = New Size(captionWidth, item.Control.Height)})
                item.Control.Location = New Point(item.Location.X + 5 + captionWidth, item.Location.Y + 5)
                item.Control.Width = item.Size.Width - captionWidth - 10
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraLayout.Utils

    Public Structure Padding
        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub

        Public ReadOnly Property Left As Integer
        Public ReadOnly Property Right As Integer
        Public ReadOnly Property Top As Integer
        Public ReadOnly Property Bottom As Integer
    End Structure

End Namespace
