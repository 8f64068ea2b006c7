' Pairs a sequence of catalog definitions with a sequence of file error strings. The interface
' carries the SDL name CATALOG LIST, and the class is a plain holder of both.
Imports Sydadex.Sql
<SDL("CATALOG LIST")>
Public Interface ICatalogList
    Property Catalogs As IEnumerable(Of ICatalogDefinition)
    Property FileErrors As IEnumerable(Of String)
End Interface

Public Class CatalogList
    Implements ICatalogList
    Public Property Catalogs As IEnumerable(Of ICatalogDefinition) Implements ICatalogList.Catalogs
    Public Property FileErrors As IEnumerable(Of String) Implements ICatalogList.FileErrors
End Class
