' Chooses whether output carries the schema, the data, or both.
Imports Sydadex.Sql

Public Enum SchemaMode
    OnlySchema
    OnlyData
    Both
End Enum
