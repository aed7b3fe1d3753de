''' <summary>
''' Exposes export and print actions for the chart in ChartControl1, each forwarding that control to
''' the matching ChartExport routine; the methods share no state and may be called in any order.
''' </summary>
Public Class uiTaskBudgetChart

    Public Sub ExportExcel()
        ChartExport.ExportExcel(ChartControl1)
    End Sub

    Public Sub ExportHTML()
        ChartExport.ExportHTML(ChartControl1)
    End Sub

    Public Sub ExportMHT()
        ChartExport.ExportMHT(ChartControl1)
    End Sub

    Public Sub ExportPDF()
        ChartExport.ExportPDF(ChartControl1)
    End Sub

    Public Sub Print()
        ChartExport.Print(ChartControl1)
    End Sub

    Public Sub PrintPreview()
        ChartExport.PrintPreviewChart(ChartControl1)
    End Sub

End Class
