Imports System.Drawing
Imports System.IO
Imports AlneLio.Rebrander.Data
Imports AlneLio.Rebrander.Data.DatabaseSpecific
Imports AlneLio.Rebrander.Data.EntityClasses
Imports AlneLio.Rebrander.Data.FactoryClasses
Imports AlneLio.Rebrander.Data.HelperClasses
Imports DevExpress.XtraBars
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace Global.AlneLio.Rebrander

    ''' <summary>
    ''' The branding of the software: the SOFTWARE row of the branding database, with its banner
    ''' </summary>
    Public Class Brand

        Private Banner As BannerEntity

        ''' <summary>
        ''' Reads the current branding. With no branding database, or no banner in it, the branding has no banner.
        ''' </summary>
        Public Shared Function GetCurrentBranding() As Brand
            Dim current As New Brand()
            Try
                Dim software As New EntityCollection(Of SoftwareEntity)(New SoftwareEntityFactory())
                Dim path As New PrefetchPath2(CInt(EntityType.SoftwareEntity))
                path.Add(SoftwareEntity.PrefetchPathBanner)
                Using adapter As New DataAccessAdapter()
                    adapter.FetchEntityCollection(software, Nothing, path)
                End Using
                For Each item As SoftwareEntity In software
                    If item.Banner.Count > 0 Then
                        current.Banner = item.Banner(0)
                        Exit For
                    End If
                Next
            Catch ex As Exception
                current.Banner = Nothing
            End Try
            Return current
        End Function

        ''' <summary>
        ''' Shows the banner's image in the bar item; a click on it opens the banner's address
        ''' </summary>
        Public Sub AddPictureBarItem(ByVal item As BarEditItem)
            If Banner Is Nothing OrElse Banner.Bannerimage.Length = 0 Then
                item.Visibility = BarItemVisibility.Never
                Return
            End If
            Using stream As New MemoryStream(Banner.Bannerimage)
                item.EditValue = New Bitmap(Image.FromStream(stream))
            End Using
            AddHandler item.ItemClick, AddressOf Banner_ItemClick
        End Sub

        Private Sub Banner_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
            If Banner.Bannerurl = "" Then Return
            ' Mono's Process.Start opens no address: on Unix the address goes to xdg-open (Debian's xdg-utils).
            If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", Banner.Bannerurl) Else Process.Start(Banner.Bannerurl)
        End Sub

    End Class

End Namespace
