' Loads a web page into the embedded browser only after a probe request succeeds, so LoadSite
' depends on IsConnectionAvailable returning True; otherwise the browser keeps its current
' content.
Imports System.Net

Public Class uiHome

    Public Sub LoadSite()
        If IsConnectionAvailable() Then
            WebBrowser1.Url = New Uri("http://www.vendor-site.example/WriterPrivate.aspx")
        End If
    End Sub
    Public Function IsConnectionAvailable() As Boolean
        Dim url As New Uri("http://www.google.com/")

        Dim req As WebRequest = WebRequest.Create(url)
        Dim result As WebResponse
        Try
            ' GetResponse throws on any network or HTTP error, and the Catch turns that into
            ' False; closing the response releases its connection.
            result = req.GetResponse
            result.Close()
            req = Nothing
            Return True

        Catch ex As Exception
            req = Nothing
            Return False
        End Try
    End Function

End Class
