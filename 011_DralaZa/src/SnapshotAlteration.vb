Imports System.IO

''' <summary>
''' One file that differs between two snapshots: its relative path, what happened to it and,
''' unless it was deleted, the file in the current directory.
''' </summary>
Public Class SnapshotAlteration

    Public ReadOnly Property Path As String
    Public ReadOnly Property Status As AlterationStatus
    Public ReadOnly Property FileInfo As FileInfo

    Public Sub New(path As String, status As AlterationStatus, directory As DirectoryInfo)
        Me.Path = path
        Me.Status = status
        If status <> AlterationStatus.Deleted Then FileInfo = New FileInfo(IO.Path.Combine(directory.FullName, path))
    End Sub

End Class
