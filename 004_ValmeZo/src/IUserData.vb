' Recent files carry a date and a pinned flag, and their collections split them into pinned and
' unpinned. A recent catalog adds a preferred language. ObsoleteName records the earlier names
' Fecha and Anclado.
Imports Sydadex.Sql

Public Interface IRecentFile
    <ObsoleteName("Fecha")> Property [Date]() As Date
    <ObsoleteName("Anclado")> Property Pinned() As Boolean
End Interface

Public Interface IRecentFileCollection
    ReadOnly Property Pinned() As System.Collections.IEnumerable
    ReadOnly Property Unpinned() As System.Collections.IEnumerable
End Interface

<SDL("RECENTLY USED CATALOG")>
<ObsoleteName(NameOf(RecentCatalog))>
Public Interface IRecentCatalog
    Inherits IRecentFile
    Property PreferredLanguage As Languages
End Interface
