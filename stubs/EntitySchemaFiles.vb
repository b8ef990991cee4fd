' Stand-in for the host: Debian's Mono build of System.Data.Entity ships without its embedded
' schema files (System.Data.Resources.*.xsd and the provider's conceptual schema), so no model
' loads. Mono raises AppDomain.ResourceResolve for a resource that an assembly lacks; this
' handler hands on the copies of those same resources that EntityFramework.dll of the package
' EntityFramework 6.4.4 embeds. Call Install once, before the first context opens.

Public Module EntitySchemaFiles

    Private ReadOnly SchemaAssembly As Assembly = GetType(System.Data.Entity.DbContext).Assembly

    Public Sub Install()
        RemoveHandler AppDomain.CurrentDomain.ResourceResolve, AddressOf OnResourceResolve
        AddHandler AppDomain.CurrentDomain.ResourceResolve, AddressOf OnResourceResolve
    End Sub

    Private Function OnResourceResolve(sender As Object, args As ResolveEventArgs) As Assembly
        If SchemaAssembly.GetManifestResourceInfo(args.Name) Is Nothing Then Return Nothing
        Return SchemaAssembly
    End Function

End Module
