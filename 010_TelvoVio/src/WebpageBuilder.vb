Imports System.Text
Imports System.IO
Imports RazorEngine
Imports RazorEngine.Templating
Imports Sydadex.Sql

Public Class WebpageBuilder

    Private Sub New(site As Website, page As Webpage, template As Template)

        Me.Site = site
        Me.Page = page
        Me.Template = template

    End Sub

    Friend Shared Function Build(website As Website, page As Webpage, template As Template, engine As Common.EngineContext) As String
        Return New WebpageBuilder(website, page, template).Build(engine)
    End Function

    Private Function Build(engine As Common.EngineContext) As String
        Dim page = Me.Page
        ' Rendered HTML is reused only when the page is memorizable and already has content. Or
        ' evaluates both operands.
        If page.FullContent Is Nothing Or page.Memorizable = False Then
            Dim bag = Me.CreateViewBag

            Dim fileLayout = Me.Template.LayoutFileDe(page)
            If fileLayout Is Nothing Then Throw New NullReferenceException($"El documento no tiene el layout establecido ({page.FileInfo.FullName}).")

            ' The flattened layout is compiled, or found in the cache by its hash, and run with
            ' the page as model.
            Dim html = Razor.Run(Of Webpage)(Me.CompileRazor(LayoutBuilder.Build(Me.Template.Directory, fileLayout)), page, bag)

            ' XML documents keep the marker line unreplaced.
            If page.DocumentType <> Common.FileExtensions.XML Then
                'A veces se quiere usar los content dictionary para añadir información (json-ld) a las header. En esos casos no será necesario también añadirlo en la Main View, de momento.
                'Si el layout es listing.xml
                html = html.ReplaceLine(YourContentHere, page.GetContent(engine))
            End If
            ' Stored even when the page is not memorizable; the next call overwrites it.
            page.FullContent = html
        End If
        Return page.FullContent
    End Function

    Private Function CreateViewBag() As DynamicViewBag
        Dim page = Me.Page

        Dim data = New DynamicViewBag()
        data.AddValue("Site", Me.Site)

        Dim nextPage As Webpage = Nothing
        Dim previousPage As Webpage = Nothing
        'Si la pagina tiene fecha
        If page.Date.IsMinDate = False Then
            ' Candidates share the page's section object (reference comparison), are dated, and
            ' have a different URL.
            Dim listArt = From art In Me.Site.Pages Where art.Url <> page.Url And art.Date.IsMinDate = False And art.Section Is page.Section
            'Para saber cuál es el pasado más próximo

            Dim selectPre = From art In listArt Where page.Date <= art.Date 'Si la fecha de esta pag es inferior o igual que el art analizado. Representaria el caso de dos articulos a las 00:00. Así daña menos. EN LA PRACTICA NUNCA PODRIA LLEGAR A SER UNA 'V', porque se excluye art con fecha anterior
            ' Next is the earliest candidate dated at or after this page; previous is the latest
            ' at or before it. Ties count on both sides: with A and B at 10:00 and C at 12:00, A
            ' gets B as both next and previous.
            nextPage = (From art In selectPre Order By art.Date).FirstOrDefault

            Dim selectPas = From art In listArt Where page.Date >= art.Date 'Artículos anteriores o del mismo momento
            previousPage = (From art In selectPas Order By art.Date).LastOrDefault
        End If
        data.AddValue("NextPage", nextPage)
        data.AddValue("PreviousPage", previousPage)
        data.AddValue("Root", page.PublicationRoot)
        Return data
    End Function

    ''' <summary>
    ''' The prefix declares the template variables; the ViewBag names must match those added in
    ''' CreateViewBag.
    ''' </summary>
    Private Shared ReadOnly RazorVariables As String = $"@using {GetType(PreRazorParser).Namespace};" & "@{" & "Website Site=ViewBag.Site;var Page = Model;var Root = ViewBag.Root;Webpage NextPage=ViewBag.NextPage;Webpage PreviousPage=ViewBag.PreviousPage;}"
    Friend Shared DicLayouts As New Sydadex.Sql.StringDictionary(Of String)
    Public Shared Function CompileRazor(razorTemplate As String) As String
        ' Templates are keyed by the MD5 of their text, so identical flattened layouts compile
        ' once.
        Dim Key As String = razorTemplate.MD5

        ' The stored text confirms the key; if it differs, the entry is replaced and compiled
        ' again under the same key.
        If DicLayouts.ContainsKey(Key) = False OrElse DicLayouts.Item(Key) <> razorTemplate Then
            If DicLayouts.ContainsKey(Key) Then
                DicLayouts.Remove(Key)
            End If
            Dim sb As New System.Text.StringBuilder()
            sb.Append(WebpageBuilder.RazorVariables)
            sb.Append(razorTemplate)

            Razor.Compile(Of Webpage)(sb.ToString, Key)
            DicLayouts.Add(Key, razorTemplate)
        End If

        Return Key
    End Function

    Private ReadOnly Site As Website
    Private ReadOnly Template As Template
    Private ReadOnly Page As Webpage
    ''' <summary>
    ''' Must equal the marker written by LayoutBuilder.ApplyRenderBodyRule.
    ''' </summary>
    Friend Const YourContentHere As String = "¬ ¬ ¬ YOUR CONTENT HERE ¬ ¬ ¬"
End Class
