' Stand-in for the DevExpress.XtraCharts views, labels, point options, diagrams, axes, fill styles and titles
' that the chart designers set: plain settings; ChartControl reads the view kind, explode mode, bar width,
' fill, border, shadow, axis date format, grid spacing and label angle when it draws.
Namespace DevExpress.XtraCharts

    Public Enum PieExplodeMode
        None
        All
    End Enum

    Public Enum FillMode
        Solid
        Gradient
        Hatch
    End Enum

    Public Enum DateTimeFormat
        ShortDate
        MonthAndDay
    End Enum

    Public Enum PointView
        Values
        ArgumentAndValues
    End Enum

    Public Enum RangeBarLabelKind
        Value2 = 2
    End Enum

    ''' <summary>Base of the chart parts the designers cast to ISupportInitialize.</summary>
    Public MustInherit Class ChartElement
        Implements ISupportInitialize

        ''' <summary>
        ''' Empty in this stub, so a designer's BeginInit and EndInit pair holds back nothing,
        ''' whereas ISupportInitialize is there so that a component can defer work on its settings
        ''' until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FillOptionsBase
    End Class

    Public Class HatchFillOptions
        Inherits FillOptionsBase
    End Class

    Public Class PolygonGradientFillOptions
        Inherits FillOptionsBase
    End Class

    Public Class RectangleGradientFillOptions
        Inherits FillOptionsBase
    End Class

    Public Class FillStyle
        Public Property FillMode As FillMode = FillMode.Solid
        Public Property Options As FillOptionsBase
    End Class

    Public Class Border
        Public Property Color As Color = Color.Empty
    End Class

    Public Class Shadow
        Public Property Visible As Boolean
        Public Property Size As Integer = 2
    End Class

    Public Class Marker
        Public ReadOnly Property FillStyle As New FillStyle
    End Class

    Public MustInherit Class SeriesViewBase
        Inherits ChartElement
    End Class

    Public Class Pie3DSeriesView
        Inherits SeriesViewBase
        Public Property ExplodeMode As PieExplodeMode = PieExplodeMode.None
    End Class

    Public Class Doughnut3DSeriesView
        Inherits Pie3DSeriesView
    End Class

    Public Class OverlappedGanttSeriesView
        Inherits SeriesViewBase
        Public Property BarWidth As Double = 0.6
        Public ReadOnly Property Border As New Border
        Public ReadOnly Property FillStyle As New FillStyle
        Public ReadOnly Property Shadow As New Shadow
        Public ReadOnly Property MaxValueMarker As New Marker
    End Class

    Public MustInherit Class SeriesLabelBase
        Inherits ChartElement
        Public Property HiddenSerializableString As String = ""
        Public ReadOnly Property FillStyle As New FillStyle
    End Class

    Public Class Pie3DSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class RangeBarSeriesLabel
        Inherits SeriesLabelBase
        Public Property Kind As RangeBarLabelKind
    End Class

    Public Class PointOptions
        Public Property HiddenSerializableString As String = ""
        Public Property PointView As PointView
    End Class

    Public Class PiePointOptions
        Inherits PointOptions
    End Class

    Public Class RangeBarPointOptions
        Inherits PointOptions
    End Class

    Public MustInherit Class Diagram
        Inherits ChartElement
    End Class

    Public Class SimpleDiagram3D
        Inherits Diagram
        Public Property RuntimeRotation As Boolean
        Public Property RuntimeZooming As Boolean
        Public Property RuntimeScrolling As Boolean
        Public Property RotationMatrixSerializable As String = ""
    End Class

    Public Class AxisRange
        Public Property SideMarginsEnabled As Boolean
    End Class

    Public Class AxisLabel
        Public Property Angle As Integer
        Public Property Antialiasing As Boolean
    End Class

    Public Class DateTimeOptions
        Public Property Format As DateTimeFormat = DateTimeFormat.ShortDate
    End Class

    Public Class Axis
        Public ReadOnly Property Range As New AxisRange
        Public ReadOnly Property Label As New AxisLabel
        Public ReadOnly Property DateTimeOptions As New DateTimeOptions
        Public Property GridSpacing As Double = 1
        Public Property GridSpacingAuto As Boolean = True
    End Class

    ''' <summary>Arguments run down AxisX, the date values across AxisY.</summary>
    Public Class GanttDiagram
        Inherits Diagram
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property FillStyle As New FillStyle
    End Class

    Public Class ChartTitle
        Public Property Text As String = ""
    End Class

End Namespace
