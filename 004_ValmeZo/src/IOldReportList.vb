Imports Sydadex.Sql

''' <summary>
''' Obsolete, so each use of IOldCatalogList raises a compiler warning.
''' </summary>
<SDL("CATALOG LIST")>
<Obsolete("BORRAR PRONTO")>
Public Interface IOldCatalogList
    Property Catalogs As CatalogDefinition
End Interface

<SDL("REPORT LIST")>
Public Interface IOldReportList
    Property Reports As ReportDefinition
End Interface
