' Stand-in for DevExpress.XtraPrinting.HtmlExportOptions and MhtExportOptions: the settings ChartExport gives a chart export.
Namespace DevExpress.XtraPrinting

    Public Class HtmlExportOptions
        Public Property CharacterSet As String = "utf-8"
        Public Property Title As String = ""
        Public Property RemoveSecondarySymbols As Boolean
    End Class

    Public Class MhtExportOptions
        Public Property CharacterSet As String = "utf-8"
        Public Property Title As String = ""
    End Class

End Namespace
