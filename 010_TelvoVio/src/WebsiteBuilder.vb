' Publishes a site by rendering each Webpage found in its ContentDictionary through WebpageBuilder
' into a generation folder, and by replicating each FileInfo entry there as a static file. The
' constructor chooses that folder. It is either the destination itself or a temp folder named
' after the site, and in the second case the output is copied to the destination at the end. The
' private Build iterator fixes the order of steps: prepare, pages, static files, then delete and
' copy. It is lazy, so nothing is written until the caller enumerates it.
Imports Sydadex.Sql
Public Class WebsiteBuilder

    Private Sub New(website As Website, options As PublishingOptions)
        Me.Site = website
        Me.Template = website.Site.Template
        Me.Options = options
        ' True when the destination is outside the site folder or lies inside the temp folder. For
        ' example, a destination at site/publish, with the site at site, gives False, so the pages
        ' are built under the temp folder and only copied into site/publish once everything has
        ' rendered.
        Me.GenerateAtDestination = Me.Site.Directory.Contains(options.Destination) = False OrElse Directories.TempDirectory.Contains(options.Destination)
        If Me.GenerateAtDestination Then
            Me.GenerationDirectory = options.Destination
        Else
            Me.GenerationDirectory = Common.TempDirectory.CombineDirectory(Me.Site.Name)
        End If
    End Sub

    Private Sub New(site As SydadexSite, options As PublishingOptions)
        Me.New(New Website(site), options)
    End Sub

    Private Sub New(page As Webpage, options As PublishingOptions)
        Me.New(page.WebSite, options)
    End Sub

    Public Shared Function BuildWebsite(site As SydadexSite, engine As Common.EngineContext) As IO.DirectoryInfo
        Return BuildWebsite(site, site.Destination, engine)
    End Function
    Public Shared Function BuildWebsite(site As SydadexSite, destination As IO.DirectoryInfo, engine As Common.EngineContext) As IO.DirectoryInfo
        Return BuildWebsite(site, New PublishingOptions(destination), engine)
    End Function
    Public Shared Function BuildWebsite(site As SydadexSite, options As PublishingOptions, engine As Common.EngineContext) As IO.DirectoryInfo
        ' ToList enumerates the lazy iterator so that every step actually runs; the ActionResult
        ' messages it yields are discarded.
        Build(site, options, engine).ToList
        Return options.Destination
    End Function

    Public Shared Function BuildFile(site As SydadexSite, file As IO.FileInfo, engine As Common.EngineContext) As IO.FileInfo
        Return BuildWebPage(New Webpage(New Website(site), file), engine)
    End Function

    Public Shared Function BuildWebPage(page As Webpage, engine As Common.EngineContext) As IO.FileInfo
        Return BuildWebPage(page, page.WebSite.Site.Destination, engine)
    End Function
    Public Shared Function BuildWebPage(page As Webpage, destination As IO.DirectoryInfo, engine As Common.EngineContext) As IO.FileInfo
        Return BuildWebPage(page, New PublishingOptions(destination), engine)
    End Function
    Public Shared Function BuildWebPage(page As Webpage, options As PublishingOptions, engine As Common.EngineContext) As IO.FileInfo
        Dim bd As New WebsiteBuilder(page, options)
        Dim fl = bd.BuildFile(page, engine)
        ' When built in place, the generated file is already the published one.
        If bd.GenerateAtDestination Then Return fl
        ' Generated in the temp folder: the page is copied over to the destination.
        Dim dst = options.Destination.Combine(page.Url)
        dst.CreateDirectoryIfNeeded
        ' Overwrite is True, so republishing a single page replaces the copy left by an earlier
        ' run.
        fl.CopyTo(dst.FullName, True)
        Return dst
    End Function

    Public Shared Function Build(site As SydadexSite, destination As IO.DirectoryInfo, engine As Common.EngineContext) As IEnumerable(Of Common.ActionResult)
        Return Build(site, New PublishingOptions(destination), engine)
    End Function

    Public Shared Function Build(site As SydadexSite, options As PublishingOptions, engine As Common.EngineContext) As IEnumerable(Of Common.ActionResult)
        Dim bd As New WebsiteBuilder(site, options)
        Return bd.Build(engine)
    End Function

    Public Shared Function BuildStaticfiles(site As SydadexSite) As Common.ActionResult
        Return BuildStaticfiles(site, New PublishingOptions(site))
    End Function

    Public Shared Function BuildStaticfiles(site As SydadexSite, options As PublishingOptions) As Common.ActionResult
        Dim bd As New WebsiteBuilder(site, options)
        Dim r = bd.BuildStaticfiles
        If bd.GenerateAtDestination Then Return r
        ' Generated in the temp folder: the static files are also replicated to the destination.
        For Each f In bd.Site.ContentDictionary.Values.Where(Function(p) TypeOf p Is IO.FileInfo).Cast(Of IO.FileInfo)
            f.ReplicateTo(options.Destination.Combine(f.PublicationRelativePath), options.ReplicationMode)
        Next
        Return r
    End Function

    ''' <summary>
    ''' Crea si procede, la carpeta y borra el contenido actual. Tambien borra la carpeta Publish/
    ''' </summary>
    Private Function PrepareGenerationDirectory() As Common.ActionResult
        Me.GenerationDirectory.CreateIfNotExists
        Dim r As Common.ActionResult 'Borra el destino
        ' Only when generating in place is the real destination cleared here. Otherwise Build
        ' clears it later, just before the copy.
        If Me.GenerateAtDestination Then
            r = Me.DeleteDestination
        Else
            'Borramos el directorio de generación porque estará limpio, pero no si es el destino publico
            Me.GenerationDirectory.DeleteVisibleFilesAndDirectories
            r = New Common.ActionResult($"El contenido se generará en: {Me.GenerationDirectory.FullName}")
        End If
        Return r
    End Function

    ''' <summary>
    ''' Borra el destino previamente a la generación del website.
    ''' </summary>
    Private Function DeleteDestination() As Common.ActionResult
        ' Refuses to clear a destination that contains the site directory, since clearing it would
        ' also remove the site's own folder.
        If Me.Options.Destination.Contains(Me.Site.Directory) Then Throw New NotImplementedException
        'En modo deploy borramos previamente el contenido de la carpeta
        Me.Options.Destination.DeleteVisibleFilesAndDirectories
        Return New Common.ActionResult("Borrado el contenido previo de la carpeta destino.")
    End Function

    ''' <summary>
    ''' A: GenerationDirectory.fullname, B: Options.destination.fullname. Copia A en B.
    ''' </summary>
    Private Function CopyGeneratedIntoDestination() As Common.ActionResult
        For Each fi In Me.GenerationDirectory.GetFilesTopDirectory("*")
            ' Neither CopyTo nor CopyDirectory is asked to overwrite, so this relies on
            ' DeleteDestination having emptied the destination first. A leftover file with the
            ' same name makes the copy throw.
            fi.CopyTo(Options.Destination.Combine(fi.Name).FullName)
        Next
        Dim dirs = Me.GenerationDirectory.GetDirectories("*", IO.SearchOption.TopDirectoryOnly)
        For Each dr In dirs
            My.Computer.FileSystem.CopyDirectory(dr.FullName, Options.Destination.CombineDirectory(dr.Name).FullName)
        Next
        Return New Common.ActionResult("Archivos copiados a la carpeta de destino")
    End Function

    ''' <summary>
    ''' Construye el fichero en la carpeta de generación y devuelve la referencia al fichero creado.
    ''' </summary>
    Private Function BuildFile(page As Webpage, engine As Common.EngineContext) As IO.FileInfo
        Try
            ' This check sits inside the Try, so its NullReferenceException reaches the general
            ' Catch and is wrapped into a SydadexException together with the page details.
            If Me.Template Is Nothing Then Throw New NullReferenceException($"El site no tiene la plantilla establecida ({Me.Site.Directory.FullName}).")
            'Puede que los recursos ya vengan establecidos del padre
            Dim html = WebpageBuilder.Build(Me.Site, page, Me.Template, engine)

            Dim fl = Me.GenerationDirectory.Combine(page.Url)
            fl.CreateDirectoryIfNeeded
            fl.WriteText(html)
            Return fl
        Catch ex As SydadexException
            Throw ex
        Catch ex As Exception
            Throw New SydadexException($"Error al procesar {page.FileInfo?.FullName} ({page.Description}) ({ex.Message})", ex)
        End Try
    End Function

    ''' <summary>
    ''' Copia los archivos publicables en la carpeta de generación
    ''' </summary>
    Private Function BuildStaticfiles() As Common.ActionResult
        Dim t = DateTime.Now
        Dim files = Me.Site.ContentDictionary.Values.Where(Function(p) TypeOf p Is IO.FileInfo).Cast(Of IO.FileInfo).ToList
        ' Files are replicated concurrently, each to its own path derived from
        ' PublicationRelativePath. The per-file results of BuildStatic are discarded; only the
        ' count and the elapsed seconds are reported.
        Parallel.ForEach(files, Sub(f) Me.BuildStatic(f))
        Return New Common.ActionResult($"Copiados archivos accesorios a la carpetas destino ({files.Count} ficheros en {t.SegundosTranscurridos}s).")
    End Function

    Private Function BuildStatic(file As IO.FileInfo) As Common.ActionResult
        Dim dst = Me.GenerationDirectory.Combine(file.PublicationRelativePath)
        file.ReplicateTo(dst, Me.Options.ReplicationMode)
        Return New Common.ActionResult("Generado: " + dst.FullName)
    End Function

    Private Iterator Function Build(engine As Common.EngineContext) As IEnumerable(Of Common.ActionResult)
        If Me.GenerationDirectory Is Nothing Then Throw New SydadexException("No se ha establecido la carpeta destino.")

        Yield Me.PrepareGenerationDirectory() 'Crea el GenerationaDir y lo limpia. También el destino y lo limpia.

        ' ContentDictionary holds both Webpage and FileInfo values. Pages are taken here and the
        ' plain files in BuildStaticfiles.
        Dim webpages = Me.Site.ContentDictionary.Values.Where(Function(p) TypeOf p Is Webpage).Cast(Of Webpage).ToList
        'Generación de las Webpages
        For Each x In webpages
            Me.BuildFile(x, engine)
            ' One result is yielded per page, after its file is written, so a consumer enumerating
            ' the sequence sees progress page by page.
            Yield New Common.ActionResult("Generado: " & x.Url)
        Next

        'Generación de los StaticFiles
        Yield Me.BuildStaticfiles()

        ' Deleting and copying run only after all pages and files are generated. An exception
        ' while rendering therefore stops the iteration before the previous destination content is
        ' removed.
        If Not Me.GenerateAtDestination Then
            'Copia el GenerationDirectory al Destino
            Yield Me.DeleteDestination()
            Yield Me.CopyGeneratedIntoDestination()
        End If
    End Function

    Private ReadOnly Site As Website
    Private ReadOnly Options As PublishingOptions
    Private ReadOnly Template As Template
    Private ReadOnly GenerationDirectory As IO.DirectoryInfo
    ''' <summary>
    ''' Fixed at construction. It decides both whether preparation clears the destination and
    ''' whether the outputs are copied over afterwards.
    ''' </summary>
    Private ReadOnly GenerateAtDestination As Boolean
End Class
