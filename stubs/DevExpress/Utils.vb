' Stand-in for DevExpress.Utils (appearances, tool tip controller, locations), DevExpress.LookAndFeel, DevExpress.Skins
' and DevExpress.UserSkins: tool tips through a Windows Forms ToolTip; skins and look-and-feel do nothing.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum Locations
        [Default]
        Left
        Top
        Right
        Bottom
    End Enum

    Public Enum ToolTipIconType
        None
        Information
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
    End Class

    ''' <summary>Colours and font used to paint a part of a control.</summary>
    Public Class AppearanceObject
        Public Shared ReadOnly Property DefaultFont As Font = Control.DefaultFont
        Public Property BackColor As Color
        Public Property ForeColor As Color = SystemColors.ControlText
        Public Property Font As Font = DefaultFont
        Public ReadOnly Property Options As New AppearanceOptions

        Public Function Clone() As Object
            Return MemberwiseClone()
        End Function

        Public Function GetForeBrush(ByVal cache As GraphicsCache) As Brush
            Return cache.GetSolidBrush(ForeColor)
        End Function

        Public Sub DrawString(ByVal cache As GraphicsCache, ByVal text As String, ByVal bounds As Rectangle)
            cache.Graphics.DrawString(text, Font, GetForeBrush(cache), bounds)
        End Sub
    End Class

    ''' <summary>A Graphics with the brushes made while painting; Dispose frees them.</summary>
    Public Class GraphicsCache
        Implements IDisposable
        Private ReadOnly brushes As New Dictionary(Of Color, Brush)

        Public Sub New(ByVal graphics As Graphics)
            Me.Graphics = graphics
        End Sub

        Public ReadOnly Property Graphics As Graphics

        Public Sub FillRectangle(ByVal brush As Brush, ByVal bounds As Rectangle)
            Graphics.FillRectangle(brush, bounds)
        End Sub

        Friend Function GetSolidBrush(ByVal color As Color) As Brush
            Dim brush As Brush = Nothing
            If Not brushes.TryGetValue(color, brush) Then
                brush = New SolidBrush(color)
                brushes.Add(color, brush)
            End If
            Return brush
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each brush As Brush In brushes.Values
                brush.Dispose()
            Next
            brushes.Clear()
        End Sub
    End Class

    Public Class ToolTipControllerShowEventArgs
        Inherits EventArgs
        Public Property ToolTip As String = ""
        Public Property Title As String = ""
        Public Property IconType As ToolTipIconType
    End Class

    ''' <summary>Shows hints for the objects a control points at; BeforeShow may change text, title and icon.</summary>
    Public Class ToolTipController
        Inherits Component
        Private ReadOnly tip As New ToolTip
        Private shownOn As Control

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' ShowHint never reads Rounded, RoundRadius or ShowBeak, and of Appearance it uses only
        ''' BackColor. DevExpress shapes and paints its hints with these settings.
        ''' </summary>
        Public Property Rounded As Boolean
        Public Property RoundRadius As Integer
        Public Property ShowBeak As Boolean
        ''' <summary>The object whose hint is shown (set by ShowHint).</summary>
        Public Property ActiveObject As Object

        Public Event BeforeShow(ByVal sender As Object, ByVal e As ToolTipControllerShowEventArgs)

        ''' <summary>
        ''' This stub's body is empty, so no super tip is ever attached. DevExpress shows the super
        ''' tip when the mouse rests over the control.
        ''' </summary>
        Public Sub SetSuperTip(ByVal control As Control, ByVal superTip As Object)
        End Sub

        ''' <summary>Shows the hint of obj (default text toolTip) beside location on control; returns the text shown.</summary>
        Public Function ShowHint(ByVal obj As Object, ByVal toolTip As String, ByVal control As Control, ByVal location As Point) As ToolTipControllerShowEventArgs
            ActiveObject = obj
            Dim e As New ToolTipControllerShowEventArgs With {.ToolTip = toolTip}
            RaiseEvent BeforeShow(Me, e)
            tip.ToolTipTitle = e.Title
            tip.ToolTipIcon = If(e.IconType = ToolTipIconType.Information, ToolTipIcon.Info, ToolTipIcon.None)
            If Appearance.Options.UseBackColor Then tip.BackColor = Appearance.BackColor
            If control.IsHandleCreated Then
                tip.Show(e.ToolTip, control, location.X + 16, location.Y + 16)
                shownOn = control
            End If
            Return e
        End Function

        Public Sub HideHint()
            If shownOn IsNot Nothing Then tip.Hide(shownOn)
            shownOn = Nothing
            ActiveObject = Nothing
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        ''' <summary>
        ''' Setting SkinName has no effect here, while DevExpress repaints its controls in the named
        ''' skin. SkinManager.EnableFormSkins and the skin Register calls below are empty too, so
        ''' this stub never registers or applies a skin.
        ''' </summary>
        Public Property SkinName As String = ""
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public NotInheritable Class LookAndFeelHelper
        Public Shared Sub ForceDefaultLookAndFeelChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.Skins

    Public NotInheritable Class SkinManager
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public NotInheritable Class OfficeSkins
        Public Shared Sub Register()
        End Sub
    End Class

    Public NotInheritable Class BonusSkins
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
