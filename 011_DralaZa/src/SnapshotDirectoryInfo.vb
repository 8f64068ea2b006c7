Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' What a directory held at one moment: the path, size and last write time of each file under it,
''' paths relative to the directory with "/" separators. SyncAction keeps it on the target and
''' compares it with a new one to find what changed.
''' </summary>
Public Class SnapshotDirectoryInfo

    Public Property Directory As DirectoryInfo
    Public Property Files As New List(Of SnapshotFileInfo)

    Public Sub New()
    End Sub

    Public Sub New(directory As DirectoryInfo)
        Me.Directory = directory
        Dim root = directory.FullName.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        For Each file In directory.GetFiles("*", SearchOption.AllDirectories)
            Files.Add(New SnapshotFileInfo With {
                .Path = file.FullName.Substring(root.Length).Replace(IO.Path.DirectorySeparatorChar, "/"c),
                .Length = file.Length,
                .LastWriteTimeUtc = file.LastWriteTimeUtc})
        Next
    End Sub

    ''' <summary>
    ''' The files of current that are new or changed since this snapshot, then those no longer there.
    ''' </summary>
    Public Function GetAlterations(current As SnapshotDirectoryInfo) As IEnumerable(Of SnapshotAlteration)
        Dim before = Files.ToDictionary(Function(f) f.Path, StringComparer.OrdinalIgnoreCase)
        Dim now = current.Files.ToDictionary(Function(f) f.Path, StringComparer.OrdinalIgnoreCase)
        Dim result As New List(Of SnapshotAlteration)
        For Each file In current.Files
            Dim old As SnapshotFileInfo = Nothing
            If Not before.TryGetValue(file.Path, old) Then
                result.Add(New SnapshotAlteration(file.Path, AlterationStatus.Created, current.Directory))
            ElseIf old.Length <> file.Length OrElse old.LastWriteTimeUtc <> file.LastWriteTimeUtc Then
                result.Add(New SnapshotAlteration(file.Path, AlterationStatus.Modified, current.Directory))
            End If
        Next
        For Each file In Files.Where(Function(f) Not now.ContainsKey(f.Path))
            result.Add(New SnapshotAlteration(file.Path, AlterationStatus.Deleted, current.Directory))
        Next
        Return result
    End Function

End Class

Public Class SnapshotFileInfo
    Public Property Path As String
    Public Property Length As Long
    Public Property LastWriteTimeUtc As Date
End Class
