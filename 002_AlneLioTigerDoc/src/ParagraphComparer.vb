Imports System.ComponentModel

''' <summary>
''' Orders paragraphs by the value of one property, ascending or descending, for
''' ParagraphCollection's sort.
''' </summary>
Public Class ParagraphComparer
    Implements IComparer

    Private m_SortProperty As PropertyDescriptor
    Private m_SortDirection As ListSortDirection

    Public Sub New(ByVal sortProperty As PropertyDescriptor, ByVal sortDirection As ListSortDirection)
        m_SortProperty = sortProperty
        m_SortDirection = sortDirection
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' Comparer.Default compares the two property values through IComparable, and Nothing sorts
        ' before any value.
        Dim result As Integer = Comparer.Default.Compare(m_SortProperty.GetValue(x), m_SortProperty.GetValue(y))
        If m_SortDirection = ListSortDirection.Descending Then
            ' Negation flips the order for Descending, so a result of 1 becomes -1 and the larger
            ' value comes first.
            result = -result
        End If
        Return result
    End Function

End Class
