' Mirrors a local source directory onto a target that subclasses reach through Exists,
' ReadOnTarget, DeleteOnTarget and UploadOnTarget, all taking paths relative to the target. Invoke
' reads the previous snapshot from DirectorySnapshot.txt on the target and compares it with a
' fresh snapshot of the source. It applies only the differences, then stores the fresh snapshot
' back under the same name. Subclasses run their own checks and then call MyBase.Invoke.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

Public MustInherit Class SyncAction
    Inherits EngineAction

    Public Property SourceDirectory As DirectoryInfo
    ''' <summary>
    ''' Holds the alterations of the latest run after Invoke returns.
    ''' </summary>
    Friend Alterations As IEnumerable(Of SnapshotAlteration)

    Public MustOverride Function Exists(path As String, engine As EngineContext) As Boolean
    Public MustOverride Function ReadOnTarget(path As String, engine As EngineContext) As String
    Public MustOverride Sub DeleteOnTarget(path As String, engine As EngineContext)
    Public MustOverride Sub UploadOnTarget(fileInfo As FileInfo, path As String, engine As EngineContext)

    Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)
        If SourceDirectory Is Nothing Then Throw New SydadexException(Language.Literals.SourceDirectoryMustBeSpecified)

        Dim targetSnapshot As SnapshotDirectoryInfo = GetTargetSnapshot(engine)
        ' With no stored snapshot the comparison runs against an empty one. A stored snapshot
        ' taken of a different source directory stops the run rather than diffing unrelated trees.
        If targetSnapshot Is Nothing Then
            targetSnapshot = New SnapshotDirectoryInfo()
        ElseIf targetSnapshot.Directory.EsIgualA(SourceDirectory) = False Then
            Throw New SydadexException(Language.Literals.ExistingSnapshotInDestinationFolderNotMatchLocationInSourceFolder.AddLine(
                                     $"Source: {SourceDirectory?.ToString}").AddLine(
                                     $"Target: {targetSnapshot?.Directory?.ToString}"))
        End If

        logger.WriteLine(String.Format(Language.Literals.ReadingDirectoryColonParameter, SourceDirectory.FullName))

        Dim currentSnapshot As New SnapshotDirectoryInfo(SourceDirectory)

        logger.WriteLine(Language.Literals.LookingForDifferences)

        Alterations = targetSnapshot.GetAlterations(currentSnapshot)

        For Each alt In Alterations
            Dim path As String = alt.Path

            ' verificamos si hay que eliminarlo.
            If alt.Status = AlterationStatus.Deleted Or
                alt.Status = AlterationStatus.Modified Then
                If Exists(path, engine) Then
                    DeleteOnTarget(path, engine)
                Else
                    logger.WriteLine(String.Format(Language.Literals.NotNeededToDeleteFileBecauseNotExistsColonParameter, path))
                End If
            End If

            ' verificamos si hay que subir algo.
            If alt.Status <> AlterationStatus.Deleted Then
                If Exists(path, engine) Then
                    Throw New NotImplementedException
                Else
                    UploadOnTarget(alt.FileInfo, alt.Path, engine)
                End If
            End If
        Next

        ' actualizamos la snapshot el destino
        Dim file = TempDirectory.GetTempFile(FileExtensions.cdbtxt)
        Try
            file.WriteText(currentSnapshot.SydadexSerialize)

            If Exists("DirectorySnapshot.txt", engine) Then
                DeleteOnTarget("DirectorySnapshot.txt", engine)
            End If
            UploadOnTarget(file, "DirectorySnapshot.txt", engine)
        Finally
            file.Delete()
        End Try
    End Sub

    Function GetTargetSnapshot(engine As EngineContext) As SnapshotDirectoryInfo
        ' This name must match the one Invoke writes the new snapshot under.
        Dim snapName As String = "DirectorySnapshot.txt"
        If Me.Exists(snapName, engine) Then
            Return ReadOnTarget(snapName, engine).SydadexDeserialize(Of SnapshotDirectoryInfo)
        End If
        Return Nothing
    End Function
End Class
