' Record pairing one session with a batch of its actions, tagged with an SDL name.
Imports System.Collections.Generic

<Sydadex.Sql.SDL("SESSION ACTIONS LIST")>
Public Class SessionActionEntitiesList

    Public Property Session As SessionEntity
    Public Property Actions As IEnumerable(Of SessionActionEntity)
End Class
