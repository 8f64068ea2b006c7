' Represents a site folder whose settings live in a "sydadex.site" file inside it. The settings
' resolve the output, template, images and documents folders against that folder. The articles,
' sections and files to publish are derived by scanning the folder. A file watcher clears the
' cached article list and raises Changed, ignoring changes inside the output folder. AllFiles
' merges site and template files, and the site's copy wins for each publication path.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

Public Class SydadexSite
    Inherits FileContainer
    Implements ISydadexSite

    Public Sub New(dir As DirectoryInfo)
        MyBase.New(dir)
        ' An existing, non-empty settings file overwrites the property defaults. Otherwise the
        ' defaults, already set by the initializers, are written out to create the file.
        If SydadexSiteMarkFile.Exists AndAlso SydadexSiteMarkFile.Length <> 0 Then
            SydadexSiteMarkFile.SydadexDeserializeInto(Me)
        Else
            Save()
        End If

        ' The watcher is assigned only after the settings are loaded. Setting this WithEvents
        ' field attaches OnWatcherChanged through its Handles clause.
        Watcher = Me.Directory.CreateWatcher()

    End Sub

    Public Property AdditionalVariables As New Dictionary Implements ISydadexSite.AdditionalVariables

    ''' <summary>
    ''' Defaults to the shared list of visible IDocument property names built at the bottom of the
    ''' class.
    ''' </summary>
    Public Property VisibleDocumentProperties As IEnumerable(Of String) = DefaultVisibleProperties Implements ISydadexSite.VisibleDocumentProperties

    Public Property BaseUri As Uri Implements ISydadexSite.BaseUri

    Public Property DestinationPath As String Implements ISydadexSite.DestinationPath

    Public ReadOnly Property Destination As DirectoryInfo
        Get
            ' A path that resolves without a base folder is kept only if that folder exists right
            ' now. Any other path is resolved against the site folder.
            Dim o = DestinationPath.TryToDirectoryInfo(Nothing)
            If o IsNot Nothing Then
                If o.ExistsNow Then
                    Return o
                End If
            End If
            Return DestinationPath.ToDirectoryInfo(Directory)
        End Get
    End Property

    Public Property DisqusShortName As String Implements ISydadexSite.DisqusShortName


    Public Property GoogleAnalytics As String Implements ISydadexSite.GoogleAnalytics


    Public Property ImagesDirectory As String Implements ISydadexSite.ImagesDirectory


    Public Property DocumentsDirectory As String Implements ISydadexSite.DocumentsDirectory


    Public Property SiteTemplate As String Implements ISydadexSite.SiteTemplate


    Public Property Name As String Implements ISydadexSite.Name


    Public Property Description As String Implements ISydadexSite.Description

    Public Property AutoPublish As Boolean Implements ISydadexSite.AutoPublish

    Public Event Changed As FileSystemEventHandler

    Private WithEvents Watcher As System.IO.FileSystemWatcher

    Public Sub OnWatcherChanged(sender As Object, e As FileSystemEventArgs) Handles Watcher.Changed, Watcher.Created, Watcher.Deleted
        ' Events under an output folder that lies inside the site folder are ignored, so writing
        ' generated files neither drops the cache nor raises Changed. When the output folder lies
        ' outside the site folder, every event counts.
        If Destination Is Nothing OrElse Not Directory.Contains(Destination) OrElse Not Destination.Contains(e.FullPath) Then
            _Articles = Nothing
            RaiseEvent Changed(Me, e)
        End If

    End Sub

    ''' <summary>
    ''' Lazily filled article cache, set back to Nothing by the watcher.
    ''' </summary>
    Private _Articles As IEnumerable(Of Document)
    Public ReadOnly Property Articles As List(Of Document)
        Get
            Dim list As IEnumerable(Of Document) = _Articles
            If list Is Nothing Then
                ' The cache is always filled with a List, which is what makes the DirectCast below
                ' valid.
                list = Files.Where(Function(f) f.IsDocument).Select(Function(f) New Document(f)).ToList
                _Articles = list
            End If
            Return DirectCast(list, List(Of Document))
        End Get
    End Property


    Public Property Template As Template
        Get
            ' TemplateDirectory throws when the folder lacks sydadex.template. The cached Template
            ' is replaced whenever the resolved folder changes.
            If TemplateDirectory() Is Nothing Then Return Nothing
            If _Template Is Nothing OrElse TemplateDirectory.FullName <> _Template.Directory.FullName Then
                _Template = New Template(TemplateDirectory)
            End If
            Return _Template
        End Get
        Set
            ' Clearing the template stores an empty string. A template inside the site folder is
            ' stored as a relative path, and any other template as its full path. The getter
            ' resolves the path back through TemplateDirectory.
            If Value Is Nothing Then
                SiteTemplate = String.Empty
            ElseIf Directory.Contains(Value.Directory) Then
                SiteTemplate = Directory.RutaRelativa(Value.Directory)
            Else
                SiteTemplate = Value.Directory.FullName
            End If
        End Set
    End Property

    Private _Template As Template

    Public Property SectionLayout As String Implements ISydadexSite.SectionLayout

    Public Property AuthorLayout As String Implements ISydadexSite.AuthorLayout

    Public Property Links As IEnumerable(Of ILink) = {} Implements ISydadexSite.Links

    Public Property SocialLinks As IEnumerable(Of ILink) = {} Implements ISydadexSite.SocialLinks

    Public Property Authors As IEnumerable(Of IAuthor) = {} Implements ISydadexSite.Authors

    Public ReadOnly Property Sections As IEnumerable(Of ISection)
        Get
            ' Re-scans every nested folder on each access, keeping the folders that IsSection
            ' accepts.
            Return Directory.GetDirectories("*", SearchOption.AllDirectories).Where(Function(dir) dir.IsSection).Select(Function(dir) New Section(dir))
        End Get
    End Property

    Public Property DefaultSection As String Implements ISydadexSite.DefaultSection

    Public Property DefaultAuthor As String Implements ISydadexSite.DefaultAuthor

    Public Function TemplateDirectory() As DirectoryInfo
        Dim dir As DirectoryInfo = SiteTemplate.ToDirectoryInfo(Directory)
        ' A folder counts as a template only if it holds an sydadex.template marker file.
        If Not dir Is Nothing AndAlso Not dir.Combine("sydadex.template").Exists Then
            Throw New SydadexException($"No se reconoce '{dir.FullName}' como plantilla")
        End If
        Return dir
    End Function

    Public Function ImagesDirectoryInfo() As DirectoryInfo
        Dim d = Directory
        ' Without an ImagesDirectory setting, images come from the site folder itself.
        If Not ImagesDirectory Is Nothing Then
            d = ImagesDirectory.ToDirectoryInfo(Directory)
        End If

        Return d

    End Function

    Public Sub CreateSection(sec As Section)
        ' A created section always becomes a direct child of the site folder named after the
        ' section, replacing any folder it already had.
        sec.Directory = Directory.CombineDirectory(sec.Name)
        sec.Save()
    End Sub

    Public Function FileInfoForDocument(doc As IDocument, extension As FileExtensions) As Object
        Dim d = Directory
        ' The target folder is the section whose name matches the document's. If none matches, it
        ' is DocumentsDirectory under the site, or else the site root. For example, a section
        ' "News" matches a "News" section folder; with no match and DocumentsDirectory "docs", the
        ' file goes to site/docs.
        Dim sec As Section = CType(Sections?.FirstOrDefault(Function(x) x.Name.EsIgualA(doc.Section)), Section)
        If Not sec Is Nothing Then
            d = sec.Directory
        ElseIf Not DocumentsDirectory.IsNullOrEmpty Then
            d = Directory.CombineDirectory(DocumentsDirectory)
        End If

        ' The file name is the document's ISO-formatted date, a space, then the title made
        ' file-name safe, plus the extension.
        Return d.Combine($"{doc.Date.ToIsoFormat} {doc.Title.ToValidFilename}", extension)
    End Function

    Public Sub Save()
        SydadexSiteMarkFile.CreateOrUpdate(Me.SydadexSerialize())
    End Sub

    Public ReadOnly Property SydadexSiteMarkFile As FileInfo
        Get
            Return Directory.Combine("sydadex.site")
        End Get
    End Property

    ''' <summary>
    ''' Lazily yields each file to publish once per publication-relative path. Files without such a
    ''' path are skipped.
    ''' </summary>
    Friend Iterator Function AllFiles() As IEnumerable(Of FileInfo)
        Dim published As New StringList
        ' The site comes before the template, so a site file shadows a template file with the same
        ' relative path. Reading Template here throws if the configured template folder lacks its
        ' marker file.
        For Each container As FileContainer In New Object() {Me, Template}
            If container IsNot Nothing Then
                For Each file As FileInfo In container.Files
                    Dim relativePath As String = file.PublicationRelativePath
                    If relativePath IsNot Nothing AndAlso Not published.Contains(relativePath) Then
                        published.Add(relativePath)
                        Yield file
                    End If
                Next
            End If
        Next
    End Function

    Public Iterator Function GetDirectoriesTemplate() As IEnumerable(Of DirectoryInfo)
        ' Walks all nested folders and yields those that IsTemplate accepts.
        For Each dir As DirectoryInfo In Directory.GetDirectories("*", SearchOption.AllDirectories)
            If dir.IsTemplate Then
                Yield dir
            End If
        Next
    End Function

    ''' <summary>
    ''' Computed once for the type from IDocument's properties, minus the names Document lists as
    ''' not visible.
    ''' </summary>
    Private ReadOnly Shared DefaultVisibleProperties As IEnumerable(Of String) = (
        From prop In GetType(IDocument).GetProperties Where Not Document.NotVisibleProperties.Contains(prop.Name) Select prop.Name).ToList

End Class
