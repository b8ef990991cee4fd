Public Class ContextTests

    ''' <summary>
    ''' Runs as a program would, in an application domain of its own with the test project's
    ''' App.config. On Mono only the first context of such a domain sees the domain's
    ''' configuration file (see TestStore), so it does all its work in one context.
    ''' </summary>
    Private Shared Sub OpenTheNamedConnection()
        EntitySchemaFiles.Install()
        Using context As New northwindEntities()
            TestStore.CreateSchema(context)
            context.AddToRegions(Region.CreateRegion("2", "Western"))
            context.SaveChanges()
            AppDomain.CurrentDomain.SetData("lazy", context.ContextOptions.LazyLoadingEnabled)
            AppDomain.CurrentDomain.SetData("stored", context.Regions.Count())
        End Using
    End Sub

    <Fact>
    Public Sub OpensFromTheNamedConnectionAStringAndAnEntityConnection()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim program = AppDomain.CreateDomain("program", Nothing, AppDomain.CurrentDomain.SetupInformation)
        program.SetData("DataDirectory", folder)
        program.DoCallBack(AddressOf OpenTheNamedConnection)
        Assert.True(CBool(program.GetData("lazy")))
        Assert.Equal(1, program.GetData("stored"))
        AppDomain.Unload(program)

        Dim connectionString = TestStore.ConnectionTo(Path.Combine(folder, "northwind.db"))
        Using context As New northwindEntities(connectionString)
            Assert.True(context.ContextOptions.LazyLoadingEnabled)
            Assert.Equal("Western", context.Regions.Single().RegionDescription)
        End Using
        Using connection As New EntityConnection(connectionString), context As New northwindEntities(connection)
            Assert.True(context.ContextOptions.LazyLoadingEnabled)
            Assert.Equal("Western", context.Regions.Single().RegionDescription)
        End Using
    End Sub

End Class
