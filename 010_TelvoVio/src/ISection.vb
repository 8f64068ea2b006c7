' A site section: the common page fields plus its layouts and categories.
Imports Sydadex.Sql
<SDL("SITE SECTION")>
Public Interface ISection
    Inherits ICommonPageProperties

    Property DefaultLayout As String
    Property Categories() As IEnumerable(Of ICategory)
    Property CategoryLayout As String
End Interface
