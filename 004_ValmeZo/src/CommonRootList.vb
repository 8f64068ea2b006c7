' Two obsolete holder classes, each exposing a single catalog or report definition property that
' its matching interface requires.
Imports Sydadex.Sql

<Obsolete("BORRAR PRONTO")>
Public Class OldCatalogList
    Implements IOldCatalogList
    Public Property Catalogs As CatalogDefinition Implements IOldCatalogList.Catalogs
End Class

<Obsolete("BORRAR PRONTO")>
Public Class OldReportList
    Implements IOldReportList
    Public Property Reports As ReportDefinition Implements IOldReportList.Reports
End Class
