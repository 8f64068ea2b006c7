' Describes an available update: name, dates, location, version, release mode, architecture and
' whether to apply it immediately.
Imports Sydadex.Sql

<SDL("SQUIRREL UPDATE INFO")>
Public Interface IUpdateInfo

    Property Name As String
    Property PublicationDate As Date

    Property UpdatesLocation As String
    Property Version As Version

    Property ReleaseMode As ReleaseMode
    Property VersionExpirationDate As Date
    Property Architecture As Architectures
    Property ImmediateUpdate As Boolean
End Interface
