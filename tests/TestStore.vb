''' <summary>
''' Gives each test a database of its own, made from src/northwnd.sql and opened through the
''' metadata and provider of the named connection in src/App.config.
''' </summary>
Public Module TestStore

    ' Read before the first context opens: in an application domain other than a program's first,
    ' the first ObjectContext on Mono hands the configuration over to System.Web, which no longer
    ' sees the domain's configuration file.
    Private ReadOnly NamedConnection As String = Configuration.ConfigurationManager.ConnectionStrings("northwindEntities")?.ConnectionString

    ''' <summary>Runs the store schema script on the database that the context opens.</summary>
    Public Sub CreateSchema(context As northwindEntities)
        Dim store = DirectCast(context.Connection, EntityConnection).StoreConnection
        store.Open()
        Using command = store.CreateCommand()
            command.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwnd.sql"))
            command.ExecuteNonQuery()
        End Using
        store.Close()
    End Sub

    ''' <summary>The named connection's string, pointed at the given database file.</summary>
    Public Function ConnectionTo(file As String) As String
        EntitySchemaFiles.Install()
        Dim builder As New EntityConnectionStringBuilder(NamedConnection)
        builder.ProviderConnectionString = builder.ProviderConnectionString.Replace("|DataDirectory|northwind.db", file)
        Return builder.ConnectionString
    End Function

    ''' <summary>A connection string for a new database file holding the empty schema.</summary>
    Public Function CreateDatabase() As String
        Dim connectionString = ConnectionTo(Path.Combine(Path.GetTempPath(), "northwind-" & Guid.NewGuid().ToString("N") & ".db"))
        Using context As New northwindEntities(connectionString)
            CreateSchema(context)
        End Using
        Return connectionString
    End Function

End Module
