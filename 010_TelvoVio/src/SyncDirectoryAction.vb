' Mirrors a source folder into a local target folder by supplying the file operations (exists,
' read, delete, copy) that the inherited sync loop calls. Invoke checks the target and rejects
' nested folders before delegating, so the base class's snapshot file and copies land in an
' existing target that doesn't overlap the source.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

<SDL("SYNC TO DIRECTORY")>
<Category("Sistema")>
Public Class SyncDirectoryAction
    Inherits SyncAction

    Public Property TargetDirectory As DirectoryInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If TargetDirectory Is Nothing Then Throw New SydadexException(Language.Literals.DestinationDirectoryMustBeSpecified)
        ' If either folder held the other, the sync would read or delete its own output.
        If Me.SourceDirectory.Contains(TargetDirectory) Then
            Throw New SydadexException(
                Language.Literals.DestinationFolderCannotBeInsideSourceFolder)
        End If

        If Me.TargetDirectory.Contains(Me.SourceDirectory) Then
            Throw New SydadexException(
                Language.Literals.SourceFolderCannotBeInsideDestinationFolder)
        End If

        TargetDirectory.CreateIfNotExists

        MyBase.Invoke(engine, logger)
    End Sub

    Friend Overrides Function ReadOnTarget(path As String, engine As EngineContext) As String
        Return Combine(Me.TargetDirectory, path).ReadAllText
    End Function

    Friend Overrides Function Exists(path As String, engine As EngineContext) As Boolean
        Return Combine(Me.TargetDirectory, path).ExistsNow
    End Function

    Friend Overrides Sub DeleteOnTarget(path As String, engine As EngineContext)
        Combine(Me.TargetDirectory, path).DeleteIfExists()
    End Sub

    Friend Overrides Sub UploadOnTarget(fileInfo As FileInfo, path As String, engine As EngineContext)
        Dim filename = Combine(Me.TargetDirectory, path)
        ' Relative paths can include subfolders, so the parent folder is created first; CopyTo
        ' without overwrite fails on an existing file, which is why the base loop deletes before
        ' uploading.
        Directory.CreateDirectory(System.IO.Path.GetDirectoryName(filename.FullName))
        fileInfo.CopyTo(filename.FullName)
    End Sub

End Class
