Imports System.IO
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports TigerPM.Data.CollectionClasses
Imports TigerPM.Data.EntityClasses

''' <summary>
''' The chart dialogs (004) fed with projects made in memory, as frmMain hands them UiProjects1.ProjectCollection1.
''' </summary>
Public Class ChartTests

    ''' <summary>
    ''' Builds an unsaved entity holding only the name, budget and dates the charts read. No
    ''' database is touched, so these tests need no connection string.
    ''' </summary>
    Private Shared Function Project(ByVal name As String, ByVal budget As Double, ByVal start As Date, ByVal finish As Date) As ProjectEntity
        Return New ProjectEntity() With {.Projectname = name, .Projectbudgetcost = budget, .Projectstartdate = start, .Projectcompletiondate = finish}
    End Function

    ''' <summary>
    ''' Adds two projects in a fixed order, so point 0 is expected to be Bridge with 1500 and point
    ''' 1 Tunnel with 2500.
    ''' </summary>
    Private Shared Function TwoProjects() As ProjectCollection
        TwoProjects = New ProjectCollection()
        TwoProjects.Add(Project("Bridge", 1500, #3/1/2024#, #3/20/2024#))
        TwoProjects.Add(Project("Tunnel", 2500, #3/5/2024#, #4/2/2024#))
    End Function

    ''' <summary>The dialog's chart, found through its controls.</summary>
    Private Shared Function ChartOf(ByVal parent As Control) As ChartControl
        ' Searches depth first: each child is tested itself before its own children, and the first
        ' ChartControl met is returned. Nothing comes back when no descendant is a chart.
        For Each c As Control In parent.Controls
            If TypeOf c Is ChartControl Then Return CType(c, ChartControl)
            Dim inner As ChartControl = ChartOf(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub BudgetChartHoldsOnePointPerProjectWithItsBudget()
        Using dialog As New dlgProjectBudgetChart()
            ' Setting Projects is what fills the chart. The series is read straight afterwards,
            ' without the dialog ever being shown.
            dialog.Projects = TwoProjects()
            ' Assert.Single fails unless the chart has exactly one series, then hands that series
            ' back so its points can be read.
            Dim points As IList(Of SeriesPoint) = Assert.Single(ChartOf(dialog).SeriesSerializable).Points
            Assert.Equal(2, points.Count)
            Assert.Equal("Bridge", points(0).Argument)
            Assert.Equal(1500.0, points(0).Values(0))
            Assert.Equal("Tunnel", points(1).Argument)
            Assert.Equal(2500.0, points(1).Values(0))
        End Using
    End Sub

    <Fact>
    Public Sub TimelineChartPointsSpanStartAndEndDates()
        Using dialog As New dlgProjectGantChart()
            dialog.Projects = TwoProjects()
            Dim points As IList(Of SeriesPoint) = Assert.Single(ChartOf(dialog).SeriesSerializable).Points
            Assert.Equal("Tunnel", points(1).Argument)
            ' A timeline point carries two values, start then end, compared here as one array.
            Assert.Equal(New Object() {#3/5/2024#, #4/2/2024#}, points(1).Values)
        End Using
    End Sub

    <Fact>
    Public Sub HtmlExportHoldsEveryProjectsNameAndValue()
        ' GetTempFileName creates an empty file. The export overwrites it, and Finally deletes it
        ' even when an assertion fails.
        Dim htmlPath As String = Path.GetTempFileName()
        Try
            Using dialog As New dlgProjectBudgetChart()
                dialog.Projects = TwoProjects()
                ' The options ChartExport.ExportHTML gives the chart once its save dialog is answered.
                ChartOf(dialog).ExportToHtml(htmlPath, New HtmlExportOptions() With {.CharacterSet = "utf-8", .Title = "ChartControl1"})
            End Using
            Dim html As String = File.ReadAllText(htmlPath)
            ' The budgets are searched as the unbroken digits "1500" and "2500", so a grouped form
            ' such as "1,500" in the HTML would fail the test.
            For Each text As String In {"Bridge", "1500", "Tunnel", "2500"}
                Assert.Contains(text, html)
            Next
        Finally
            File.Delete(htmlPath)
        End Try
    End Sub

End Class
