' Classifies registered entries as servers or locations, and their items as reports or catalogs.
Imports Sydadex.Sql

Public Enum RegisteredServerType
    Server
    Location
End Enum

Public Enum RegisteredServerItemKind
    Report
    Catalog
End Enum
