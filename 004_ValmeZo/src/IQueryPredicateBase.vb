''' <summary>
''' Exposes a predicate's long and short readable text, and a handler that receives a catalog and
''' its new language.
''' </summary>
Public Interface IQueryPredicateBase
    ReadOnly Property ReadableString As String
    ReadOnly Property ShortReadableString As String
    Sub OnCatalogLanuageChanged(cat As ICommonCatalog, lang As Languages)
End Interface
