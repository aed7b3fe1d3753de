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
    Public Sub BannerImageGoesIntoTheBarItemAndAClickOpensItsAddress()
        ' Building BrandingDataTests runs its constructor, which recreates the branding database
        ' empty.
        Dim unused As New BrandingDataTests()
        ' A stand-in xdg-open, first on PATH, writes down the address it gets.
        Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' The script writes its first argument to the file "opened"; echo adds the trailing vbLf
        ' that the final assertion expects.
        File.WriteAllText(bin & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" > """ & bin & "/opened""" & vbLf)
        Process.Start("chmod", "+x " & bin & "/xdg-open").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim picture As New MemoryStream()
        Using image As New Bitmap(4, 2)
            image.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim software As New SoftwareEntity() With {.Softwarename = "TigerPM"}
        ' A 4×2 PNG banner and its address are saved under "TigerPM", and the bar item is expected
        ' to show that banner.
        software.Banner.Add(New BannerEntity() With {.Bannerimage = picture.ToArray(), .Bannerurl = "http://example.invalid"})
        Using adapter As New DataAccessAdapter()
            adapter.SaveEntity(software, True, True)
        End Using

        Dim item As New BarEditItem()
        Brand.GetCurrentBranding.AddPictureBarItem(item)
        Assert.Equal(New Size(4, 2), CType(item.EditValue, Image).Size)
        Assert.Equal(BarItemVisibility.Always, item.Visibility)
        ' The click reaches xdg-open through PATH, outside this process. The loop below polls for
        ' up to 50 × 100 ms = 5 s until the file has content.
        item.PerformClick()
        For i As Integer = 1 To 50
            If File.Exists(bin & "/opened") AndAlso File.ReadAllText(bin & "/opened") <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("http://example.invalid" & vbLf, File.ReadAllText(bin & "/opened"))
    End Sub

    <Fact>
    Public Sub NoBrandingDatabaseShowsNoBanner()
        ' Pooled connections are cleared first so that none of them still holds branding.tgr when
        ' it is deleted.
        FbConnection.ClearAllPools()
        File.Delete("branding.tgr")
        Dim item As New BarEditItem()
        Brand.GetCurrentBranding.AddPictureBarItem(item)
        ' With no database, the item gets no image and is hidden (Never).
        Assert.Null(item.EditValue)
        Assert.Equal(BarItemVisibility.Never, item.Visibility)
    End Sub

End Class
