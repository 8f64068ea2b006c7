' Base class for a static site built from resources under "resources/<name>" in the given
' assembly. Create runs four steps in order. It compiles each resource under "layouts" as a Razor
' template named after its file, copies everything under "assets" into Output, turns each ".md"
' resource into a PageMarkdown and writes it, and then creates every page in Pages along with
' their descendants. Layouts come first so that markdown pages naming a layout can find it.
Imports RazorEngine.Templating
Imports RazorEngine

Namespace Reporting
Public MustInherit Class Site

    ' Este objeto contiene las rutas de recursos en el servidor
    Private ReadOnly RecursosUri As New Uri("resources", UriKind.Relative)
    Friend ReadOnly SiteUri As Uri
    Private ReadOnly Nombre As String
    Public ViewBag As New DynamicViewBag()
    Friend ReadOnly Assembly As System.Reflection.Assembly


    ''' <summary>
    ''' Shared, so every site in the process writes into the same random folder under the temp
    ''' path's Sydadex_Analytics folder.
    ''' </summary>
    Public Shared ReadOnly Output As Object = ObtenerCarpetaTemporal()


    Public ReadOnly Pages As New List(Of Page)

    Sub New(name As String, asm As System.Reflection.Assembly)
        Me.Nombre = name
        Me.Assembly = asm
        ' For example, the name "miSitio" gives a SiteUri of "resources/miSitio".
        SiteUri = Rutas.CombineUrl(RecursosUri, name)
    End Sub

    Public Shared Function ObtenerCarpetaTemporal() As IO.DirectoryInfo
        Dim fn = System.IO.Path.GetRandomFileName
        ' CreateDirectory also creates the Sydadex_Analytics folder if it is missing, and the
        ' random name keeps each run apart.
        Return System.IO.Directory.CreateDirectory(System.IO.Path.Combine(System.IO.Path.Combine(System.IO.Path.GetTempPath, "Sydadex_Analytics"), fn))
    End Function

    Private Function RutaInterna(uriRecurso As Uri) As String
        Dim partes = uriRecurso.ToString.Split("/"c)
        ' Drops the first two segments. For example, "resources/miSitio/assets/css/a.css" becomes
        ' "assets/css/a.css", so output paths mirror the paths inside the site folder.
        Return String.Join("/", partes.Skip(2))
    End Function


    Private Sub LeerLayouts()

        Dim layoutUri = Rutas.CombineUrl(Me.SiteUri, "layouts")
        For Each layout In Recursos.RecursosDisponibles(layoutUri, Me.Assembly)
            ' Each layout is compiled with DynamicObject as the model type, under the name of its
            ' file without extension. For example, "layouts/principal.cshtml" registers
            ' "principal".
            Razor.Compile(Recursos.ReadTextStream(layout.Value), GetType(System.Dynamic.DynamicObject), System.IO.Path.GetFileNameWithoutExtension(layout.Key.ToString))
        Next
    End Sub

    Public Sub GenerarMarkdowns()
        ' Every ".md" resource under the site becomes a page and is written at once, including any
        ' inside the layouts or assets folders.
        Recursos.RecursosDisponibles(Me.SiteUri, Me.Assembly).Where(Function(f) Rutas.GetExtension(f.Key) = ".md").Select(Function(f) New PageMarkdown(RutaInterna(f.Key), f.Key, f.Value)).ToList.ForEach(Sub(p) p.Create(Me))
    End Sub

    Private Sub CopiarAssets()
        Dim assetsUri = Rutas.CombineUrl(Me.SiteUri, "assets")
        For Each layout In Recursos.RecursosDisponibles(assetsUri, Me.Assembly)
            Dim file = New System.IO.FileInfo(System.IO.Path.Combine(Site.Output.FullName, RutaInterna(layout.Key).Replace("/", "\")))
            file.Directory.Create()
            ' The extension match is case-sensitive, so ".CSS" is copied as bytes. Listed text
            ' types are decoded and written as text.
            If {".css", ".js", ".txt", ".sql"}.Contains(file.Extension.ToString) Then
                My.Computer.FileSystem.WriteAllText(file.FullName, Recursos.ReadTextStream(layout.Value), False)
            Else
                My.Computer.FileSystem.WriteAllBytes(file.FullName, Recursos.Read(layout.Value), False)
            End If

        Next
    End Sub

    Sub Create()
        LeerLayouts()
        CopiarAssets()
        GenerarMarkdowns()
        Pages.SelectMany(Function(p) p.AllPages).ToList.ForEach(Sub(p) p.Create(Me))
    End Sub

End Class
End Namespace
