' Result of an action: its time, info and main messages, and a nullable exception flag.
Imports Sydadex.Sql
<SDL("RESULT", SerializationModes.Database Or SerializationModes.Default)>
Public Interface IActionResult

    Property [Datetime] As DateTime
    Property InfoMessage As String
    Property Message As String
    Property IsException As Boolean?

End Interface
