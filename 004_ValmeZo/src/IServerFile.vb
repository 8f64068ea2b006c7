' Describes a file on a server by its name, guid, file name, folder segments and invariant
' location.
Imports Sydadex.Sql
Public Interface IServerFile
    Property Name As String
    Property Guid As String
    Property FileName As String
    Property Path As IEnumerable(Of String)
    Property InvariantAddress As IFileLocation
End Interface
