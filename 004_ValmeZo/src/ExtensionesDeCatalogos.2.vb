Imports System.Runtime.CompilerServices

Partial Public Module ExtensionesDeCatalogos
    ''' <summary>
    ''' Every business item of the catalog, each tree in pre-order.
    ''' </summary>
    <Extension>
    Public Function AllBusinessItems(cat As ICommonCatalog) As IEnumerable(Of ICommonBusinessItem)
        Return cat.Items.EmptyIfNull.SelectMany(Function(item) item.AllBusinessItems).ToList
    End Function
End Module
