' Builds the publishable view of a site loaded from a directory: its sections, authors, variables,
' base URL, pages and static files. Document files become Webpage objects unless they are drafts,
' and every other file is static. ContentDictionary maps each relative path or URL to one of
' these; it is built on first use and cached, and Localize rebuilds it when the page it finds
' reports itself obsolete. Pages is a separate cached list built from Site.Files rather than
' Site.AllFiles.
Imports Sydadex.Sql
Imports ValmeZo
Public Class Website

    Public Property GoogleAnalytics As String
    ''' <summary>
    ''' Cache behind ContentDictionary; Nothing means it is rebuilt on the next read.
    ''' </summary>
    Private _ContentDictionary As Dictionary
    Public ReadOnly Property ContentDictionary As Dictionary
        Get
            If _ContentDictionary Is Nothing Then
                Dim dic = New Dictionary
                ' Static files are keyed by publication-relative path and pages by Url, in one
                ' shared key space, with static files added first.
                For Each ArchivoEstático As IO.FileInfo In StaticFiles()
                    dic.Add(ArchivoEstático.PublicationRelativePath, ArchivoEstático)
                Next
                For Each Pagina In AllPages()
                    dic.Add(Pagina.Url, Pagina)
                Next
                _ContentDictionary = dic
            End If
            Return _ContentDictionary
        End Get
    End Property
    Public Property Sections As List(Of WebSection)
    Public Property Authors As List(Of WebAuthor)
    Public Property AdditionalVariables As New Dictionary
    Public Property Name As String
    Public Property Description As String
    Public Property BaseUrl As String
    ''' <summary>
    ''' Stays Nothing after the parameterless constructor, which also sets no sections, authors or
    ''' site data.
    ''' </summary>
    Friend ReadOnly Site As SydadexSite
    Public Sub New()
    End Sub
    Public Sub New(dir As IO.DirectoryInfo)
        Me.New(New SydadexSite(dir))
    End Sub
    Public Sub New(site As SydadexSite)
        Me.Site = site
        Me.Sections = WebSection.CreateList(site, Me)
        Me.Authors = WebAuthor.CreateList(site, Me)
        Me.AdditionalVariables = site.AdditionalVariables
        Me.Name = site.Name
        Me.Description = site.Description
        ' Trailing slashes are removed, so a base URI ending in "/site/" gives a BaseUrl ending in
        ' "/site"; a missing BaseUri leaves BaseUrl as Nothing.
        Me.BaseUrl = site.BaseUri?.ToString.TrimEnd(New Char() {"/"c})
        Me.GoogleAnalytics = site.GoogleAnalytics
    End Sub
    Public Function GetSection(name As String) As WebSection
        ' Unlike FindSectionByName, an empty name does not fall back to the site's default
        ' section; the first equivalent match wins and no match gives Nothing.
        Return Sections.Where(Function(s) s.Name.EsEquivalente(name)).FirstOrDefault
    End Function
    Public ReadOnly Property Directory As IO.DirectoryInfo
        Get
            Return Site.Directory
        End Get
    End Property
    Public Function GetValue(propertyName As String) As Object
        Return AdditionalVariables.GetValueIfExists(propertyName)
    End Function
    Friend Function FindAuthorByName(author As String) As WebAuthor
        ' A null or empty name gives the site's DefaultAuthor, or "Anonymous" when it names none.
        ' An unknown name gives a new author that is not added to Authors.
        Dim DefaultAuthor As WebAuthor = New WebAuthor(New Author("Anonymous"), Me)
        If author.IsNullOrEmpty Then author = Site?.DefaultAuthor
        If Not author.IsNullOrEmpty Then
            DefaultAuthor = Authors.Where(Function(a) a.Name.EsEquivalente(author)).FirstOrDefault
            If DefaultAuthor Is Nothing Then
                DefaultAuthor = New WebAuthor(New Author(author), Me)
            End If
        End If
        Return DefaultAuthor
    End Function
    Friend Function FindSectionByName(name As String) As WebSection
        ' An empty name means the site's DefaultSection, or no section when it names none.
        If name.IsNullOrEmpty Then name = Site?.DefaultSection
        If name.IsNullOrEmpty Then Return Nothing
        Return Sections.Where(Function(a) a.Name.EsEquivalente(name)).FirstOrDefault
    End Function
#Region "Traductor de contenido"
    Public Function LocalizePage(relativePath As String) As Webpage
        Return ContentDictionary.Get(Of Webpage)(relativePath, Nothing)
    End Function
    Public Function LocalizeFile(relativePath As String) As IO.FileInfo
        Return ContentDictionary.Get(Of IO.FileInfo)(relativePath, Nothing)
    End Function
    Public Function Localize(relativeUri As Uri) As Object
        ' Reduces the URI to its path text and uses the string overload, so the obsolete-page
        ' rebuild applies here too.
        Return Localize(relativeUri.GetAbsolutePath)
    End Function
    Public Function Localize(relativePath As String) As Object
        Dim Contenido = ContentDictionary.Get(Of Object)(relativePath, Nothing)
        If TypeOf Contenido Is Webpage AndAlso DirectCast(Contenido, Webpage).IsObslete Then
            'Si una pagina es obsoleta entonces al no rehacer el diccionario ocurriran errores si una pagina se edita o se elimina
            _ContentDictionary = Nothing
            ' The second lookup runs against the freshly rebuilt dictionary and is not retried if
            ' that page is still obsolete.
            Contenido = ContentDictionary.Get(Of Object)(relativePath, Nothing)
        End If
        Return Contenido
    End Function
    Friend Function StaticFiles() As IEnumerable(Of IO.FileInfo)
        ' Draft documents are excluded here as documents and from AllPages as drafts, so they
        ' never appear in ContentDictionary.
        Return Site.AllFiles.Where(Function(file) Not file.IsDocument)
    End Function
#End Region
    ''' <summary>
    ''' Built once from Site.Files, unlike AllPages, which uses Site.AllFiles and adds section and
    ''' category pages; documents with no publication-relative path are also skipped here.
    ''' </summary>
    Public ReadOnly Property Pages As List(Of Webpage)
        Get
            If _Pages Is Nothing Then
                _Pages = New List(Of Webpage)
                For Each Archivo As IO.FileInfo In Site.Files
                    If Archivo.IsDocument AndAlso Archivo.PublicationRelativePath IsNot Nothing Then
                        Dim Documento = New Document(Archivo)
                        If Not Documento.IsDraft Then _Pages.Add(New Webpage(Me, Documento))
                    End If
                Next
            End If
            Return _Pages
        End Get
    End Property
    Private _Pages As List(Of Webpage)
    ''' <summary>
    ''' Yields a new Webpage on each enumeration for every non-draft document, then one per section
    ''' and category that has a Url, all using the section's CategoryLayout.
    ''' </summary>
    Private Iterator Function AllPages() As IEnumerable(Of Webpage)
        For Each File As IO.FileInfo In Site.AllFiles
            If File.IsDocument Then
                Dim Documento = New Document(File)
                If Not Documento.IsDraft Then
                    Yield New Webpage(Me, Documento)
                End If
            End If
        Next
        For Each Section As ISection In Site.Sections
            ' A section page needs both its own Url and a CategoryLayout; its title and
            ' description both come from the section's Description.
            If Not Section.Url.IsNullOrEmpty AndAlso Not Section.CategoryLayout.IsNullOrEmpty Then
                Yield New Webpage With {
                .Name = Section.Name,
                .Title = Section.Description,
                .Description = Section.Description,
                .Url = Section.Url,
                .Layout = Section.CategoryLayout,
                .DocumentType = FileExtensions.Category}
            End If
            For Each Category In Section.Categories
                ' Category pages test the enclosing section's CategoryLayout, so a section without
                ' one produces no category pages even when its categories have URLs.
                If Not Category.Url.IsNullOrEmpty AndAlso Not Section.CategoryLayout.IsNullOrEmpty Then
                    Yield New Webpage With {
                .Name = Category.Name,
                .Title = Category.Description,
                .Description = Category.Description,
                .Url = Category.Url,
                .Layout = Section.CategoryLayout,
                .DocumentType = FileExtensions.Category}
                End If
            Next
        Next
    End Function
End Class
