''' <summary>
''' Dialog that shows task time data in a chart. The constructor points the inherited Chart at the
''' embedded control's chart. Setting Tasks stores the collection there and binds it as the data
''' source, without calling RefreshData.
''' </summary>
Public Class dlgTaskTimeChart
    Inherits TigerPM.dlgChart

    Public Sub New()
        InitializeComponent()
        Chart = UiTaskTimeChart1.ChartControl1
    End Sub

    Public Property Tasks() As Data.CollectionClasses.ProjecttaskCollection
        Get
            Return UiTaskTimeChart1.ProjecttaskCollection1
        End Get
        Set(ByVal value As Data.CollectionClasses.ProjecttaskCollection)
            UiTaskTimeChart1.ProjecttaskCollection1 = value
            Chart.DataSource = UiTaskTimeChart1.ProjecttaskCollection1
        End Set
    End Property
End Class
