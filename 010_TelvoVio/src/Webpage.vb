' Wraps a parsed Document as a page model for rendering. The constructor copies the document's
' fields and looks up its author, section and categories by name through the Website. GetContent
' turns the YAML-free body into output text, lazily and cached in a Memorizer when the document
' type allows it. The date properties and UriResolver format values for templates, and UriResolver
' anchors relative links at PublicationRoot.
Imports ValmeZo
Imports Sydadex.Sql

Public Class Webpage
    Friend ReadOnly InstanceCreationDate As Date = Date.Now
    ''' <summary>
    ''' Returns true only when the backing file was modified after this object was created, so its
    ''' copied fields and cached content may be out of date.
    ''' </summary>
    Public Function IsObslete() As Boolean
        Return _FileInfo IsNot Nothing AndAlso _FileInfo.ModificationDate > Me.InstanceCreationDate
    End Function
    Public Property FileInfo As IO.FileInfo
    Public Property UniqueId As String
    Public Property Url As String
    Public Property Layout As String
    Public Property Name As String
    Public Property Title As String
    Public Property [Date] As Date
    Public Property SecondaryDate As Date
    Public Property RelatedUrl As String
    Public Property Category As WebCategory
    Public Property Categories As IEnumerable(Of WebCategory)
    Public Property Description As String
    Public Property CommentIdentifier As String
    Public Property KeyWords As String
    Public Property Author As WebAuthor
    Public Property Section As WebSection

    Public Property AdditionalVariables As Dictionary
    Public Property DocumentType As FileExtensions = FileExtensions.txt

    Public Property Image As String
    Public Property SocialMessages As IEnumerable(Of String)



    Sub New()

    End Sub

    ''' <summary>
    ''' Caching is enabled for any DocumentType whose numeric value is not zero; the constructor
    ''' applies this to MemContent.
    ''' </summary>
    Friend ReadOnly Property Memorizable As Boolean
        Get
            Return Me.DocumentType <> 0
        End Get
    End Property

    Public Sub New(site As Website, ByVal file As IO.FileInfo)
        Me.New(site, New Document(file))
    End Sub
    Public Sub New(site As SydadexSite, ByVal doc As Document)
        ' Each call wraps the SydadexSite in a new Website.
        Me.New(New Website(site), doc)
    End Sub
    ''' <summary>
    ''' site may be Nothing, in which case Author, Section, Category and every entry of Categories
    ''' end up Nothing.
    ''' </summary>
    Public Sub New(site As Website, ByVal doc As Document)


        Me.Name = doc.Name
        Me.Title = doc.Title
        Me.Description = doc.Description
        Me.Url = doc.Url
        Me.DocumentType = doc.DocumentType
        Me.AdditionalVariables = doc.AdditionalVariables
        Me.Author = site?.FindAuthorByName(doc.Author)
        Me.CommentIdentifier = doc.CommentIdentifier
        Me.Date = doc.Date
        Me.SecondaryDate = doc.SecondaryDate
        Me.RelatedUrl = doc.RelatedUrl
        Me.UniqueId = doc.UniqueId
        Me.KeyWords = doc.KeyWords
        Me.Layout = doc.Layout
        Me.Section = site?.FindSectionByName(doc.Section)
        If doc.Categories.IsNullOrEmpty Then
            Me.Categories = New WebCategory(-1) {}
        Else
            ' Names the section does not know, or all names when there is no section, become
            ' Nothing entries instead of being dropped.
            Me.Categories = doc.Categories.Select(Function(cat) Me.Section?.FindCategoryByName(cat)).ToList
        End If
        Me.Category = Me.Section?.FindCategoryByName(doc.Category)
        Me.FileInfo = doc.FileInfo
        Me.WebSite = site
        Me.ContentWithoutYaml = doc.ContentWithoutYaml


        Me.Image = doc.Image
        Me.SocialMessages = doc.SocialMessages
        Me.MemContent.Enabled = Me.Memorizable
    End Sub
    Friend Property FullContent As String


    Private MemContent As New Common.Memorizer(Of String)

    ''' <summary>
    ''' Builds the text once per instance when caching is enabled. Template includes are expanded
    ''' first. Markdown types are then converted, with relative links rewritten by UriResolver,
    ''' while text and Liquid pass through unchanged. Any other type yields an empty string.
    ''' </summary>
    Public Function GetContent(engine As EngineContext) As String
        Return Me.MemContent.GetOrMemorize(Function()


                                               Dim content = Me.ContentWithoutYaml
                                               Dim templateDir = Me.WebSite?.Site?.TemplateDirectory
                                               If templateDir IsNot Nothing Then
                                                   content = content.ApplyIncude(templateDir)
                                               End If


                                               Select Case Me.DocumentType
                                                   Case FileExtensions.CommonMark, FileExtensions.md, FileExtensions.markdown
                                                       Return Sydadex.Sql.ExtensionesDeString.MarkDownTransform(content, AddressOf UriResolver)
                                                   Case FileExtensions.txt, FileExtensions.LiquidFile
                                                       Return content
                                                   Case Else
                                                       Return String.Empty
                                               End Select

                                           End Function)

    End Function

    ''' <summary>
    ''' Requires WebSite to be set, because its Directory is read before the content is built.
    ''' </summary>
    ReadOnly Property Content As String
        Get

            Dim engine = Common.ExtensionesDeFileSystemInfo.EngineContext(Me.WebSite.Directory)

            Return Me.GetContent(engine)
        End Get
    End Property

    ''' <summary>
    ''' Relative paths lose their leading slashes and are placed under PublicationRoot, so with a
    ''' root of R, /img/a.png becomes R/img/a.png. Other paths are returned unchanged.
    ''' </summary>
    Public Function UriResolver(uri As String) As String
        If Sydadex.Sql.ExtensionesDeString.IsRelativePath(uri) Then
            Return $"{Me.PublicationRoot}/{uri.TrimStart("/"c)}"
        Else ' absolute path
            Return uri
        End If
    End Function


    ReadOnly Property LongDateString As String
        Get
            Return Me.Date.ToLongDateString
        End Get
    End Property

    ReadOnly Property ShortDate As String
        Get
            Return Me.Date.ToShortDateString
        End Get
    End Property
    ReadOnly Property YYYYMM As String
        Get
            ' Computes year*100+month, so the last two digits are the month; the integer is
            ' converted implicitly to String.
            Return (Me.Date.Year * 100) + Me.Date.Month
        End Get
    End Property

    ReadOnly Property IsoDate As String
        Get
            ' The sortable pattern carries no offset, so a literal Z is appended without
            ' converting the value to UTC.
            Return Me.Date.ToString("s", New Globalization.CultureInfo("en-US")) & "Z"
        End Get
    End Property
    ReadOnly Property RfcDate As String
        Get
            ' Uses the RFC 1123 pattern with en-US culture names.
            Return Me.Date.ToString("R", New Globalization.CultureInfo("en-US"))
        End Get
    End Property

    Friend ReadOnly WebSite As Website

    Private ReadOnly ContentWithoutYaml As String


    Public Function GetValue(propertyName As String) As Object
        ' Looks up a variable copied from the document by name; AdditionalVariables must not be
        ' Nothing.
        Return Me.AdditionalVariables.GetValueIfExists(propertyName)
    End Function

    Public Function PublicationRoot() As String

        Return Me.Url.ToPathString().UrlToRoot().ToString()
    End Function

    Public Overrides Function ToString() As String
        Return MyBase.ToString() & ": " & Me.Url
    End Function
End Class
