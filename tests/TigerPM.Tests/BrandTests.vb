Imports System.Drawing
Imports System.IO
Imports AlneLio.Rebrander
Imports AlneLio.Rebrander.Data.EntityClasses
Imports AlneLio.Rebrander.Data.DatabaseSpecific
Imports DevExpress.XtraBars
Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' The banner that TigerPM's main window gets from the branding database (AlneLio.Rebrander.Brand).
''' </summary>
Public Class BrandTests

    <Fact>
    Public Sub BannerImageGoesIntoTheBarItem()
        Dim unused As New BrandingDataTests()
        Dim picture As New MemoryStream()
        Using image As New Bitmap(4, 2)
            image.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim software As New SoftwareEntity() With {.Softwarename = "TigerPM"}
        software.Banner.Add(New BannerEntity() With {.Bannerimage = picture.ToArray(), .Bannerurl = "http://example.invalid"})
        Using adapter As New DataAccessAdapter()
            adapter.SaveEntity(software, True, True)
        End Using

        Dim item As New BarEditItem()
        Brand.GetCurrentBranding.AddPictureBarItem(item)
        Assert.Equal(New Size(4, 2), CType(item.EditValue, Image).Size)
        Assert.Equal(BarItemVisibility.Always, item.Visibility)
    End Sub

    <Fact>
    Public Sub NoBrandingDatabaseShowsNoBanner()
        FbConnection.ClearAllPools()
        File.Delete("branding.tgr")
        Dim item As New BarEditItem()
        Brand.GetCurrentBranding.AddPictureBarItem(item)
        Assert.Null(item.EditValue)
        Assert.Equal(BarItemVisibility.Never, item.Visibility)
    End Sub

End Class
