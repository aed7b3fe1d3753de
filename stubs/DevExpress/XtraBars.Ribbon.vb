' Stand-in for DevExpress.XtraBars.Ribbon (ribbon form, ribbon control, pages, page groups, application menu, status bar):
' the ribbon is a panel with a tool strip of page tabs over the selected page's groups, each a strip of item buttons.
Imports System.ComponentModel

Namespace DevExpress.XtraBars.Ribbon

    Public Class RibbonForm
        Inherits Form

        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class

    Public Class RibbonPage
        Inherits Component

        Public Property Text As String = ""
        Public Property Name As String = ""
        ''' <summary>
        ''' KeyTip values here, like ApplicationButtonKeyTip, are stored but never shown, whereas
        ''' DevExpress displays key tips over pages, groups and the application button when Alt is
        ''' pressed.
        ''' </summary>
        Public Property KeyTip As String = ""
        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
    End Class

    Public Class RibbonPageGroupEventArgs
        Inherits EventArgs

        Public Sub New(ByVal group As RibbonPageGroup)
            PageGroup = group
        End Sub

        Public ReadOnly Property PageGroup As RibbonPageGroup
    End Class

    Public Class RibbonPageGroup
        Inherits Component

        Public Property Text As String = ""
        Public Property Name As String = ""
        Public Property KeyTip As String = ""
        Public Property ShowCaptionButton As Boolean = True
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection

        Public Event CaptionButtonClick(ByVal sender As Object, ByVal e As RibbonPageGroupEventArgs)

        Friend Sub OnCaptionButtonClick()
            RaiseEvent CaptionButtonClick(Me, New RibbonPageGroupEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonQuickAccessToolbar
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
    End Class

    Public Class ApplicationMenu
        Inherits PopupMenu

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        ''' <summary>
        ''' These panes are stored but never shown, because the drop-down comes from PopupMenu and
        ''' lists only ItemLinks; DevExpress's application menu shows its right and bottom panes.
        ''' </summary>
        Public Property BottomPaneControlContainer As PopupControlContainer
        Public Property RightPaneControlContainer As PopupControlContainer
        Public Property RightPaneWidth As Integer
        Public Property ShowRightPane As Boolean
    End Class

    Public Class RibbonStatusBar
        Inherits Panel

        Public Sub New()
            Dock = DockStyle.Bottom
            Height = 23
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Public Property Ribbon As RibbonControl
    End Class

    ''' <summary>Page tabs (after the application button and the quick-access items) over the selected page's groups.</summary>
    Public Class RibbonControl
        Inherits Control
        Private fPage As RibbonPage
        Private ReadOnly header As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly body As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True, .BackColor = Color.FromArgb(223, 232, 245)}

        Public Sub New()
            Dock = DockStyle.Top
            Controls.Add(body)
            Controls.Add(header)
        End Sub

        Public Property ApplicationButtonDropDownControl As PopupControl
        Public Property ApplicationButtonKeyTip As String = ""
        Public Property ApplicationIcon As Bitmap
        Public Property MaxItemId As Integer
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property Pages As New List(Of RibbonPage)
        Public ReadOnly Property RepositoryItems As New List(Of XtraEditors.Repository.RepositoryItem)
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public ReadOnly Property Manager As New BarManager With {.Ribbon = Me}

        Public Event SelectedPageChanged(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>The page shown (the first page until one is chosen); setting it raises SelectedPageChanged.</summary>
        Public Property SelectedPage As RibbonPage
            Get
                If fPage Is Nothing AndAlso Pages.Count > 0 Then Return Pages(0)
                Return fPage
            End Get
            Set(ByVal value As RibbonPage)
                If value Is fPage Then Return
                fPage = value
                If IsHandleCreated Then Rebuild()
                RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Rebuild()
        End Sub

        ''' <summary>
        ''' Runs only when the control is created or the selected page changes, so pages, groups or
        ''' links added later stay hidden until then; the DevExpress ribbon shows such changes as
        ''' they happen.
        ''' </summary>
        Private Sub Rebuild()
            SuspendLayout()
            Dim old As New List(Of IDisposable)(header.Items.Cast(Of IDisposable))
            old.AddRange(body.Controls.Cast(Of IDisposable))
            header.Items.Clear()
            body.Controls.Clear()
            old.ForEach(Sub(item) item.Dispose())
            If ApplicationButtonDropDownControl Is Nothing Then
                header.Items.Add(New ToolStripLabel(ApplicationIcon))
            Else
                header.Items.Add(New ToolStripDropDownButton(ApplicationIcon) With {.DropDown = ApplicationButtonDropDownControl.CreateDropDown()})
            End If
            Toolbar.ItemLinks.AddViews(header.Items, ViewKind.Small)
            header.Items.Add(New ToolStripSeparator)
            For Each page As RibbonPage In Pages
                Dim tab As New ToolStripButton(page.Text) With {.Checked = page Is SelectedPage, .Font = New Font(header.Font, FontStyle.Bold)}
                AddHandler tab.Click, Sub() SelectedPage = page
                header.Items.Add(tab)
            Next
            If SelectedPage IsNot Nothing Then
                For Each group As RibbonPageGroup In SelectedPage.Groups
                    body.Controls.Add(CreateGroup(group))
                Next
            End If
            ' Groups wider than the ribbon leave room for its scroll bar.
            If body.Controls.Cast(Of Control).Sum(Function(box) box.Width + 6) > Width Then
                For Each box As Control In body.Controls
                    box.Height -= SystemInformation.HorizontalScrollBarHeight
                Next
            End If
            ResumeLayout()
        End Sub

        ' A framed strip of the group's item buttons over its caption (with the caption button when shown).
        Private Function CreateGroup(ByVal group As RibbonPageGroup) As Control
            Dim strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill, .CanOverflow = False}
            group.ItemLinks.AddViews(strip.Items, ViewKind.Large)
            Dim caption As New Label With {.Text = group.Text, .Dock = DockStyle.Bottom, .Height = 18, .TextAlign = ContentAlignment.MiddleCenter}
            If group.ShowCaptionButton Then
                Dim button As New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 22, .FlatStyle = FlatStyle.Flat, .Padding = Padding.Empty, .Font = New Font(Font.FontFamily, 6)}
                AddHandler button.Click, Sub() group.OnCaptionButtonClick()
                caption.Controls.Add(button)
            End If
            Dim box As New Panel With {.BorderStyle = BorderStyle.FixedSingle, .Height = Height - header.Height - 8,
                                       .Width = Math.Max(strip.PreferredSize.Width, caption.PreferredWidth + 48) + 4}
            box.Controls.Add(strip)
            box.Controls.Add(caption)
            Return box
        End Function
    End Class

End Namespace
