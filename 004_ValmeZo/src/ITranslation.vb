' Stores one translated text with its language, hash, date and an Automatic flag.
Imports Sydadex.Sql

<SDL("TRANSLATION")>
Public Interface ITranslation
    Property Language As Languages
    Property Translate As String
    Property Automatic As Boolean
    Property Hash As String
    Property [Date] As Date


End Interface
