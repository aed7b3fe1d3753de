''' <summary>
''' Dialog that shows task budget data in a chart. The constructor points the inherited Chart at the
''' embedded control's chart. Setting Tasks stores the collection in that control, binds it as the
''' chart's data source and refreshes the chart.
''' </summary>
Public Class dlgTaskBudgetChart
    Inherits TigerPM.dlgChart

    Public Sub New()
        InitializeComponent()
        Chart = UiTaskBudgetChart1.ChartControl1
    End Sub

    Public Property Tasks() As Data.CollectionClasses.ProjecttaskCollection
        Get
            Return UiTaskBudgetChart1.ProjecttaskCollection1
        End Get
        Set(ByVal value As Data.CollectionClasses.ProjecttaskCollection)
            UiTaskBudgetChart1.ProjecttaskCollection1 = value
            Chart.DataSource = UiTaskBudgetChart1.ProjecttaskCollection1
            Chart.RefreshData()
        End Set
    End Property
End Class
