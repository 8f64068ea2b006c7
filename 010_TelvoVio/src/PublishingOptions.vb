' Holds where published output is written and its replication mode; the constructors set only
' Destination, leaving ReplicationMode at Always.
Imports System.IO
Public Class PublishingOptions
    Public Property Destination As DirectoryInfo
    Public Property ReplicationMode As ReplicationMode = ReplicationMode.Always

    Public Sub New()
        ' Constructor por defecto
    End Sub

    Public Sub New(site As SydadexSite)
        Me.Destination = site.Destination
    End Sub

    Sub New(destination As DirectoryInfo)
        Me.Destination = destination
    End Sub

End Class
