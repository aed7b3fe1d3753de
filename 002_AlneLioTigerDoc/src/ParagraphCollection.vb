' Keeps a bindable list of Paragraph objects that can be sorted by a property and later put back
' in its unsorted order, and lets the list act as a component that is emptied on disposal. A sort
' stores the property and direction, snapshots the current order on the first sort only, then
' copies, sorts with ParagraphComparer and rebuilds the list through ResetList. Removing the sort
' rebuilds from that snapshot and clears the sort state.
Imports System.ComponentModel


Public Class ParagraphCollection
    Inherits BindingList(Of Paragraph)
    Implements IComponent


    Public Event Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Implements IComponent.Disposed

    Private m_Site As ISite = Nothing
    Protected Property Site() As ISite Implements IComponent.Site
        Get
            Return m_Site
        End Get
        Set(ByVal Value As ISite)
            m_Site = Value
        End Set
    End Property

    ''' <summary>
    ''' Clears the underlying Items list directly, so bound views get no ListChanged notice before
    ''' Disposed is raised.
    ''' </summary>
    Public Sub Dispose() Implements IComponent.Dispose
        Me.Items.Clear()
        RaiseEvent Disposed(Me, EventArgs.Empty)
    End Sub


#Region "Collection functionality"

    Private Sub SaveList()
        m_OriginalList = New ArrayList(Me.Items)
    End Sub

    ''' <summary>
    ''' Rebuilds through ClearItems and Add so bound views are told of the reset and of each added
    ''' item; an element that is not a Paragraph fails the cast.
    ''' </summary>
    Private Sub ResetList(ByVal NewList As ArrayList)
        ClearItems()

        For Each o As Object In NewList
            Dim paragraph As Paragraph = o
            Add(paragraph)
        Next
    End Sub

#End Region

#Region "Sortable list implementation"

    Protected Overrides ReadOnly Property SupportsSortingCore() As Boolean
        Get
            Return m_SupportsSorting
        End Get
    End Property

    Protected Overrides ReadOnly Property SortDirectionCore() As ListSortDirection
        Get
            Return m_SortDirection
        End Get
    End Property

    Protected Overrides ReadOnly Property SortPropertyCore() As PropertyDescriptor
        Get
            Return m_SortProperty
        End Get
    End Property

    Protected Overrides ReadOnly Property IsSortedCore() As Boolean
        Get
            ' Any stored sort property counts as sorted; RemoveSortCore sets it back to Nothing.
            Return (m_SortProperty Is Nothing = False)
        End Get
    End Property

    Private Sub DoSort()
        Dim comparer As New ParagraphComparer(m_SortProperty, m_SortDirection)
        Dim newList As New ArrayList(Me.Items)

        newList.Sort(comparer)
        ResetList(newList)
    End Sub

    Protected Overrides Sub ApplySortCore(ByVal prop As PropertyDescriptor, ByVal direction As ListSortDirection)
        m_SortProperty = prop
        m_SortDirection = direction

        ' Snapshotting only when none exists keeps the pre-sort order across repeated sorts, so
        ' sorting by one property and then another still restores the order from before the first.
        If m_OriginalList Is Nothing Then
            SaveList()
        End If

        DoSort()
    End Sub

    Protected Overrides Sub RemoveSortCore()
        ' Restores the unsorted order of the first-sort snapshot: items removed since then stay out
        ' and items added since then follow. The next sort takes a new snapshot; with no sort there
        ' is nothing to restore.
        If m_OriginalList Is Nothing Then Return
        ' Loops over a copy because removing items from m_OriginalList while enumerating it would
        ' throw.
        For Each o As Object In New ArrayList(m_OriginalList)
            If Not Me.Items.Contains(o) Then m_OriginalList.Remove(o)
        Next
        For Each o As Object In Me.Items
            If Not m_OriginalList.Contains(o) Then m_OriginalList.Add(o)
        Next
        ResetList(m_OriginalList)
        m_OriginalList = Nothing
        m_SortDirection = ListSortDirection.Ascending
        m_SortProperty = Nothing
    End Sub

    Private m_OriginalList As ArrayList

    Dim m_SupportsSorting As Boolean = True
    Dim m_SortDirection As ListSortDirection
    Dim m_SortProperty As PropertyDescriptor

#End Region

End Class
