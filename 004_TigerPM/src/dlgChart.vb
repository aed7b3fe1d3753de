' Toolbar dialog around a chart: each export or print item passes the shared Chart field to the
' matching ChartExport routine, and the close item closes the form.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Public Class dlgChart 

    ''' <summary>
    ''' Protected and not assigned in this class, so a derived form or outside code sets it; every
    ''' handler below reads it at click time, so whatever it holds then is what gets exported or
    ''' printed.
    ''' </summary>
    Protected Chart As DevExpress.XtraCharts.ChartControl

    Private Sub itmExportExcel_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmExportExcel.ItemClick
        ' Each handler only forwards the chart; format, file handling and printing are left to
        ' ChartExport.
        ChartExport.ExportExcel(Me.Chart)
    End Sub

    Private Sub itmExportHTML_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmExportHTML.ItemClick
        ChartExport.ExportHTML(Me.Chart)
    End Sub

    Private Sub itmExportMHT_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmExportMHT.ItemClick
        ChartExport.ExportMHT(Me.Chart)
    End Sub

    Private Sub itmExportPDF_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmExportPDF.ItemClick
        ChartExport.ExportPDF(Me.Chart)
    End Sub

    Private Sub itmPrint_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPrint.ItemClick
        ChartExport.Print(Me.Chart)
    End Sub

    Private Sub itmPrintPreview_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmPrintPreview.ItemClick
        ChartExport.PrintPreviewChart(Me.Chart)
    End Sub

    Private Sub itmClose_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles itmClose.ItemClick
        Me.Close()
    End Sub
End Class
