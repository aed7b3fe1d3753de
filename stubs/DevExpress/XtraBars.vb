' Stand-in for DevExpress.XtraBars (bar items, item links, popup menus, popup control container, in-ribbon gallery):
' each link of an item is shown as a Windows Forms tool strip item; a click raises the item's ItemClick.
Imports System.ComponentModel

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
    End Enum

    Public Enum BarButtonStyle
        [Default]
        DropDown
    End Enum

    Friend Enum ViewKind
        Large   ' ribbon group: image above text
        Small   ' quick-access toolbar
        Menu    ' popup menu
    End Enum

    Public Class BarManager
        Inherits Component
        ' The ribbon that holds this manager; its form is the one a popup is shown for.
        Friend Ribbon As Control
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    ''' <summary>A command shown wherever a link to it is placed (ribbon group, toolbar, menu).</summary>
    Public Class BarItem
        Inherits Component
        Private fVisibility As BarItemVisibility
        ' The tool strip items now showing this item.
        Friend ReadOnly Views As New List(Of ToolStripItem)

        Public Property Caption As String = ""
        Public Property Description As String = ""
        Public Property Glyph As Image
        Public Property LargeGlyph As Image
        Public Property Id As Integer
        Public Property Name As String = ""

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)

        Public Property Visibility As BarItemVisibility
            Get
                Return fVisibility
            End Get
            Set(ByVal value As BarItemVisibility)
                fVisibility = value
                For Each view As ToolStripItem In Views
                    view.Visible = value <> BarItemVisibility.Never
                Next
            End Set
        End Property

        ''' <summary>Raises ItemClick, as a click on one of the item's links does.</summary>
        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Function CreateView(ByVal kind As ViewKind) As ToolStripItem
            Dim view As ToolStripItem = CreateViewCore(kind)
            view.Visible = fVisibility <> BarItemVisibility.Never
            Views.RemoveAll(Function(v) v.IsDisposed)
            Views.Add(view)
            Return view
        End Function

        Friend Overridable Function CreateViewCore(ByVal kind As ViewKind) As ToolStripItem
            Dim view As ToolStripItem = If(kind = ViewKind.Menu, CType(New ToolStripMenuItem, ToolStripItem), New ToolStripButton)
            AddHandler view.Click, Sub() PerformClick()
            Return Decorate(view, kind)
        End Function

        Friend Function Decorate(ByVal view As ToolStripItem, ByVal kind As ViewKind) As ToolStripItem
            view.Text = Caption
            view.ToolTipText = If(Description = "", Caption, Description)
            view.Image = If(kind = ViewKind.Large, If(LargeGlyph, Glyph), If(Glyph, LargeGlyph))
            If kind = ViewKind.Large Then
                view.TextImageRelation = TextImageRelation.ImageAboveText
                view.ImageScaling = ToolStripItemImageScaling.None
            End If
            Return view
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Public Property ActAsDropDown As Boolean
        Public Property ButtonStyle As BarButtonStyle
        Public Property DropDownControl As PopupControl

        ' A drop-down button opens its DropDownControl; unless it only acts as a drop-down, its main part clicks.
        Friend Overrides Function CreateViewCore(ByVal kind As ViewKind) As ToolStripItem
            If DropDownControl Is Nothing OrElse Not (ActAsDropDown OrElse ButtonStyle = BarButtonStyle.DropDown) Then
                Return MyBase.CreateViewCore(kind)
            End If
            Dim view As ToolStripDropDownItem
            If kind = ViewKind.Menu Then
                view = New ToolStripMenuItem
            ElseIf ActAsDropDown Then
                view = New ToolStripDropDownButton
            Else
                Dim split As New ToolStripSplitButton
                AddHandler split.ButtonClick, Sub() PerformClick()
                view = split
            End If
            view.DropDown = DropDownControl.CreateDropDown()
            Return Decorate(view, kind)
        End Function
    End Class

    ''' <summary>An editor on the ribbon; a picture editor shows EditValue (an Image).</summary>
    Public Class BarEditItem
        Inherits BarItem
        Private fValue As Object
        Private fHeight As Integer = 20
        Private fWidth As Integer = 100

        Public Property Edit As XtraEditors.Repository.RepositoryItem

        Public Property EditValue As Object
            Get
                Return fValue
            End Get
            Set(ByVal value As Object)
                fValue = value
                UpdateViews()
            End Set
        End Property

        Public Property EditHeight As Integer
            Get
                Return fHeight
            End Get
            Set(ByVal value As Integer)
                fHeight = value
                UpdateViews()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return fWidth
            End Get
            Set(ByVal value As Integer)
                fWidth = value
                UpdateViews()
            End Set
        End Property

        Friend Overrides Function CreateViewCore(ByVal kind As ViewKind) As ToolStripItem
            Dim picture As New PictureBox With {.SizeMode = PictureBoxSizeMode.Zoom, .Image = TryCast(fValue, Image)}
            AddHandler picture.Click, Sub() PerformClick()
            Return New ToolStripControlHost(picture) With {.AutoSize = False, .Size = New Size(fWidth, fHeight), .ToolTipText = Description}
        End Function

        Private Sub UpdateViews()
            For Each view As ToolStripControlHost In Views
                view.Size = New Size(fWidth, fHeight)
                CType(view.Control, PictureBox).Image = TryCast(fValue, Image)
            Next
        End Sub
    End Class

    Public Class BarItemLink
        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
    End Class

    Public Class BarItemLinkCollection
        Inherits List(Of BarItemLink)

        Public Overloads Function Add(ByVal item As BarItem, Optional ByVal beginGroup As Boolean = False) As BarItemLink
            Dim link As New BarItemLink(item, beginGroup)
            Add(link)
            Return link
        End Function

        ''' <summary>Appends a view of each linked item to target, a separator before each that begins a group.</summary>
        Friend Sub AddViews(ByVal target As ToolStripItemCollection, ByVal kind As ViewKind)
            For Each link As BarItemLink In Me
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                target.Add(link.Item.CreateView(kind))
            Next
        End Sub
    End Class

    ''' <summary>Something a drop-down button opens.</summary>
    Public MustInherit Class PopupControl
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property Ribbon As Global.DevExpress.XtraBars.Ribbon.RibbonControl

        Friend MustOverride Function CreateDropDown() As ToolStripDropDown

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A menu of item links, shown as a context menu strip (filled anew each time it opens).</summary>
    Public Class PopupMenu
        Inherits PopupControl

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Friend Overrides Function CreateDropDown() As ToolStripDropDown
            Dim menu As New ContextMenuStrip
            Fill(menu)
            AddHandler menu.Opening, Sub() Fill(menu)
            Return menu
        End Function

        Private Sub Fill(ByVal menu As ToolStrip)
            Dim old As New List(Of ToolStripItem)(menu.Items.Cast(Of ToolStripItem))
            menu.Items.Clear()
            old.ForEach(Sub(item) item.Dispose())
            ItemLinks.AddViews(menu.Items, ViewKind.Menu)
        End Sub
    End Class

    ''' <summary>A panel of controls shown as a drop-down at a screen point.</summary>
    Public Class PopupControlContainer
        Inherits Panel
        Private dropDown As ToolStripDropDown

        Public Sub ShowPopup(ByVal manager As BarManager, ByVal location As Point)
            If dropDown Is Nothing Then
                dropDown = New ToolStripDropDown
                dropDown.Items.Add(New ToolStripControlHost(Me) With {.AutoSize = False, .Size = Size})
                ' Mono's ToolStripControlHost disposes its control from its finalizer, off the windows' thread:
                ' the drop-down goes with the form it is shown for.
                AddHandler manager.Ribbon.FindForm().Disposed, Sub() dropDown.Dispose()
            End If
            dropDown.Show(location)
        End Sub

        Public Sub HidePopup()
            If dropDown IsNot Nothing Then dropDown.Close()
        End Sub
    End Class

    ''' <summary>A gallery of items inside a ribbon group.</summary>
    Public Class RibbonGalleryBarItem
        Inherits BarItem
        Implements Ribbon.IGalleryOwner

        Public Sub New()
            Gallery = New Ribbon.Gallery.BaseGallery(Me)
        End Sub

        Public ReadOnly Property Gallery As Ribbon.Gallery.BaseGallery

        Public Event GalleryItemClick(ByVal sender As Object, ByVal e As Ribbon.GalleryItemClickEventArgs)
        Public Event GalleryCustomDrawItemImage(ByVal sender As Object, ByVal e As Ribbon.GalleryItemCustomDrawEventArgs)
        Public Event GalleryCustomDrawItemText(ByVal sender As Object, ByVal e As Ribbon.GalleryItemCustomDrawEventArgs)

        Public Sub MakeVisible(ByVal item As Ribbon.GalleryItem)
            Gallery.MakeVisible(item)
        End Sub

        ' The gallery, with a button that opens its GalleryDropDown when it has one. Mono's ToolStripControlHost
        ' leaves its control undisposed: the panel, and the drop-down it opens, go with the host.
        Friend Overrides Function CreateViewCore(ByVal kind As ViewKind) As ToolStripItem
            Dim panel As New Panel With {.MinimumSize = New Size(300, 78)}
            panel.Controls.Add(New Ribbon.GalleryView(Gallery, False) With {.Dock = DockStyle.Fill})
            If GalleryDropDown IsNot Nothing Then
                Dim button As New XtraEditors.DropDownButton
                Dim dropDown As ToolStripDropDown = GalleryDropDown.CreateDropDown()
                AddHandler button.Click, Sub() dropDown.Show(button, New Point(0, button.Height))
                AddHandler panel.Disposed, Sub() dropDown.Dispose()
                panel.Controls.Add(button)
            End If
            Dim host As New ToolStripControlHost(panel) With {.AutoSize = False, .Size = New Size(300, 78)}
            AddHandler host.Disposed, Sub() panel.Dispose()
            Return host
        End Function

        Private Sub RaiseItemClick(ByVal e As Ribbon.GalleryItemClickEventArgs) Implements Ribbon.IGalleryOwner.RaiseItemClick
            RaiseEvent GalleryItemClick(Me, e)
        End Sub

        Private Sub RaiseCustomDraw(ByVal image As Boolean, ByVal e As Ribbon.GalleryItemCustomDrawEventArgs) Implements Ribbon.IGalleryOwner.RaiseCustomDraw
            If image Then
                RaiseEvent GalleryCustomDrawItemImage(Me, e)
            Else
                RaiseEvent GalleryCustomDrawItemText(Me, e)
            End If
        End Sub
    End Class

End Namespace
