Imports System.IO
Imports Sydadex.Sql
Imports ValmeZo
Imports Xunit

Public Class CreateStaticWebTests

    <Fact>
    Public Sub CreateStaticWeb_WritesEachPageItReachesWithItsLinksRelative()
        ' index.md's header marks the site root as a web directory. images.md marks its folder as
        ' a resources folder routed as img, so logo.png must be published at img/logo.png, the
        ' path index.md links to.
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dralaza-" & Guid.NewGuid.ToString("N")))
        Try
            Dim site = root.CreateSubdirectory("site")
            ' With both routing flags on, both index.md and report.cxml are expected to be
            ' published as pages.
            site.SaveObject(New SiteBindingProperties With {.RouteMarkdownFiles = True, .RouteSydadexXmlFiles = True})
            File.WriteAllText(Path.Combine(site.FullName, "index.md"), "---" & vbLf & "IsWebDirectory: True" & vbLf & "---" & vbLf & "# Home" & vbLf & vbLf & "See the [report](docs/report). ![logo](img/logo.png)")
            Dim images = site.CreateSubdirectory("images")
            File.WriteAllText(Path.Combine(images.FullName, "images.md"), "---" & vbLf & "IsResourcesDirectory: True" & vbLf & "Route: ('img')" & vbLf & "---" & vbLf)
            File.WriteAllText(Path.Combine(images.FullName, "logo.png"), "png")
            Dim docs = site.CreateSubdirectory("docs")
            File.WriteAllText(Path.Combine(docs.FullName, "report.cxml"), "<html><body><p>Sales</p><a href=""'/index'"">Home</a></body></html>")
            Dim output = root.CreateSubdirectory("out")

            Call New EngineContext().Execute(New DralaZa.CreateStaticWebAction With {.Site = site, .OutputDirectory = output})

            ' Keys are output paths relative to out, with forward slashes. Pages carry no
            ' extension: index and docs/report.
            Dim pages = output.GetFiles("*", SearchOption.AllDirectories).ToDictionary(Function(f) f.FullName.Substring(output.FullName.Length + 1).Replace("\", "/"), Function(f) File.ReadAllText(f.FullName))
            Assert.Contains("<h1>Home</h1>", pages("index"))
            Assert.Contains("href=""docs/report""", pages("index"))
            Assert.Contains("src=""img/logo.png""", pages("index"))
            Assert.Equal("png", pages("img/logo.png"))
            Assert.Contains("<p>Sales</p>", pages("docs/report"))
            ' The root-relative '/index' link in report.cxml must become ../index, relative to
            ' docs/report.
            Assert.Contains("href=""../index""", pages("docs/report"))
        Finally
            root.Delete(True)
        End Try
    End Sub

End Class
