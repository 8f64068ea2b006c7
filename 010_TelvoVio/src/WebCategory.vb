Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.Order4)>
Public Class WebCategory
    Inherits Category
    Public ReadOnly Property MainPages As IEnumerable(Of Webpage)
        Get
            If _MainPages Is Nothing Then
                ' Cached on first access. Only the parent section's pages whose Category is
                ' this instance, by reference, are kept, ordered by Date ascending.
                _MainPages = WebSection.Pages.Where(Function(p) p.Category Is Me).OrderBy(Function(p) p.Date).ToList()
            End If
            Return _MainPages
        End Get
    End Property
    Private ReadOnly WebSection As WebSection
    Private _MainPages As IEnumerable(Of Webpage)

    ''' <summary>Nombre de la categoria formateado para url pública</summary>
    ''' <remarks>El nombre con espacios y carácteres extraños, no vale para publicarse los nombres de las carpetas seran este valor</remarks>
    Public ReadOnly Property Uri As String
        Get
            ' For example, "Web Design" becomes "web-design". Only spaces are replaced, and
            ' other characters are kept.
            Return Name.ToLower().Replace(" ", "-")
        End Get
    End Property

    Public Sub New(cat As ICategory, section As WebSection)
        MyBase.New(cat)
        Me.WebSection = section
    End Sub

    Public Shared Function CreateList(section As Section, webSection As WebSection) As List(Of WebCategory)
        ' A missing or empty category list gives an empty list.
        If section.Categories.IsNullOrEmpty Then Return New List(Of WebCategory)
        Return section.Categories.Select(Function(cat) New WebCategory(cat, webSection)).ToList
    End Function


End Class
