' Pairs a name with a file on disk, marked XmlOnly through SDL.
Imports System.IO
Imports Sydadex.Sql

<SDL("REGISTERED FILE", SerializationModes.XmlOnly)>
Public Interface IRegisteredJob
    Property Name As String
    Property File As FileInfo

End Interface
