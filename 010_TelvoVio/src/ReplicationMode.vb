''' <summary>
''' Three replication rules: always, only when modified, or only when not already existing.
''' </summary>
Public Enum ReplicationMode
    Always
    OnlyIfModified
    OnlyIfNotExists
End Enum
