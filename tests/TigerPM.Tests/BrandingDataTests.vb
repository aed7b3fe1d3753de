Imports System.Reflection
Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data.Isql
Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports AlneLio.Rebrander.Data
Imports AlneLio.Rebrander.Data.DatabaseSpecific
Imports AlneLio.Rebrander.Data.EntityClasses
Imports AlneLio.Rebrander.Data.FactoryClasses
Imports AlneLio.Rebrander.Data.HelperClasses

''' <summary>
''' The branding data layer (001) through its DataAccessAdapter, on a fresh database made from 001's own
''' CreateDatabase script at the config's "Main.ConnectionString".
''' </summary>
Public Class BrandingDataTests

    ''' <summary>
    ''' Reads the connection string under the adapter's key and clears pooled connections. It then
    ''' creates the database at that string, overwriting any existing file, and runs the schema
    ''' script on it. As a result every test, and BrandTests through this constructor, starts from
    ''' empty tables.
    ''' </summary>
    Public Sub New()
        Dim connectionString As String = ConfigFileHelper.ReadConnectionStringFromConfig(DataAccessAdapter.ConnectionStringKeyName)
        FbConnection.ClearAllPools()
        FbConnection.CreateDatabase(connectionString, 4096, True, True)
        ' My.Resources.CreateDatabase is Friend to 001: read through its property by reflection.
        Dim resources As Type = GetType(DataAccessAdapter).Assembly.GetType("AlneLio.Rebrander.Data.My.Resources.Resources")
        Dim script As New FbScript(CStr(resources.GetProperty("CreateDatabase", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)))
        ' Parse splits the script into statements, which FbBatchExecution then runs in order on
        ' one connection.
        script.Parse()
        Using connection As New FbConnection(connectionString)
            Dim batch As New FbBatchExecution(connection)
            batch.AppendSqlStatements(script)
            batch.Execute()
        End Using
    End Sub

    ''' <summary>
    ''' Saving with recursion stores the banner together with its software. Both a single fetch by
    ''' the new Softwareid and a fetch of all rows use the prefetch path, so each brings its banners
    ''' back. Assert.Single on the whole collection holds only because the database starts empty.
    ''' </summary>
    <Fact>
    Public Sub SavedSoftwareComesBackWithItsBanner()
        Dim software As New SoftwareEntity() With {.Softwarename = "TigerPM"}
        software.Banner.Add(New BannerEntity() With {.Bannerimage = New Byte() {1, 2, 3}, .Bannerurl = "http://example.invalid"})
        Using adapter As New DataAccessAdapter()
            Assert.True(adapter.SaveEntity(software, True, True))
        End Using

        Dim fetched As New SoftwareEntity(software.Softwareid)
        Dim all As New EntityCollection(Of SoftwareEntity)(New SoftwareEntityFactory())
        Dim path As New PrefetchPath2(EntityType.SoftwareEntity)
        path.Add(SoftwareEntity.PrefetchPathBanner)
        Using adapter As New DataAccessAdapter()
            Assert.True(adapter.FetchEntity(fetched, path))
            adapter.FetchEntityCollection(all, New RelationPredicateBucket(), path)
        End Using
        Assert.Equal("TigerPM", fetched.Softwarename)
        Assert.Empty(fetched.Iconimage)
        Assert.Equal(New Byte() {1, 2, 3}, Assert.Single(fetched.Banner).Bannerimage)
        Assert.Equal("http://example.invalid", Assert.Single(Assert.Single(all).Banner).Bannerurl)
    End Sub

    ''' <summary>
    ''' The banner is linked to the same software twice. It must still appear once in
    ''' software.Banner, and its foreign key must follow Softwareid 7.
    ''' </summary>
    <Fact>
    Public Sub BannerGivenItsOwnSoftwareAgainStaysInItsBanners()
        Dim software As New SoftwareEntity() With {.Softwareid = 7}
        Dim banner As New BannerEntity()
        banner.Software_ = software
        ' As the product's side and prefetch paths link it again.
        banner.SetRelatedEntity(software, "Software_")
        Assert.Same(banner, Assert.Single(software.Banner))
        Assert.Equal(7, banner.Software)
    End Sub

    ''' <summary>
    ''' A fetch for a missing key returns False and leaves the entity new, so the first save inserts
    ''' it. The second save of the same entity updates that row, and the final fetch reads {2}.
    ''' </summary>
    <Fact>
    Public Sub MissingActivationStaysNewThenIsInsertedAndUpdated()
        Dim activation As New ActivationEntity("TigerPM")
        Using adapter As New DataAccessAdapter()
            Assert.False(adapter.FetchEntity(activation))
            Assert.True(activation.IsNew)
            activation.Activationt = New Byte() {1}
            Assert.True(adapter.SaveEntity(activation, True, True))
            activation.Activationt = New Byte() {2}
            Assert.True(adapter.SaveEntity(activation, True, True))
        End Using

        Dim stored As New ActivationEntity("TigerPM")
        Using adapter As New DataAccessAdapter()
            Assert.True(adapter.FetchEntity(stored))
        End Using
        Assert.Equal(New Byte() {2}, stored.Activationt)
    End Sub
End Class
