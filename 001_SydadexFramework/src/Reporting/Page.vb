' Builds a report page from a Razor template that is embedded in the site's assembly. A page can
' hold child pages in Pages. ToHtml finds the template resource under the site's URI, renders it
' with Model and the site's ViewBag, and then rewrites root-based href and src values so they are
' relative to the page's own location. Create writes that HTML to an .html file under the site's
' output folder, following the template's relative path. AllPages lets Site create the whole tree.
Imports System.Xml.Linq
Namespace Reporting
Public Class Page

    Public ReadOnly Pages As New List(Of Page)

    Public Property Filename As String
    Protected Property LocationUrl As String


    Protected ReadOnly PlantillaUrl As Uri
    Protected Friend ReadOnly Model As Object

    Sub New(plantillaUrl As String)
        Me.PlantillaUrl = New Uri(plantillaUrl, UriKind.Relative)
        Filename = Rutas.GetFilename(Me.PlantillaUrl)
        LocationUrl = Me.PlantillaUrl.ToString
    End Sub

    Sub New(plantillaUrl As String, model As Object)
        Me.New(plantillaUrl)
        Me.Model = model
    End Sub

    Function AllPages() As IEnumerable(Of Page)
        Dim rtn = New Page() {Me}
        ' Union drops repeats by default reference equality, so a page reachable twice is created
        ' once.
        Return rtn.Union(Pages.SelectMany(Function(p) p.AllPages))
    End Function

    Overridable Function ToHtml(site As Site) As String
        Dim uri = Rutas.CombineUrl(site.SiteUri, PlantillaUrl)
        Dim stream = Recursos.Recurso(uri, site.Assembly)
        Dim result = Reporting.Razor(Recursos.ReadTextStream(stream), Model, site.ViewBag, uri.ToString)
        Return TransformarUrlRelativas(result).ToString()
    End Function


    Overridable Sub Create(site As Site)
        Try
            ' Slashes in LocationUrl become folder separators. For example,
            ' "informes/ventas.cshtml" is written to Output\informes\ventas.html.
            Dim dir = New System.IO.FileInfo(System.IO.Path.Combine(Site.Output.FullName, LocationUrl.Replace("/", "\"))).Directory
            Dim file = New System.IO.FileInfo(System.IO.Path.Combine(dir.FullName, System.IO.Path.GetFileNameWithoutExtension(Filename) & ".html"))
            dir.Create()
            My.Computer.FileSystem.WriteAllText(file.FullName, ToHtml(site), False)
        Catch ex As Exception
            Dim sb As New Text.StringBuilder
            sb.AppendLine("Error inesperado al generar " & PlantillaUrl.ToString)
            Throw New General.SydadexException(sb.ToString, ex)
        End Try
    End Sub


    Protected Function TransformarUrlRelativas(html As String) As XElement
        ' Aprovechamos la butifarra para hacer una transformación del html
        ' y cambiar las direcciones absolutas a relativas, para poder
        ' empaquetar la salida en web o en mobile
        ' Reescribe cada USL de los tags href y src
        ' href=".." src="..."
        Dim xdocument = System.Xml.Linq.XDocument.Parse(html)

        ' XDocument.Descendants.Attributes
        Dim todos = xdocument.Descendants.SelectMany(Function(e) e.Attributes).ToList

        ' Recogemos los atributos que son rutas
        Dim atts = todos.Where(Function(att) {"href", "src"}.Contains(att.Name.LocalName.ToLower) AndAlso att.Value.StartsWith("/")).ToList

        ' Only values that start with "/" were picked, so relative and absolute URLs are left
        ' alone. Example: with LocationUrl "informes/ventas.cshtml", href "/css/site.css" resolves
        ' against the dummy host and then becomes "../css/site.css".
        For Each att In atts
            Dim baseDummy = New Uri("http://example.com")
            Dim absoluta = New Uri(baseDummy, LocationUrl)
            Dim enlace = New Uri(baseDummy, att.Value)
            att.Value = absoluta.MakeRelativeUri(enlace).ToString
        Next

        Return xdocument.Root
    End Function

End Class
End Namespace
