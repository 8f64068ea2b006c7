Imports System.IO
Imports ValmeZo
Imports Xunit

Public Class StaticWebTests

    <Fact>
    Public Sub GenerateSite_RendersEachMarkdownFileInTheLayout()
        ' Each run builds a throwaway site in a GUID-named temp folder: a template folder with a
        ' Razor layout, a site that names that template, and two Markdown pages with YAML headers.
        ' root.Delete(True) in the Finally removes all of it.
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "telvovio-" & Guid.NewGuid.ToString("N")))
        Try
            Dim siteDir = root.CreateSubdirectory("site")
            Dim templateDir = siteDir.CreateSubdirectory("template")
            ' The layout reads the title from @Page.Title and puts the rendered Markdown where
            ' @RenderBody() stands.
            File.WriteAllText(Path.Combine(templateDir.FullName, "page.cshtml"),
                              "<html><head><title>@Page.Title</title></head><body>" & vbCrLf & "@RenderBody()" & vbCrLf & "</body></html>")
            Dim template As New TelvoVio.Template(templateDir) With {.DefaultLayout = "page.cshtml"}
            ' The template and the site are saved before the pages are written and before the
            ' generator runs.
            template.Save()
            Dim site As New TelvoVio.SydadexSite(siteDir) With {.SiteTemplate = "template"}
            site.Save()
            ' The header between the --- lines sets Title. The body is Markdown, so # Hello and
            ' *text* must come out as <h1> and <em>.
            File.WriteAllText(Path.Combine(siteDir.FullName, "index.md"), "---" & vbLf & "Title: Home" & vbLf & "---" & vbLf & "# Hello" & vbLf & vbLf & "Some *text*.")
            File.WriteAllText(Path.Combine(siteDir.FullName, "about.md"), "---" & vbLf & "Title: About" & vbLf & "---" & vbLf & "About [home](index.html).")
            Dim output = root.CreateSubdirectory("out")

            Call New EngineContext().Execute(New TelvoVio.GenerateSiteAction With {.SiteDirectory = siteDir, .OutputDirectory = output})

            ' Output file names are not asserted here, so pages are told apart by content: the one
            ' page with the Hello heading is the home page.
            Dim pages = output.GetFiles("*", SearchOption.AllDirectories).Select(Function(f) File.ReadAllText(f.FullName)).ToList
            Dim home = pages.Single(Function(p) p.Contains("<h1>Hello</h1>"))
            Assert.Contains("<title>Home</title>", home)
            Assert.Contains("<em>text</em>", home)
            ' The About page must keep its link to index.html and carry its own title.
            Assert.Contains(pages, Function(p) p.Contains("<title>About</title>") AndAlso p.Contains("index.html"))
        Finally
            root.Delete(True)
        End Try
    End Sub

    <Fact>
    Public Sub GenerateSite_PublishesEachPageAsHtmlInItsSectionLayoutWithTheDefaultAuthor()
        Dim root = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "telvovio-" & Guid.NewGuid.ToString("N")))
        Try
            Dim siteDir = root.CreateSubdirectory("site")
            Dim templateDir = siteDir.CreateSubdirectory("template")
            ' There are two layouts. page.cshtml, the template default, prints the author's name,
            ' and post.cshtml prints the section's image.
            File.WriteAllText(Path.Combine(templateDir.FullName, "page.cshtml"), "<main>@Page.Author.Name" & vbCrLf & "@RenderBody()" & vbCrLf & "</main>")
            File.WriteAllText(Path.Combine(templateDir.FullName, "post.cshtml"), "<article>@Page.Section.Image</article>" & vbCrLf & "@RenderBody()")
            Call New TelvoVio.Template(templateDir) With {.DefaultLayout = "page.cshtml"}.Save()
            ' DefaultAuthor fills Page.Author for pages that name no author; index.md has no
            ' header at all, so it must show Ann.
            Dim site As New TelvoVio.SydadexSite(siteDir) With {.SiteTemplate = "template", .DefaultAuthor = "Ann"}
            site.Save()
            ' CreateSection makes the blog folder that first.md is written into next. Pages in it
            ' must use the section's post.cshtml instead of the template default.
            site.CreateSection(New TelvoVio.Section With {.Name = "blog", .Image = "blog.png", .DefaultLayout = "post.cshtml"})
            File.WriteAllText(Path.Combine(siteDir.FullName, "index.md"), "Home")
            File.WriteAllText(Path.Combine(siteDir.FullName, "blog", "first.md"), "First post")
            Dim output = root.CreateSubdirectory("out")

            Call New EngineContext().Execute(New TelvoVio.GenerateSiteAction With {.SiteDirectory = siteDir, .OutputDirectory = output})

            ' Each .md file becomes .html at the same relative path: index.md gives index.html,
            ' and blog/first.md gives blog/first.html.
            Assert.Contains("<main>Ann", File.ReadAllText(Path.Combine(output.FullName, "index.html")))
            Dim post = File.ReadAllText(Path.Combine(output.FullName, "blog", "first.html"))
            Assert.Contains("<article>blog.png</article>", post)
            Assert.Contains("First post", post)
        Finally
            root.Delete(True)
        End Try
    End Sub

    <Fact>
    Public Sub DocumentSave_KeepsTheHeaderVariablesThatNoPropertyTakes()
        Dim file = New FileInfo(Path.GetTempFileName())
        Try
            ' The header holds Title, which Document exposes as a property, and Price, which no
            ' property takes. After Title is changed and saved, Price must still come back through
            ' AdditionalVariables.
            IO.File.WriteAllText(file.FullName, "---" & vbLf & "Title: First" & vbLf & "Price: 5" & vbLf & "---" & vbLf & "Body")
            Dim doc As New TelvoVio.Document(file) With {.Title = "Second"}

            doc.Save()

            Dim read As New TelvoVio.Document(file)
            Assert.Equal("Second", read.Title)
            Assert.Equal("5", CStr(read.AdditionalVariables("Price")))
            ' The body is trimmed, so line breaks kept around it after the header do not matter.
            Assert.Equal("Body", read.ContentWithoutYaml.Trim)
        Finally
            file.Delete()
        End Try
    End Sub

    <Fact>
    Public Sub RtfBuilder_WritesMarkdownAsRtfThatMarkdownBuilderReadsBack()
        ' The bold **two** must appear as the RTF \b control word. rtf.Images is handed to
        ' MarkdownBuilder together with the text for the reverse conversion.
        Dim rtf = TelvoVio.RtfBuilder.BuildWithImages("# Title" & vbLf & vbLf & "- one" & vbLf & "- **two**", New DirectoryInfo(Path.GetTempPath()), True)
        Assert.Contains("\b ", rtf.Text)
        Dim markdown = TelvoVio.MarkdownBuilder.Build(rtf.Text, New DirectoryInfo(Path.GetTempPath()), rtf.Images)
        Assert.Contains("# Title", markdown)
        Assert.Contains("- one", markdown)
        Assert.Contains("**two**", markdown)
    End Sub

    <Fact>
    Public Sub RtfBuilder_KeepsParagraphsApartOuterListNumbersAndRules()
        ' The input holds a quote of two paragraphs split by a bare > line, a numbered list with a
        ' nested item, and a --- rule.
        Dim md = "> one" & vbLf & ">" & vbLf & "> two" & vbLf & vbLf & "1. a" & vbLf & "   1. b" & vbLf & "2. c" & vbLf & vbLf & "---"
        Dim rtf = TelvoVio.RtfBuilder.BuildWithImages(md, New DirectoryInfo(Path.GetTempPath())).Text
        ' The bare > line must become a paragraph break between the two quoted paragraphs.
        Assert.Contains("one\par two", rtf)
        ' After the nested b, item c returns to the outer list: a left indent of 720 twips with a
        ' first-line hang of -360.
        Assert.Contains("\ls1001\fi-360\li720 c", rtf)
        ' The rule must be written as RTF rather than passed through as an HTML <hr>.
        Assert.DoesNotContain("<hr", rtf)
    End Sub

End Class
