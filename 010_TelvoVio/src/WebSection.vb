' Wraps one site section for web output by copying its fields from ISection and keeping the owning
' Website. Categories are built at construction with this section as their parent. Pages is a
' lazily cached slice of the website's pages.
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.Order4)>
Public Class WebSection
    Public ReadOnly Property Pages As IEnumerable(Of Webpage)
        Get
            ' Filled on first read with the website pages whose Section is this exact instance,
            ' ordered by Date. Pages added to WebSite.Pages afterwards are not seen.
            If _Pages Is Nothing Then
                _Pages = WebSite.Pages.Where(Function(p) p.Section Is Me).OrderBy(Function(p) p.Date).ToList()
            End If
            Return _Pages
        End Get
    End Property

    ''' <summary>
    ''' A looser lookup than FindCategoryByName: it matches with EsEquivalente and returns Nothing
    ''' when no category matches.
    ''' </summary>
    Public Function GetCategory(name As String) As WebCategory
        Return Me.Categories.Where(
                    Function(s) s.Name.EsEquivalente(name)
                ).FirstOrDefault()
    End Function

    Public Property DefaultLayout As String
    Public Property Name As String
    Public Property Title As String
    Public Property Description As String
    Public Property Url As String
    Public Property Image As String
    Public Property Code As String
    Public Property Categories As IEnumerable(Of WebCategory)
    Private _Pages As IEnumerable(Of Webpage)

    Private ReadOnly WebSite As Website

    Sub New(sec As ISection, site As Website)
        Me.DefaultLayout = sec.DefaultLayout
        Me.Name = sec.Name
        Me.Title = sec.Title
        Me.Description = sec.Description
        Me.Url = sec.Url
        Me.Image = sec.Image
        Me.Code = sec.Code
        Me.WebSite = site
        Me.Categories = WebCategory.CreateList(sec, Me)
    End Sub

    Friend Function FindCategoryByName(categoryName As String) As WebCategory
        ' An empty name gives Nothing, but a non-empty name with no EsIgualA match throws
        ' SydadexException.
        If categoryName.IsNullOrEmpty Then Return Nothing
        Dim cat = Me.Categories.Where(Function(c) c.Name.EsIgualA(categoryName)).FirstOrDefault()
        If cat Is Nothing Then Throw New SydadexException($"No se ha encontrado la categoría '{categoryName}' en el site, quizá ha sido eliminada...")
        Return cat
    End Function

    Public Shared Function CreateList(site As SydadexSite, website As Website) As List(Of WebSection)
        Dim lstCategories = site.Sections.ToList()

        ' A site without sections yields an empty list.
        If lstCategories.IsNullOrEmpty Then Return New List(Of WebSection)
        Return lstCategories.Select(Function(sec) New WebSection(sec, website)).ToList
    End Function
End Class
