' Stand-in for DevExpress.XtraCharts.Series and SeriesPoint: a series reads its points from the chart's
' DataSource by property name (ArgumentDataMember; ValueDataMembersSerializable, one name or "first;second").
Namespace DevExpress.XtraCharts

    Public Enum ScaleType
        Numerical
        DateTime
    End Enum

    Public Enum SortingMode
        None
        Ascending
    End Enum

    Public Class SeriesPoint
        Private ReadOnly argumentText As String
        Private ReadOnly pointValues() As Object

        Public Sub New(ByVal argument As String, ByVal values() As Object)
            argumentText = argument
            pointValues = values
        End Sub

        Public ReadOnly Property Argument() As String
            Get
                Return argumentText
            End Get
        End Property

        ''' <summary>Double values, or DateTime values when the series' ValueScaleType is DateTime.</summary>
        Public ReadOnly Property Values() As Object()
            Get
                Return pointValues
            End Get
        End Property
    End Class

    Public Class Series
        Implements ISupportInitialize

        Private ReadOnly pointList As New List(Of SeriesPoint)

        Public Property Name As String = ""
        Public Property ArgumentDataMember As String = ""
        Public Property ValueDataMembersSerializable As String = ""
        Public Property ValueScaleType As ScaleType = ScaleType.Numerical
        Public Property View As SeriesViewBase
        Public Property Label As SeriesLabelBase
        Public Property PointOptions As PointOptions
        Public Property LegendPointOptions As PointOptions
        Public Property SynchronizePointOptions As Boolean = True
        Public Property PointOptionsTypeName As String = ""
        Public Property SeriesPointsSorting As SortingMode = SortingMode.None

        ''' <summary>The points read at the last binding (DataSource, SeriesSerializable, EndInit or RefreshData).</summary>
        Public ReadOnly Property Points() As IList(Of SeriesPoint)
            Get
                Return pointList.AsReadOnly()
            End Get
        End Property

        Friend ReadOnly Property ValueDataMembers() As String()
            Get
                Return ValueDataMembersSerializable.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            End Get
        End Property

        Friend Sub Bind(ByVal rows As IEnumerable)
            pointList.Clear()
            If rows Is Nothing OrElse ArgumentDataMember = "" Then Return
            Dim members() As String = ValueDataMembers
            For Each row As Object In rows
                Dim values(members.Length - 1) As Object
                For i As Integer = 0 To members.Length - 1
                    Dim value As Object = ReadMember(row, members(i))
                    ' A row with an empty value has no point to show.
                    If value Is Nothing OrElse IsDBNull(value) Then values = Nothing : Exit For
                    If ValueScaleType = ScaleType.DateTime Then
                        values(i) = Convert.ToDateTime(value)
                    Else
                        values(i) = Convert.ToDouble(value)
                    End If
                Next
                If values IsNot Nothing Then pointList.Add(New SeriesPoint(Convert.ToString(ReadMember(row, ArgumentDataMember)), values))
            Next
            ' Points are sorted by their first value here. DevExpress sorts by the argument unless
            ' SeriesPointsSortingKey is changed, so argument-ordered charts can come out in a
            ' different order in this stub.
            If SeriesPointsSorting = SortingMode.Ascending AndAlso members.Length > 0 Then
                pointList.Sort(Function(a, b) CType(a.Values(0), IComparable).CompareTo(b.Values(0)))
            End If
        End Sub

        Private Shared Function ReadMember(ByVal row As Object, ByVal member As String) As Object
            Dim prop As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(member, True)
            If prop Is Nothing Then Throw New ArgumentException("The data source has no member '" & member & "'.")
            Return prop.GetValue(row)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
