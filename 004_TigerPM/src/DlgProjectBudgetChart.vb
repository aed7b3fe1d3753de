Imports TigerPM.Data.CollectionClasses

Public Class dlgProjectBudgetChart
    ''' <summary>
    ''' Chart is set after InitializeComponent, because UiProjectBudgetChart1 is only created there.
    ''' </summary>
    Public Sub New()

        ' This method is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Chart = UiProjectBudgetChart1.ChartControl1

    End Sub
    Public Property Projects() As ProjectCollection
        Get
            Return Me.UiProjectBudgetChart1.ProjectCollection1
        End Get
        Set(ByVal value As ProjectCollection)
            Me.UiProjectBudgetChart1.ProjectCollection1 = value

            ' Rebind before refreshing so the chart draws the newly assigned collection.
            Me.Chart.DataSource = Me.UiProjectBudgetChart1.ProjectCollection1
            Me.Chart.RefreshData()
        End Set
    End Property
End Class
