' Holds a message and an untyped Data payload, under SDL name RequestResult.
Imports Sydadex.Sql

<SDL("RequestResult")>
Public Interface IRequestResult

    Property Message As String
    Property Data As Object
End Interface
