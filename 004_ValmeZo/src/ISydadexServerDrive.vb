' Declares an IDrive, tagged SYDADEX SERVER DRIVE, that adds a Url.
Imports Sydadex.Sql
<SDL("SYDADEX SERVER DRIVE")>
Public Interface ISydadexServerDrive
    Inherits IDrive
    Property Url As Uri
End Interface
