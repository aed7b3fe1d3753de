' Exports a DevExpress chart to Excel, PDF, MHT or HTML files through one shared save dialog, and
' sends it to the printer or a print preview. Every routine first checks the chart's
' IsPrintingAvailable and quietly does nothing when it is false. Each export routine resets the
' dialog's extension, filter and suggested name before showing it. It writes the file only when
' the user confirms, and shows any export failure in a message box instead of passing it on.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors

Public Class ChartExport
    ''' <summary>
    ''' Shared by all export routines, so any dialog property not reset below carries over from one
    ''' call to the next.
    ''' </summary>
    Private Shared SavedDialog As New SaveFileDialog()

    'using ChartControl's native methods for export
    Public Shared Sub ExportExcel(ByVal chart As ChartControl)
        If Not chart.IsPrintingAvailable Then
            Return
        End If
        SavedDialog.DefaultExt = "*.xls"
        SavedDialog.Filter = "Excel|*.xls"
        ' Suggests the control's Name as the file name; the path the user picks comes back through
        ' the same FileName property.
        SavedDialog.FileName = chart.Name
        If SavedDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                chart.ExportToXls(SavedDialog.FileName)
            Catch ex As Exception
                ' Shows the full exception text, stack trace included, and then the routine
                ' returns normally.
                XtraMessageBox.Show(ex.ToString(), "Excel Export Error")
            End Try
        End If
    End Sub

    Public Shared Sub ExportPDF(ByVal chart As ChartControl)
        If Not chart.IsPrintingAvailable Then
            Return
        End If
        SavedDialog.DefaultExt = "*.pdf"
        SavedDialog.Filter = "PDF|*.pdf"
        SavedDialog.FileName = chart.Name
        If SavedDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                chart.ExportToPdf(SavedDialog.FileName)
            Catch ex As Exception
                XtraMessageBox.Show(ex.ToString(), "PDF Export Error")
            End Try
        End If
    End Sub

    Public Shared Sub ExportMHT(ByVal chart As ChartControl)
        If Not chart.IsPrintingAvailable Then
            Return
        End If
        SavedDialog.DefaultExt = "*.mht"
        SavedDialog.Filter = "MHT|*.mht"
        SavedDialog.FileName = chart.Name
        If SavedDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim options As New MhtExportOptions()
                ' Writes the archive with the UTF-8 character set and uses the chart's Name as the
                ' document title.
                options.CharacterSet = "utf-8"
                options.Title = chart.Name
                chart.ExportToMht(SavedDialog.FileName, options)
            Catch ex As Exception
                XtraMessageBox.Show(ex.ToString(), "MHT Export Error")
            End Try
        End If
    End Sub

    Public Shared Sub ExportHTML(ByVal chart As ChartControl)
        If Not chart.IsPrintingAvailable Then
            Return
        End If
        SavedDialog.DefaultExt = "*.html"
        SavedDialog.Filter = "HTML|*.html"
        SavedDialog.FileName = chart.Name
        If SavedDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim options As New HtmlExportOptions()
                options.CharacterSet = "utf-8"
                ' False keeps the exporter's secondary symbols in the HTML rather than stripping
                ' them.
                options.RemoveSecondarySymbols = False
                options.Title = chart.Name
                chart.ExportToHtml(SavedDialog.FileName, options)
            Catch ex As Exception
                XtraMessageBox.Show(ex.ToString(), "HTML Export Error")
            End Try

        End If
    End Sub

    Public Shared Sub Print(ByVal chart As ChartControl)
        If Not chart.IsPrintingAvailable Then
            Return
        End If
        ' Unlike the exports, printing and preview have no Try block, so their errors reach the
        ' caller.
        chart.Print()
    End Sub

    Public Shared Sub PrintPreviewChart(ByVal chart As ChartControl)
        If Not chart.IsPrintingAvailable Then
            Return
        End If
        chart.ShowPrintPreview()
    End Sub
End Class
