' Site-wide settings: name, base URI, output and content directories, analytics and comment
' identifiers, template, layouts, extra variables, authors, links, and default section and author
' names. AutoPublish is the only flag.
Imports ValmeZo
Imports Sydadex.Sql
<SDL("SYDADEX SITE")>
Public Interface ISydadexSite
    Property Name As String
    Property Description As String
    Property BaseUri As Uri
    Property DestinationPath As String
    Property ImagesDirectory As String
    Property DocumentsDirectory As String
    Property GoogleAnalytics As String
    Property DisqusShortName As String
    Property SiteTemplate As String
    Property AdditionalVariables As Dictionary
    Property VisibleDocumentProperties As IEnumerable(Of String)
    Property SectionLayout As String
    Property AuthorLayout As String
    Property Authors As IEnumerable(Of IAuthor)
    Property Links As IEnumerable(Of ILink)
    Property SocialLinks As IEnumerable(Of ILink)
    Property DefaultSection As String
    Property DefaultAuthor As String
    Property AutoPublish As Boolean
End Interface
