' Minimal contract for a component known only by its Name.
Imports Sydadex.Sql

Public Interface ICmlComponent

    Property Name() As String

End Interface
