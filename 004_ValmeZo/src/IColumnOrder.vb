' Pairs a column name with a sort direction. OrderMode's None is -1, so Ascending and Descending
' take 0 and 1. ObsoleteName records their former names.
Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

<SDL("COLUMN ORDER", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IColumnOrder
    Property ColumnName As String
    Property OrderMode As OrderMode
End Interface

Public Enum OrderMode
    <ObsoleteName("NoColumn")> None = -1
    <ObsoleteName("Asc")> Ascending
    <ObsoleteName("Desc")> Descending
End Enum
