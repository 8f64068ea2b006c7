' ETL project that holds environments and is serialized with low priority.
Imports Sydadex.Sql

<SerializationPriority(SerializationPriorities.Low)>
<SDL("SYDADEX ETL PROJECT")>
Public Interface IProject

    Property Environments As List(Of IEnvironment)

End Interface
