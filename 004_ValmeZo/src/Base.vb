' Enumerates two bases, Web and AppData, with no further logic.
Imports Sydadex.Sql.Legacy

Public Enum Base
    Web
    AppData
End Enum
