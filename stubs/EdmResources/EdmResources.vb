' Stand-in for the embedded resources of Entity Framework 4 (System.Data.Entity) that Mono's build of
' that assembly lacks: the XML schemas of CSDL, SSDL and MSL and the SqlClient provider manifest.
' Register hands each request for them on to the EntityFramework 6 package, which holds the same
' files under the same names; from its provider manifest the hierarchyid type and its functions,
' which Entity Framework 4 does not know, are left out.
Public Module EdmResources

    Private _registered As Boolean
    Private _manifest As Assembly

    ''' <summary>Answers the resource requests of System.Data.Entity from now on.</summary>
    Public Sub Register()
        If _registered Then Return
        _registered = True
        AddHandler AppDomain.CurrentDomain.ResourceResolve, AddressOf Resolve
    End Sub

    Private Function Resolve(ByVal sender As Object, ByVal e As ResolveEventArgs) As Assembly
        If Not e.Name.StartsWith("System.Data.Resources.") Then Return Nothing
        Dim folder = Path.GetDirectoryName(New Uri(GetType(EdmResources).Assembly.CodeBase).LocalPath)
        If Not e.Name.StartsWith("System.Data.Resources.SqlClient.") Then
            Return Assembly.LoadFrom(Path.Combine(folder, "EntityFramework.dll"))
        End If
        Dim sqlServer = Assembly.LoadFrom(Path.Combine(folder, "EntityFramework.SqlServer.dll"))
        If Not e.Name.EndsWith(".ProviderManifest.xml") Then Return sqlServer
        If _manifest Is Nothing Then _manifest = ManifestAssembly(sqlServer, e.Name)
        Return _manifest
    End Function

    ''' <summary>An assembly holding the provider manifest without the hierarchyid type.</summary>
    Private Function ManifestAssembly(ByVal sqlServer As Assembly, ByVal name As String) As Assembly
        Dim doc = XDocument.Load(sqlServer.GetManifestResourceStream(name))
        For Each element In doc.Descendants().Where(Function(x) x.Name.LocalName = "Type" OrElse x.Name.LocalName = "Function").ToList()
            If element.DescendantsAndSelf().Attributes().Any(Function(a) a.Value = "HierarchyId") Then element.Remove()
        Next
        Dim dir = Path.Combine(Path.GetTempPath(), "EdmResources-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(dir)
        Dim assemblyName As New AssemblyName("EdmResources.Manifest")
        Dim builder = AppDomain.CurrentDomain.DefineDynamicAssembly(assemblyName, Emit.AssemblyBuilderAccess.Save, dir)
        Dim moduleBuilder = builder.DefineDynamicModule("EdmResources.Manifest.dll", "EdmResources.Manifest.dll")
        Dim stream As New MemoryStream()
        doc.Save(stream)
        stream.Position = 0
        moduleBuilder.DefineManifestResource(name, stream, ResourceAttributes.Public)
        builder.Save("EdmResources.Manifest.dll")
        ' Loaded from its bytes, so that its folder goes at once and nothing stays behind in the temp folder.
        Dim manifest = Assembly.Load(File.ReadAllBytes(Path.Combine(dir, "EdmResources.Manifest.dll")))
        Directory.Delete(dir, True)
        Return manifest
    End Function

End Module
