' Marks an action whose backup can be switched on or off.
Imports Sydadex.Sql

Public Interface IBackableAction

    Property BackupEnabled() As Boolean

End Interface
