' Stand-in for the DevExpress ribbon galleries (GalleryDropDown, BaseGallery, GalleryItemGroup, GalleryItem, their event
' arguments and GalleryItemViewInfo): a scrollable control paints the items, with the owner's custom-draw events.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Ribbon

    Public Class GalleryItem
        Public Property Caption As String = ""
        Public Property Description As String = ""
        Public Property Hint As String = ""
        Public Property Image As Image
        Public Property HoverImage As Image
        Public Property Tag As Object
        Public Property Checked As Boolean
    End Class

    Public Class GalleryItemGroup
        Public Property Caption As String = ""
        Public ReadOnly Property Items As New List(Of GalleryItem)
    End Class

    Public Class GalleryItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As GalleryItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As GalleryItem
    End Class

    Public Class GalleryItemCustomDrawEventArgs
        Inherits EventArgs

        Public Sub New(ByVal cache As GraphicsCache, ByVal item As GalleryItem, ByVal itemInfo As Object, ByVal bounds As Rectangle)
            Me.Cache = cache
            Me.Item = item
            Me.ItemInfo = itemInfo
            Me.Bounds = bounds
        End Sub

        Public ReadOnly Property Cache As GraphicsCache
        Public ReadOnly Property Item As GalleryItem
        Public ReadOnly Property ItemInfo As Object
        Public ReadOnly Property Bounds As Rectangle
        Public Property Handled As Boolean
    End Class

    Friend Interface IGalleryOwner
        Sub RaiseItemClick(ByVal e As GalleryItemClickEventArgs)
        Sub RaiseCustomDraw(ByVal image As Boolean, ByVal e As GalleryItemCustomDrawEventArgs)
    End Interface

    ''' <summary>A gallery shown in a drop-down, one item a row with its caption and description.</summary>
    Public Class GalleryDropDown
        Inherits PopupControl
        Implements IGalleryOwner

        Public Sub New()
            Gallery = New Global.DevExpress.XtraBars.Ribbon.Gallery.BaseGallery(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public ReadOnly Property Gallery As Global.DevExpress.XtraBars.Ribbon.Gallery.BaseGallery

        Public Event GalleryItemClick(ByVal sender As Object, ByVal e As GalleryItemClickEventArgs)
        Public Event GalleryCustomDrawItemImage(ByVal sender As Object, ByVal e As GalleryItemCustomDrawEventArgs)
        Public Event GalleryCustomDrawItemText(ByVal sender As Object, ByVal e As GalleryItemCustomDrawEventArgs)
        Public Event Popup(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' This stub's body is empty. DevExpress holds back repaints until EndUpdate, but here
        ''' nothing is held back and EndUpdate only repaints the views already open.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
            Gallery.Refresh()
        End Sub

        Friend Overrides Function CreateDropDown() As ToolStripDropDown
            Dim view As New GalleryView(Gallery, True) With {.Size = New Size(280, 320)}
            Dim dropDown As New ToolStripDropDown
            Dim host As New ToolStripControlHost(view) With {.AutoSize = False, .Size = view.Size}
            ' Mono's ToolStripControlHost leaves its control undisposed.
            AddHandler host.Disposed, Sub() view.Dispose()
            dropDown.Items.Add(host)
            AddHandler dropDown.Opened, Sub() RaiseEvent Popup(Me, EventArgs.Empty)
            Return dropDown
        End Function

        Private Sub RaiseItemClick(ByVal e As GalleryItemClickEventArgs) Implements IGalleryOwner.RaiseItemClick
            RaiseEvent GalleryItemClick(Me, e)
        End Sub

        Private Sub RaiseCustomDraw(ByVal image As Boolean, ByVal e As GalleryItemCustomDrawEventArgs) Implements IGalleryOwner.RaiseCustomDraw
            If image Then
                RaiseEvent GalleryCustomDrawItemImage(Me, e)
            Else
                RaiseEvent GalleryCustomDrawItemText(Me, e)
            End If
        End Sub
    End Class

    ''' <summary>Paints a gallery's groups and items (a list of rows, or a grid of images) and raises item clicks.</summary>
    Friend Class GalleryView
        Inherits ScrollableControl
        Private Shared ReadOnly ImageSize As New Size(32, 28)
        Private ReadOnly gallery As Global.DevExpress.XtraBars.Ribbon.Gallery.BaseGallery
        Private ReadOnly list As Boolean
        Private ReadOnly tip As New ToolTip
        Private hintItem As GalleryItem

        Public Sub New(ByVal gallery As Global.DevExpress.XtraBars.Ribbon.Gallery.BaseGallery, ByVal list As Boolean)
            Me.gallery = gallery
            Me.list = list
            DoubleBuffered = True
            ResizeRedraw = True
            AutoScroll = True
            BackColor = Color.White
            gallery.Views.RemoveAll(Function(v) v.IsDisposed)
            gallery.Views.Add(Me)
        End Sub

        ' Bounds of each group caption (list only) and item, in scrolled coordinates.
        Friend Function Cells() As List(Of KeyValuePair(Of Object, Rectangle))
            Dim result As New List(Of KeyValuePair(Of Object, Rectangle))
            Dim width As Integer = ClientSize.Width - SystemInformation.VerticalScrollBarWidth
            Dim cellWidth As Integer = If(list, width, ImageSize.Width + 8)
            Dim cellHeight As Integer = ImageSize.Height + 6
            Dim perRow As Integer = Math.Max(1, width \ cellWidth)
            Dim y As Integer = 0
            For Each group As GalleryItemGroup In gallery.Groups
                If list AndAlso group.Caption <> "" Then
                    result.Add(New KeyValuePair(Of Object, Rectangle)(group, New Rectangle(0, y, width, 18)))
                    y += 18
                End If
                For i As Integer = 0 To group.Items.Count - 1
                    result.Add(New KeyValuePair(Of Object, Rectangle)(group.Items(i), New Rectangle((i Mod perRow) * cellWidth, y + (i \ perRow) * cellHeight, cellWidth, cellHeight)))
                Next
                y += ((group.Items.Count + perRow - 1) \ perRow) * cellHeight
            Next
            If AutoScrollMinSize.Height <> y Then AutoScrollMinSize = New Size(0, y)
            Return result
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using cache As New GraphicsCache(e.Graphics), bold As New Font(Font, FontStyle.Bold)
                For Each cell As KeyValuePair(Of Object, Rectangle) In Cells()
                    Dim r As Rectangle = cell.Value
                    r.Offset(AutoScrollPosition)
                    If Not r.IntersectsWith(e.ClipRectangle) Then Continue For
                    Dim group As GalleryItemGroup = TryCast(cell.Key, GalleryItemGroup)
                    If group IsNot Nothing Then
                        e.Graphics.FillRectangle(SystemBrushes.Control, r)
                        e.Graphics.DrawString(group.Caption, bold, SystemBrushes.ControlText, r.X + 4, r.Y + 2)
                    Else
                        PaintItem(cache, CType(cell.Key, GalleryItem), r)
                    End If
                Next
            End Using
        End Sub

        Private Sub PaintItem(ByVal cache As GraphicsCache, ByVal item As GalleryItem, ByVal r As Rectangle)
            If item.Checked Then
                cache.Graphics.FillRectangle(cache.GetSolidBrush(Color.FromArgb(255, 226, 148)), r)
                cache.Graphics.DrawRectangle(Pens.DarkOrange, r.X, r.Y, r.Width - 1, r.Height - 1)
            End If
            Dim imageBounds As New Rectangle(r.X + 4, r.Y + 3, ImageSize.Width, ImageSize.Height)
            ' The image custom-draw event gets Nothing as ItemInfo here, unlike DevExpress, which
            ' passes the item's view info. Handlers of GalleryCustomDrawItemImage must not rely on
            ' it.
            Dim e As New GalleryItemCustomDrawEventArgs(cache, item, Nothing, imageBounds)
            gallery.Owner.RaiseCustomDraw(True, e)
            If Not e.Handled AndAlso item.Image IsNot Nothing Then cache.Graphics.DrawImage(If(item Is hintItem, If(item.HoverImage, item.Image), item.Image), imageBounds)
            If Not list Then Return
            Dim textLeft As Integer = imageBounds.Right + 6
            Dim half As Integer = r.Height \ 2
            Dim info As New ViewInfo.GalleryItemViewInfo(New Rectangle(textLeft, r.Y + 1, r.Right - textLeft, half), New Rectangle(textLeft, r.Y + half, r.Right - textLeft, half))
            e = New GalleryItemCustomDrawEventArgs(cache, item, info, r)
            gallery.Owner.RaiseCustomDraw(False, e)
            If e.Handled Then Return
            info.PaintAppearance.ItemCaption.DrawString(cache, item.Caption, info.CaptionBounds)
            info.PaintAppearance.ItemDescription.DrawString(cache, item.Description, info.DescriptionBounds)
        End Sub

        Friend Function ItemAt(ByVal location As Point) As GalleryItem
            location.Offset(-AutoScrollPosition.X, -AutoScrollPosition.Y)
            For Each cell As KeyValuePair(Of Object, Rectangle) In Cells()
                If TypeOf cell.Key Is GalleryItem AndAlso cell.Value.Contains(location) Then Return CType(cell.Key, GalleryItem)
            Next
            Return Nothing
        End Function

        Friend Sub ScrollTo(ByVal item As GalleryItem)
            For Each cell As KeyValuePair(Of Object, Rectangle) In Cells()
                If cell.Key Is item Then AutoScrollPosition = New Point(0, cell.Value.Y)
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim item As GalleryItem = ItemAt(e.Location)
            If item Is Nothing Then Return
            If TypeOf Parent Is ToolStripDropDown Then CType(Parent, ToolStripDropDown).Close()
            gallery.Owner.RaiseItemClick(New GalleryItemClickEventArgs(item))
            gallery.Refresh()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim item As GalleryItem = ItemAt(e.Location)
            If item Is hintItem Then Return
            hintItem = item
            tip.SetToolTip(Me, If(item Is Nothing, "", item.Hint))
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            Focus()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon.Gallery

    ''' <summary>The groups of a gallery, shown by every view of it.</summary>
    Public Class BaseGallery
        Friend ReadOnly Owner As IGalleryOwner
        Friend ReadOnly Views As New List(Of GalleryView)

        Friend Sub New(ByVal owner As IGalleryOwner)
            Me.Owner = owner
        End Sub

        Public ReadOnly Property Groups As New List(Of GalleryItemGroup)

        ''' <summary>Scrolls each view of the gallery to the item.</summary>
        Public Sub MakeVisible(ByVal item As GalleryItem)
            If item Is Nothing Then Return
            For Each view As GalleryView In Views
                view.ScrollTo(item)
            Next
        End Sub

        Friend Sub Refresh()
            For Each view As GalleryView In Views
                view.Invalidate()
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon.ViewInfo

    Public Class GalleryItemPaintAppearance
        Public ReadOnly Property ItemCaption As New AppearanceObject
        Public ReadOnly Property ItemDescription As New AppearanceObject With {.ForeColor = Color.DimGray}
    End Class

    ''' <summary>Where an item's caption and description are painted, and with what appearance.</summary>
    Public Class GalleryItemViewInfo
        Friend Sub New(ByVal captionBounds As Rectangle, ByVal descriptionBounds As Rectangle)
            Me.CaptionBounds = captionBounds
            Me.DescriptionBounds = descriptionBounds
        End Sub

        Public ReadOnly Property CaptionBounds As Rectangle
        Public ReadOnly Property DescriptionBounds As Rectangle
        Public ReadOnly Property PaintAppearance As New GalleryItemPaintAppearance
    End Class

End Namespace
