' Syncs the source directory into a local target directory, mapping each relative path to a file
' under TargetDirectory. Invoke rejects targets nested in the source or the other way round,
' creates the target folder, then hands over to SyncAction.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

<SDL("SYNC TO DIRECTORY"), Category("Sistema")>
Public Class SyncDirectoryAction
    Inherits SyncAction

    Public Property TargetDirectory As DirectoryInfo

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If TargetDirectory Is Nothing Then Throw New SydadexException(Language.Literals.DestinationDirectoryMustBeSpecified)

        ' Either nesting would put one tree's files inside the other, so the sync would read what
        ' it writes.
        If SourceDirectory.Contains(TargetDirectory) Then Throw New SydadexException(Language.Literals.DestinationFolderCannotBeInsideSourceFolder)

        If TargetDirectory.Contains(SourceDirectory) Then Throw New SydadexException(Language.Literals.SourceFolderCannotBeInsideDestinationFolder)

        TargetDirectory.CreateIfNotExists()

        MyBase.Invoke(engine, logger)
    End Sub

    Public Overrides Function ReadOnTarget(path As String, engine As EngineContext) As String
        Return TargetDirectory.Combine(path).ReadAllText
    End Function

    Public Overrides Function Exists(path As String, engine As EngineContext) As Boolean
        Return TargetDirectory.Combine(path).ExistsNow
    End Function

    Public Overrides Sub DeleteOnTarget(path As String, engine As EngineContext)
        TargetDirectory.Combine(path).DeleteIfExists()
    End Sub

    Public Overrides Sub UploadOnTarget(fileInfo As FileInfo, path As String, engine As EngineContext)
        Dim targetFile = TargetDirectory.Combine(path)
        ' A file of a subfolder ("sub/a.txt") needs its folder on the target first.
        targetFile.Directory.CreateIfNotExists()
        ' CopyTo is called without overwrite and throws if the file exists; SyncAction deletes
        ' modified files before uploading them.
        fileInfo.CopyTo(targetFile.FullName)
    End Sub
End Class
