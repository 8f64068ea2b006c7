' Turns a site served by a SiteServer into static files. It starts from every parameterless route,
' renders each page, parses it as XML, rewrites relative links to file paths relative to the page,
' and writes the result under OutputDirectory. Resource directories are copied first, and the
' output can then be uploaded to an S3 bucket. ConversionDictionary is the shared URL-to-file map
' and visited set: EnqueueUrl fills it before a page is queued, and CreateDocument reads it later.
' Queue, AllItems, BrokenLinks and ExternalLinks feed the Markdown report that ActualizarInfo
' rewrites during and after the crawl.
Imports System.IO
Imports System.Text
Imports System.Xml.Linq
Imports ValmeZo
Imports Sydadex.Sql

<SDL("CREATE STATIC WEB")>
<Category("Web")>
Public Class CreateStaticWebAction

    Inherits EngineAction

    Property Site As DirectoryInfo

    Property OutputDirectory As DirectoryInfo

    Property OutputBucket As AmazonS3BucketPath

    ''' <summary>
    ''' Cap on entries in ConversionDictionary. Once the cap is reached, new URLs are no longer
    ''' mapped or queued, but URLs that are already known still resolve.
    ''' </summary>
    Property MaxPages As Integer = 100000

    ''' <summary>
    ''' Key is the URL string as passed to EnqueueUrl; value is the relative output path. Anchored
    ''' URLs get entries too, though only their anchor-free form is queued.
    ''' </summary>
    Friend ReadOnly ConversionDictionary As New StringDictionary(Of String)

    Private ReadOnly Queue As New Queue(Of QueueItem)

    ''' <summary>
    ''' Duplicates are kept on purpose: broken URLs are never mapped, so every occurrence is added
    ''' again, and the report counts them.
    ''' </summary>
    Private ReadOnly BrokenLinks As New List(Of String)

    ''' <summary>
    ''' Holds absolute URIs found in attributes, with duplicates, so the report can count how often
    ''' each one appears.
    ''' </summary>
    Private ReadOnly ExternalLinks As New List(Of Uri)

    ''' <summary>
    ''' Stays Nothing until Invoke assigns it, so EnqueueUrl and CreateDocument can only run after
    ''' that point.
    ''' </summary>
    Private RouteServer As SiteServer

    ''' <summary>
    ''' Holds every page item ever queued, in order. The first item's CreatedTime serves as the
    ''' start time, and its count minus Queue.Count gives the number of pages generated.
    ''' </summary>
    Private AllItems As List(Of QueueItem) = New List(Of QueueItem)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)

        If OutputDirectory Is Nothing Then Throw New ArgumentNullException(String.Format(Language.Literals.OutputFolderNotSpecifiedParameterBetweenParentheses, "OutputDirectory"))
        If Site Is Nothing Then Throw New ArgumentNullException(String.Format(Language.Literals.PageToGenerateNotSpecifiedParameter, "Site"))
        ' Must be built before CreateStaticDocuments, because every route lookup and render goes
        ' through it.
        RouteServer = New SiteServer(Site)
        OutputDirectory.CreateIfNotExists()
        ' Creates a placeholder so the report file exists before the first statistics are written.
        GenerationInfoFile.CreateIfNotExists("<html/>")

        For Each i As DirectoryInfo In Site.GetResourcesDirectories
            i.CopyResourcesDirectoryTo(OutputDirectory)
        Next

        CreateStaticDocuments(engine, logger)

        If OutputBucket IsNot Nothing Then
            Call New UploadDirectoryToS3Action With {.Directory = OutputDirectory, .Bucket = OutputBucket}.Execute(engine)
        End If

    End Sub

    ''' <summary>
    ''' Seeds the queue with the parameterless routes at level 0, then drains it. CreateDocument
    ''' keeps appending newly found pages, so the loop ends only when no unseen links remain or
    ''' MaxPages stops further mapping.
    ''' </summary>
    Sub CreateStaticDocuments(engine As EngineContext, logger As SydadexLogger)

        'Obtenemos todas las Urls filtrando variables
        For Each pathString In RouteServer.ParameterlessRoutes

            EnqueueUrl(pathString.ToString, Nothing)

        Next

        Dim docs As Integer

        ' A nonzero Integer converts to True, so the loop runs while items are pending.
        While Queue.Count

            Dim item = Queue.Dequeue
            Try
                CreateDocument(item, engine, logger)
            Catch ex As Exception
                ' The first page that fails aborts the whole generation, and the page URI is added
                ' to the message.
                Throw New SydadexException(String.Format(Language.Literals.UnexpectedProblemGeneratingThePageParameter, item.Uri.ToString), ex)
            End Try

            docs += 1

            ' Refreshes the report after pages 10, 20, 30 and so on; the call after the loop
            ' covers the remainder, for example the last 7 of 127 pages.
            If docs Mod 10 = 0 Then
                ActualizarInfo()
            End If

        End While

        ActualizarInfo()

    End Sub

    ''' <summary>
    ''' The lookup relies on EnqueueUrl having stored the mapping before the item was queued.
    ''' </summary>
    Private Sub CreateDocument(item As QueueItem, engine As EngineContext, logger As SydadexLogger)

        Dim pageUri = item.Uri
        Dim targetPath = ConversionDictionary(pageUri.ToString)

        Dim targetFile = OutputDirectory.Combine(targetPath)

        targetFile.Directory.CreateIfNotExists()

        logger.WriteLine(String.Format(Language.Literals.GeneratingParameterBetweenQuotes, pageUri))

        Dim request As ServerRequest = New ServerRequest(pageUri)

        ' TryToXml gives Nothing for content that does not parse, which leads to the exception in
        ' the Else branch.
        Dim response As XDocument = RouteServer.GetResponse(request, True).StringContent.TryToXml

        If response IsNot Nothing Then

            If response.IsHtml Then
                response.Root.AddAttribute("data-query", pageUri.ToString)
            End If

            ' Absolute URIs are only recorded. Relative ones outside forms are resolved against
            ' the page, queued if new, and rewritten relative to the page's path. Attributes on
            ' form elements are left untouched.
            For Each att As XAttribute In response.UriAttributes

                Dim value = att.Value

                Dim attUri = value.ToUri

                If attUri.IsAbsolute Then

                    ExternalLinks.Add(attUri)

                ElseIf Not att.Parent.IsForm Then

                    'Agregamos un elemento a la cola en caso de que no exista
                    'ademas actualizamos la ruta relativa para el fichero actual

                    Dim target = GetNormalizedUrl(pageUri, value)

                    Dim relative = EnqueueUrl(target, item)

                    If relative IsNot Nothing Then

                        ' For broken or resource links, EnqueueUrl returns the resolved URL
                        ' itself. When it returns Nothing, the original value is kept.
                        att.Value = pageUri.AbsolutePathString.PathTo(relative)

                    End If

                End If
            Next

            ' Written after all attributes are rewritten, so the file holds the static links.
            targetFile.WriteText(response.ToString)

        Else
            Throw New SydadexException(String.Format(Language.Literals.NotValidXMLFileParameterBetweenParenthesesColonParameter, pageUri, targetFile.FullName))
        End If

    End Sub

    <NoSerialize>
    Public ReadOnly Property GenerationInfoFile As FileInfo
        Get
            ' Derived from OutputDirectory on each access, so OutputDirectory must be set first.
            Return OutputDirectory.Combine("GenerationInfo.html")
        End Get
    End Property

    ''' <summary>
    ''' A target that refers to the page itself keeps the page's absolute path plus the target's
    ''' query and anchor. Any other target is combined with the page's directory, so b.html on a
    ''' page under /docs/ resolves under /docs/.
    ''' </summary>
    Private Function GetNormalizedUrl(url As Uri, targetUrl As String) As String

        Dim urlPath = url.GetAbsolutePath

        If targetUrl.ToUri.IsSelfUri Then

            Return urlPath & targetUrl.ToUri.GetQueryAndAnchor

        Else

            Return url.GetDirectory.ToUri.CombineUrl(targetUrl).ToString

        End If

    End Function

    Private Function EnqueueUrl(url As String, parent As QueueItem) As String

        ' Count grows by exactly one per Add, so the equality test works as a cap.
        If Not ConversionDictionary.ContainsKey(url) And Not ConversionDictionary.Count = MaxPages Then

            Dim targetUri = url.ToUri

            Dim routePath = targetUri.AbsolutePathString

            Dim route = RouteServer.GetRoute(routePath)

            ' AndAlso binds tighter than OrElse. A link is broken when no route matches, or when
            ' it matches a resources route whose path does not exist.
            If route Is Nothing OrElse route.IsResourcesDirectory AndAlso Not RouteServer.Exists(routePath) Then
                BrokenLinks.Add(url)
                Return url
            End If

            'Si la imagen existe continuamos
            If route.IsResourcesDirectory Then
                ' Existing resources are neither mapped nor queued, because Invoke has already
                ' copied their directories.
                Return url
            End If

            Dim relativePath = targetUri.AttachQueryToFileName.ToString

            ' Stored before recursing or queuing, so any later occurrence of the same URL fails
            ' the ContainsKey test and is not queued twice.
            ConversionDictionary.Add(url, relativePath)

            ' An anchored URL is mapped but not queued; only its anchor-free form is queued,
            ' giving one file per page.
            If targetUri.HasAnchor Then

                'Si la Url es un ancla no encolamos pero comprobamos si el fichero existe 
                'no tiene sentido encolar dos archivos idénticos
                EnqueueUrl(targetUri.RemoveAnchor.ToString, parent)

            Else

                Dim item As QueueItem = New QueueItem(targetUri, parent)
                AllItems.Add(item)
                Queue.Enqueue(item)

            End If

        End If

        Return ConversionDictionary.ItemOrNothing(url)

    End Function

    ''' <summary>
    ''' Builds Markdown statistics, converts them and overwrites GenerationInfoFile. Nothing is
    ''' written while AllItems is empty. Calls in this class use the default, so the external-link
    ''' sections appear only when a caller passes True.
    ''' </summary>
    Public Sub ActualizarInfo(Optional fullMode As Boolean = False)

        Dim sb As StringBuilder = New StringBuilder

        If AllItems.Count Then

            Dim fechaInicio As Date = AllItems.First.CreatedTime

            ' Notificando
            sb.AppendLine("# Generation statistics")
            sb.AppendLine()
            sb.AppendLine($"- **Start time:** {fechaInicio.ToIsoFormatWithTime}")
            sb.AppendLine($"- **Pages detected:** {AllItems.Count.ToString("N0")}")
            sb.AppendLine($"- **Generated pages:** {(AllItems.Count - Queue.Count).ToString("N0")}")
            sb.AppendLine($"- **Duration:** {(fechaInicio.MinutesElapsed).ToString("N2")} minutes.")
            sb.AppendLine($"- **Pending pages:** {Queue.Count.ToString("N0")}")
            sb.AppendLine($"- **External links:** {ExternalLinks.Count.ToString("N0")}")
            ' Generated pages divided by elapsed seconds, for example 90 pages in 45 seconds gives
            ' 2.0.
            sb.AppendLine($"- **Speed:** {((AllItems.Count - Queue.Count) / fechaInicio.SegundosTranscurridos).Round(1).ToString("N1")} pages per second.")

            If Not Queue.IsEmpty Then

                sb.AppendLine("# Pending pages")

                For Each item In Queue
                    sb.AppendLine($"- {item.Uri.ToString}")
                Next

            End If

            If BrokenLinks.IsNotEmpty Then

                sb.AppendLine("# Broken internal links")
                sb.AppendLine()

                For Each i In BrokenLinks.Distinct
                    Dim u As String = i
                    ' BrokenLinks keeps duplicates, so this counts how many times each distinct
                    ' URL was found.
                    Dim cantidad = (From v In BrokenLinks Where v = u).Count
                    sb.AppendLine($"- {u} ({cantidad})")
                Next

            End If


            If fullMode Then

                Dim imagenesExternas = (From i In ExternalLinks.DistinctUris
                                        Where i.IsImage
                                        Order By i.ToString).ToList

                sb.AppendLine("# Broken external links (images)")
                sb.AppendLine()

                ' Reads Accesible on each distinct external image URI to decide which are listed
                ' as broken.
                Dim imagenesExternasRotas As List(Of Uri) = (From i In imagenesExternas
                                                             Where Not i.Accesible).ToList

                If imagenesExternasRotas.IsNotEmpty Then

                    For Each i In imagenesExternasRotas
                        Dim u As Uri = i
                        Dim cantidad = (From v In ExternalLinks Where v.ToString = u.ToString).Count
                        sb.AppendLine($"- {u.ToString} ({cantidad})")
                    Next

                Else
                    sb.AppendLine(Language.Literals.AllImagesAreAccesibleCheck)
                End If

                ' External sites (not images)
                Dim otrosEnlaces = From i In ExternalLinks
                                   Where Not i.IsImage

                If otrosEnlaces.IsNotEmpty Then

                    sb.AppendLine("# External links (no images)")
                    sb.AppendLine()

                    For Each i In otrosEnlaces.Distinct.OrderBy(Function(x) x.ToString)
                        Dim u As Uri = i
                        Dim cantidad = (From v In otrosEnlaces Where v.ToString = u.ToString).Count
                        Dim accessible As String = String.Empty

                        sb.AppendLine($"- {accessible} {u.ToString} ({cantidad})")
                    Next

                End If

                ' External imagen
                If imagenesExternas.IsNotEmpty Then

                    sb.AppendLine("# External links (images)")
                    sb.AppendLine()

                    For Each i In imagenesExternas.Distinct.OrderBy(Function(x) x.ToString)
                        Dim u As Uri = i
                        Dim cantidad = (From v In ExternalLinks Where v.ToString = u.ToString).Count
                        sb.AppendLine($"- {u.ToString} ({cantidad})")
                    Next

                End If


            End If

            ' Converts the Markdown text with MarkDownTransform before it is written to
            ' GenerationInfo.html.
            Dim conversion = sb.ToString.MarkDownTransform
            GenerationInfoFile.WriteText(conversion.ToString)

        End If

    End Sub

    ''' <summary>
    ''' Level is the link depth from a seed route, which starts at 0. CreatedTime is taken when the
    ''' item is constructed.
    ''' </summary>
    Public Class QueueItem

        Property Level As Integer

        Property Uri As Uri

        Property CreatedTime As Date = Date.Now

        Public Sub New(targetUri As Uri, parent As QueueItem)

            Me.Uri = targetUri

            If parent IsNot Nothing Then
                Me.Level = parent.Level + 1
            End If

        End Sub

    End Class

End Class
