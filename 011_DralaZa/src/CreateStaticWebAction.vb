' Crawls a site from its parameterless routes, renders each reachable internal page through
' SiteRouter and writes it as a static file under OutputDirectory, then optionally uploads that
' folder to an S3 bucket. Invoke checks inputs and copies resource directories, then
' CreateStaticDocuments drains a first-in-first-out queue. CreateDocument renders one page,
' rewrites its relative URI attributes and feeds each link back through EnqueueUrl. EnqueueUrl and
' CreateDocument share ConversionDictionary, which maps each accepted URL to its output file name
' and keeps any URL from being queued twice. ActualizarInfo turns the crawl statistics and link
' lists into Markdown and writes them, rendered, to GenerationInfo.html.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.Text
Imports System.IO
Imports ValmeZo.Language

<SDL("CREATE STATIC WEB"),Category("Web")> _
Public Class CreateStaticWebAction
    Inherits EngineAction

    Public Property Site As DirectoryInfo

    Public Property OutputDirectory As DirectoryInfo
    Public Property OutputBucket As AmazonS3BucketPath
    ''' <summary>
    ''' Caps the entries in ConversionDictionary; once Count reaches it, EnqueueUrl accepts no new
    ''' URLs but still returns mappings for URLs already known.
    ''' </summary>
    Public Property MaxPages As Integer = 100000


    ''' <summary>
    ''' Keyed by the URL string given to EnqueueUrl, valued by the output path from
    ''' AttachQueryToFileName; CreateDocument finds each page's target file here.
    ''' </summary>
    Friend ReadOnly ConversionDictionary As New StringDictionary(Of String)

    Private ReadOnly Queue As New Queue(Of QueueItem)
    Private ReadOnly BrokenLinks As New List(Of String)
    Private ReadOnly ExternalLinks As New List(Of Uri)
    Private RouteServer As SiteRouter
    Private User As New AuthenticatedUser
    ''' <summary>
    ''' Holds every item ever queued, so AllItems.Count minus Queue.Count is the number of pages
    ''' already dequeued.
    ''' </summary>
    Private AllItems As New List(Of QueueItem)

    ''' <summary>
    ''' Level is crawl depth: seed routes get 0 and each discovered link gets one more than its
    ''' parent. CreatedTime of the first item serves as the run's start time.
    ''' </summary>
    Public Class QueueItem
        Property Level As Integer
        Property Uri As Uri
        Property CreatedTime As Date = Now

        Public Sub New(uri As Uri, parent As QueueItem)
            Me.Uri = uri
            If parent IsNot Nothing Then Me.Level = parent.Level + 1
        End Sub
    End Class
    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If OutputDirectory Is Nothing Then Throw New ArgumentNullException(String.Format(Literals.OutputFolderNotSpecifiedParameterBetweenParentheses, nameOf(OutputDirectory)))
        If Site Is Nothing Then Throw New ArgumentNullException(String.Format(Literals.PageToGenerateNotSpecifiedParameter, nameOf(Site)))


        RouteServer = New SiteRouter(Site)
        OutputDirectory.CreateIfNotExists()
        ' Creates the statistics file with a minimal document if absent; ActualizarInfo overwrites
        ' it only once at least one page has been queued.
        [GenerationInfoFile].CreateIfNotExists("<html/>")
        For Each item In Site.GetResourcesDirectories
            item.CopyResourcesDirectoryTo(OutputDirectory)
        Next

        CreateStaticDocuments(engine, logger)
        If OutputBucket IsNot Nothing Then
            ' Runs only after every queued page has been written, so the whole output folder is
            ' uploaded.
            ExtensionesDeEngineActions.Execute(New UploadDirectoryToS3Action With {.Directory = OutputDirectory, .Bucket = OutputBucket}, engine)
        End If
    End Sub

    Public Sub CreateStaticDocuments(engine As EngineContext, logger As SydadexLogger)
        ' Seeds the crawl with parent Nothing, so these pages start at level 0.
        For Each item As PathString In RouteServer.ParameterlessRoutes
            EnqueueUrl(item.ToString, Nothing)
        Next


        Dim i As Integer = 0
        Do While Queue.Count > 0
            Dim item = Queue.Dequeue
            Try
                ' Any failure is wrapped with the page URI and ends the whole run; no later pages
                ' are generated.
                CreateDocument(item, engine, logger)
            Catch ex As Exception
                Throw New SydadexException(String.Format(Literals.UnexpectedProblemGeneratingThePageParameter, item.Uri.ToString), ex)
            End Try
            i += 1
            ' Statistics refresh every tenth page (10, 20, ...); the call after the loop covers
            ' the remainder. fullMode stays False here, so no external-link sections are written.
            If i Mod 10 = 0 Then ActualizarInfo()
        Loop
        ActualizarInfo()
    End Sub

    Private Sub CreateDocument(item As QueueItem, engine As EngineContext, logger As SydadexLogger)
        Dim route = item.Uri

        ' Relies on route.ToString reproducing the key EnqueueUrl stored for this item.
        Dim targetFile = OutputDirectory.Combine([ConversionDictionary]([route].ToString))
        targetFile.Directory.CreateIfNotExists
        logger.WriteLine(String.Format(Literals.GeneratingParameterBetweenQuotes, route))

        Dim request As New ServerRequest(route, User)
        ' Output that is not valid XML gives Nothing and the page fails in the Else branch.
        Dim xDoc As System.Xml.Linq.XDocument = RouteServer.GetResponse(request, True).StringContent.TryToXml
        If xDoc IsNot Nothing Then
            If xDoc.IsHtml Then
                ' Marks the HTML root with the route the page was generated from.
                xDoc.Root.AddAttribute("data-query", route.ToString)
            End If

            ' Absolute URIs are only recorded as external and left unchanged; attributes on form
            ' elements are skipped; relative ones are resolved, queued and rewritten.
            For Each xatr In xDoc.UriAttributes
                Dim targetUrlString = xatr.Value
                Dim targetUri = targetUrlString.ToUri
                If targetUri.IsAbsolute Then
                    ExternalLinks.Add(targetUri)
                ElseIf xatr.Parent.IsForm Then
                Else
                    Dim absoluteUrl = GetNormalizedUrl(route, targetUrlString)
                    Dim absoluteLocation = EnqueueUrl(absoluteUrl, item)
                    If absoluteLocation IsNot Nothing Then
                        ' Points the link from this page's path to the generated file name; when
                        ' EnqueueUrl returns Nothing because MaxPages was reached, the original
                        ' value stays.
                        xatr.Value = route.AbsolutePathString.PathTo(absoluteLocation)
                    End If
                End If
            Next

            targetFile.WriteText(xDoc.ToString)
        Else
            Throw New SydadexException(String.Format(Literals.NotValidXMLFileParameterBetweenParenthesesColonParameter, route, targetfile.FullName))
        End If
    End Sub

    <NoSerialize>
    Public ReadOnly Property GenerationInfoFile As FileInfo
        Get
            Return OutputDirectory.Combine("GenerationInfo.html")
        End Get
    End Property

    ''' <summary>
    ''' A self URI, such as a bare query or anchor, keeps the current page's absolute path and takes
    ''' the link's query and anchor; any other link is combined with the current page's directory.
    ''' </summary>
    Private Function GetNormalizedUrl(url As Uri, targetUrl As String) As String
        Dim absoluteUrlString As String
        Dim absolutePath = url.GetAbsolutePath
        If targetUrl.ToUri.IsSelfUri Then
            absoluteUrlString = absolutePath & targetUrl.ToUri.GetQueryAndAnchor
        Else
            absoluteUrlString = url.GetDirectory.ToUri.CombineUrl(targetUrl).ToString
        End If
        Return absoluteUrlString
    End Function

    Private Function EnqueueUrl(url As String, parent As QueueItem) As String

        '//// Condiciones del Queue
        If Not [ConversionDictionary].ContainsKey(url) And Not [ConversionDictionary].Count = MaxPages Then


            Dim uri = url.ToUri()
            Dim route As PathString = uri.AbsolutePathString

            Dim file = RouteServer.GetRoute(route)
            ' Broken and resource URLs are never stored in the dictionary, so the same broken link
            ' is added each time it is met, which gives the counts in the report. Resource files
            ' are returned unchanged because Invoke already copied them.
            If file Is Nothing OrElse (file.IsResourcesDirectory AndAlso RouteServer.Exists(route) = False) Then
                BrokenLinks.Add(url)
                Return url
            ElseIf file.IsResourcesDirectory Then
                Return url
            End If

            Dim targetUrl = uri.AttachQueryToFileName.ToString
            ' Stored before queueing so a page linking back to this URL does not queue it again.
            [ConversionDictionary].Add(url, targetUrl)

            ' An anchored URL keeps its own mapping, but the page is queued once under its
            ' anchor-free form at the same level as the parent's other links.
            If uri.HasAnchor Then
                EnqueueUrl(uri.RemoveAnchor.ToString, parent)
            Else
                Dim item = New QueueItem(uri, parent)
                AllItems.Add(item)
                Queue.Enqueue(item)
            End If
        End If

        ' Nothing only when a new URL was refused because MaxPages was reached.
        Return [ConversionDictionary].ItemOrNothing(url)
    End Function

    Public Sub ActualizarInfo(Optional fullMode As Boolean = False)
        Dim tx As New StringBuilder
        ' Writes nothing until a page has been queued, since the start time comes from the first
        ' item.
        If AllItems.Count Then
            Dim start As Date = AllItems.First.CreatedTime

            tx.AppendLine("# Generation statistics")
            tx.AppendLine()
            tx.AppendLine($"- **Start time:** {start.ToIsoFormatWithTime}")
            tx.AppendLine($"- **Pages detected:** {AllItems.Count.ToString("N0")}")
            tx.AppendLine($"- **Generated pages:** {(AllItems.Count - Queue.Count).ToString("N0")}")
            tx.AppendLine($"- **Duration:** { start.MinutesElapsed.ToString("N2")} minutes.")
            tx.AppendLine($"- **Pending pages:** {Queue.Count.ToString("N0")}")
            tx.AppendLine($"- **External links:** {ExternalLinks.Count.ToString("N0")}")
            ' Generated pages divided by seconds since start, rounded to one decimal: 120 pages in
            ' 60 seconds gives 2.0.
            Dim velocidad = Round((AllItems.Count - Queue.Count) / start.SegundosTranscurridos, 1)
            tx.AppendLine($"- **Speed:** {velocidad.ToString("N1")} pages per second.")

            If Queue.IsEmpty = False Then
                tx.AppendLine("# Pending pages")
                For Each item In Queue
                    tx.AppendLine($"- {item.Uri.ToString}")
                Next
            End If

            If BrokenLinks.IsNotEmpty Then
                tx.AppendLine("# Broken internal links")
                tx.AppendLine()
                For Each link In BrokenLinks.Distinct
                    ' BrokenLinks keeps duplicates, so this count is how many times the link was
                    ' met.
                    Dim count = BrokenLinks.Where(Function(u) u = link).Count
                    tx.AppendLine($"- {link} ({count})")
                Next
            End If

            If fullMode Then
                ' Despite its name, holds every distinct external image URI; the Accesible filter
                ' below picks the broken ones.
                Dim brokenImages = ExternalLinks.DistinctUris.Where(Function(i) i.IsImage).OrderBy(Function(u) u.ToString).ToList

                tx.AppendLine("# Broken external links (images)")
                tx.AppendLine()
                Dim imagenesRotas = brokenImages.Where(Function(i) i.Accesible = False).ToList
                If imagenesRotas.IsNotEmpty Then
                    For Each link In imagenesRotas
                        Dim count = ExternalLinks.Where(Function(u) u.ToString = link.ToString).Count
                        tx.AppendLine($"- {link.ToString} ({count})")
                    Next
                Else
                    tx.AppendLine(Literals.AllImagesAreAccesibleCheck)
                End If


                Dim nonImageLinks = Me.ExternalLinks.Where(Function(i) Not i.IsImage)
                If nonImageLinks.IsNotEmpty Then
                    tx.AppendLine("# External links (no images)")
                    tx.AppendLine()
                    For Each link In nonImageLinks.Distinct.OrderBy(Function(u) u.ToString)
                        Dim count = nonImageLinks.Where(Function(u) u.ToString = link.ToString).Count
                        Dim resultadoNavegacion = ""
                        tx.AppendLine($"- {resultadoNavegacion} {link.ToString} ({count})")
                    Next
                End If

                If brokenImages.IsNotEmpty Then
                    tx.AppendLine("# External links (images)")
                    tx.AppendLine()
                    For Each link In brokenImages.Distinct.OrderBy(Function(u) u.ToString)
                        Dim count = ExternalLinks.Where(Function(u) u.ToString = link.ToString).Count
                        tx.AppendLine($"- {link.ToString} ({count})")
                    Next
                End If
            End If

            Dim txTransform = tx.ToString.MarkDownTransform
            GenerationInfoFile.WriteText(txTransform.ToString)
        End If


    End Sub

    

End Class
