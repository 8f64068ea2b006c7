' Minimal project type that holds the list of environments and is serialized at low priority.
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.Low)>
Public Class ProjectBase
    Implements IProject
    Public Property Environments As List(Of IEnvironment) Implements IProject.Environments
End Class
